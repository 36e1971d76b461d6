' Maintains the Occcode table (a code plus its Occdes description) through a form whose title
' carries the current Add or Edit mode. On load, flags read from the Permission table switch
' individual actions off, and every later action checks the same flags before touching the
' database. Looking up a code, by leaving the code box or through the seek dialog, fills the
' fields and sets the title to Edit mode. Clearing sets it back to Add mode, and SaveData picks
' insert or update from that mode. Each database method opens the shared myConn from myStrConn,
' runs parameterised commands and closes it again; adds, edits and deletes run inside a
' ReadCommitted transaction.
Imports System.Data.OleDb
Public Class Frm_occcode
    ''' <summary>
    ''' Permission flags start True, so a user with no matching Permission row keeps every action;
    ''' CleckPermission overwrites them from the row it finds.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the title captured at load before any mode is applied, so SetMode always builds the
    ''' Add or Edit title from this base text rather than from a title that already carries a mode.
    ''' </summary>
    Dim mFormtext As String = ""
    Private Sub Frm_occcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        mFormtext = Me.Text
        ' Permissions are loaded before ClearText, so the toolbar is already restricted when the
        ' form first appears in Add mode.
        Call CleckPermission()

        Call ClearText()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts mirror the toolbar: F2 saves, F3 deletes, F4 clears, F5 prints, F6
    ''' designs and F9 closes. Enter and Down move focus forward through SendKeys, and Up moves it
    ''' back with Shift+Tab.
    ''' </summary>
    Private Sub Frm_occcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Windows.Forms.Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Windows.Forms.Keys.F12 Then
            ' F12 hands the current title to SwitchMode and keeps whatever title it returns, so
            ' the mode that SaveData later reads through ChkMode is whatever SwitchMode produced.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_occcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab; marking the Return character as handled
        ' keeps it from also reaching the focused control.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form for a new entry: both fields empty, the title set to Add mode from the saved
    ''' base text, and focus on the code box. It is called after every delete, and after an add or
    ''' edit only when myClearText is "Y".
    ''' </summary>
    Private Sub ClearText()
        Me.TxtOcccode.Text = ""
        Me.TxtOccdes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtOcccode.Focus()
    End Sub
    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name, copies its six
    ''' flags into the fields and disables the matching toolbar buttons. Keyboard shortcuts are not
    ''' disabled here, so SaveData, DeleteData, PrintData and DesignReport each re-check the flags
    ''' themselves.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDbCommand
        Dim StrCmd As String
        Dim myForm As String = Me.Name
        Dim myData As OleDbDataReader
        Try
            With myConn
                ' myConn is shared by every method, so any connection left open is closed before
                ' its connection string is reassigned and it is opened again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position, not by name, so the two AddWithValue calls
            ' must stay in Personcode, Formname order.
            StrCmd = "Select * From Permission Where Personcode=? "
            StrCmd = StrCmd & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myForm)
                myData = .ExecuteReader
            End With
            myData.Read()
            ' Read is called once, so only the first matching row counts; when no row matches, the
            ' default True flags stand.
            If myData.HasRows = True Then
                mCanopen = myData.Item("Canopen")
                mCanadd = myData.Item("Canadd")
                mCanedit = myData.Item("Canedit")
                mCandelete = myData.Item("Candelete")
                mCanprint = myData.Item("Canprint")
                mCandesign = myData.Item("Candesign")

                ' Save stays enabled if either adding or editing is allowed, because the same
                ' button does both.
                If mCanadd = False And mCanedit = False Then Me.ToolStripSave.Enabled = False
                If mCandelete = False Then Me.ToolStripDel.Enabled = False
                If mCanprint = False Then Me.ToolStripPrint.Enabled = False
                If mCandesign = False Then Me.ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' The mode comes from the title through ChkMode: "A" sends the fields to AddData, and any
    ''' other result sends them to EditData. Each of those re-checks its own permission flag,
    ''' because this guard only stops the save when both flags are off.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then
            Exit Sub
        End If
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts a new code after a non-empty check and a Yes/No confirmation. The duplicate check
    ''' and the insert share one transaction on a freshly opened connection.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        Dim myTran As OleDbTransaction
        Dim myCmd As New OleDbCommand
        Dim StrCmd As String
        Dim myData As OleDbDataReader
        Dim myResult As Integer
        If TxtOcccode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        myResult = MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If myResult = vbNo Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            StrCmd = "Select * From Occcode Where Occcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Occcode", Me.TxtOcccode.Text)
                myData = .ExecuteReader
            End With
            myData.Read()
            ' An existing row with the same code stops the insert with a message. The reader is
            ' closed before myCmd is reused, because the command cannot run again on the
            ' connection while its reader is open.
            If myData.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myData.Close()
                myConn.Close()
                Exit Sub
            End If
            myData.Close()

            ' The placeholder order is Occcode then Occdes, matching the order of the parameters
            ' added below.
            StrCmd = "Insert Into Occcode (Occcode,Occdes)"
            StrCmd = StrCmd & " Values (?,"
            StrCmd = StrCmd & "?)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Occcode", Me.TxtOcccode.Text)
                .Parameters.AddWithValue("@Occdes", Me.TxtOccdes.Text)
                .ExecuteNonQuery()
            End With

            ' Nothing is written until Commit. The Finally block closes the connection on every
            ' exit path, including the Exit Sub that follows.
            myTran.Commit()
            If myClearText = "Y" Then Call ClearText()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback is wrapped so that a failure there, such as an error raised before
            ' BeginTransaction assigned myTran, does not throw a second exception out of the
            ' handler.
            Try
                myTran.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box with text in it looks the code up. A match switches the form to Edit
    ''' mode; no match leaves the typed code and the current mode as they are.
    ''' </summary>
    Private Sub TxtOcccode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOcccode.Leave
        If TxtOcccode.Text.Length > 0 Then
            Call ShowOcccode(TxtOcccode.Text)
        End If
    End Sub

    ''' <summary>
    ''' The seek form is modal, so the lookup below runs only after it closes, using the code left
    ''' in myFormParameterStrA; ShowOcccode ignores an empty value.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myFrm As New Frm_seekocccode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        Call ShowOcccode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Loads one Occcode row into the text boxes and switches the title to Edit mode. Nothing
    ''' changes when the code is empty or not found.
    ''' </summary>
    Private Sub ShowOcccode(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand
        Dim StrCmd As String
        Dim myData As OleDbDataReader
        Try
            ' Exits before the connection is opened, so an empty code never reaches the database.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            StrCmd = "Select * From Occcode Where Occcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Occcode", SeekCode)
                myData = .ExecuteReader
            End With
            myData.Read()
            If myData.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtOcccode.Text = myData.Item("Occcode")
                Me.TxtOccdes.Text = myData.Item("Occdes")
            End If
            myData.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Updates the description of an existing code. The code itself is the key and is never changed
    ''' here, so a different code typed in Edit mode is treated as a missing row.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim myTran As OleDbTransaction
        Dim myCmd As New OleDbCommand
        Dim StrCmd As String
        Dim myData As OleDbDataReader
        Dim myResult As Integer
        If TxtOcccode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        myResult = MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If myResult = vbNo Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            StrCmd = "Select * From Occcode Where Occcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Occcode", Me.TxtOcccode.Text)
                myData = .ExecuteReader
            End With
            myData.Read()
            ' The row is missing, either deleted since it was loaded or because the code box was
            ' edited. The form falls back to Add mode, so the next save inserts instead.
            If myData.HasRows = False Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myData.Close()
                myConn.Close()
                Exit Sub
            End If
            myData.Close()

            ' Parameters are added Occdes first and Occcode second because the Set placeholder
            ' comes before the Where placeholder.
            StrCmd = "Update Occcode Set "
            StrCmd = StrCmd & "Occdes=? "
            StrCmd = StrCmd & "Where Occcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Occdes", Me.TxtOccdes.Text)
                .Parameters.AddWithValue("@Occcode", Me.TxtOcccode.Text)
                .ExecuteNonQuery()
            End With

            myTran.Commit()
            If myClearText = "Y" Then Call ClearText()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTran.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes by the code in the text box after confirmation. No existence check is made, so a
    ''' code with no row still commits and clears the form.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim myTran As OleDbTransaction
        Dim myCmd As New OleDbCommand
        Dim StrCmd As String
        Dim myResult As Integer
        If TxtOcccode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        myResult = MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If myResult = vbNo Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            StrCmd = "Delete From Occcode "
            StrCmd = StrCmd & "Where Occcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrCmd
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Occcode", Me.TxtOcccode.Text)
                .ExecuteNonQuery()
            End With

            myTran.Commit()
            ' Unlike add and edit, delete clears the form regardless of myClearText.
            Call ClearText()

            Exit Sub
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTran.Rollback()
            Catch
            End Try
            Exit Sub
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Loads all Occcode rows, ordered by code, into a DataSet table named Occcode. It shows them
    ''' through the Rep_occcode.mrt template in myReportPath, with the company and user names passed
    ''' as report variables.
    ''' </summary>
    Private Sub PrintData()
        Try
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Dim myAdapter As OleDbDataAdapter
            Dim myDS As DataSet
            Dim strSql As String
            Dim myPath As String
            Dim myReport = New Stimulsoft.Report.StiReport()
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSql = "Select * From Occcode Order By Occcode"
            myAdapter = New OleDbDataAdapter(strSql, myConn)
            myDS = New DataSet
            myAdapter.Fill(myDS, "Occcode")
            ' An empty table ends with a message and no report.
            If myDS.Tables("Occcode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", _
                MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            myPath = myReportPath & "\Rep_occcode.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myPath)
            ' The template is compiled before the two variables are assigned, and the data is
            ' registered after that, just before Show.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDS)
            myReport.Show()
            myConn.Close()
            Exit Sub

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same template in the report designer with the same Occcode data registered. Unlike
    ''' PrintData, it does not compile the report, set the variables or check for an empty table.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myReport = New Stimulsoft.Report.StiReport()
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim myAdapter As OleDbDataAdapter
            Dim myDS As DataSet
            Dim strSql As String
            Dim myPath As String

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Occcode Order By Occcode"
            myAdapter = New OleDbDataAdapter(strSql, myConn)
            myDS = New DataSet
            myAdapter.Fill(myDS, "Occcode")
            myPath = myReportPath & "\Rep_occcode.mrt"

            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(myPath)
            myReport.RegData(myDS)
            myReport.Design()
            myConn.Close()
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            ' The wait cursor set at the start is restored and the connection closed on every
            ' path, including early exits and errors.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
