' Maintains the Incomecode table, where each row pairs a code with a description, through one
' entry form that can add, edit, delete, print and design a report. Leaving the code box, or
' picking a code from the lookup dialog, loads the matching row and puts the title into Edit mode.
' ClearText puts the title back into Add mode, and SaveData reads that mode to choose between an
' insert and an update. Each database step reopens the shared connection myConn from myStrConn and
' closes it afterwards, and each write runs in its own transaction. Permission flags loaded at
' startup gate every action and disable the matching toolbar buttons.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_incomecode

#Region " Dec Permission "
    ''' <summary>
    ''' Each flag starts as True, so a user with no matching Permission row keeps every right. The
    ''' action methods test their flags again because the F-keys call them without going through the
    ''' toolbar buttons.
    ''' </summary>
    Dim mCanopen As Boolean = True  'กำหนด Permission ให้กับฟอร์ม
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
#End Region

#Region " Form_Load "
    ''' <summary>
    ''' The title as designed, captured once at load, so SetMode is always given this base rather
    ''' than the current title.
    ''' </summary>
    Dim mFormtext As String = ""
    Private Sub Frm_incomecode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")

        mFormtext = Me.Text

        Call CleckPermission()  'เรียกใช้งานฟังก์ชั่นตรวจสอบสิทธิ์
        Call ClearText()

    End Sub
#End Region

#Region " Form_KeyDown "
    ''' <summary>
    ''' Enter and Down move focus forward with a Tab keystroke, and Up moves it back with Shift+Tab.
    ''' F2 to F6 call the same methods as the toolbar buttons, F9 closes the form and F12 changes
    ''' the mode in the title.
    ''' </summary>
    Private Sub Frm_incomecode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' SaveData reads the mode back from the title, so switching it here decides whether
            ' the next save inserts or updates.
            Me.Text = SwitchMode(Me.Text)
        End If

    End Sub
#End Region

#Region " Form_KeyPress "
    ''' <summary>
    ''' Marks the Enter character as handled after KeyDown has already turned it into a Tab, so no
    ''' further default processing of that character takes place.
    ''' </summary>
    Private Sub Frm_incomecode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            Exit Sub
        End If

    End Sub
#End Region

#Region " Toolbar_Click "

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()    'เรียกใช้ฟังก์ชั่นล้างตัวแปร
    End Sub

#End Region

#Region " ClearText "
    ''' <summary>
    ''' Empties both boxes, sets the title to Add mode so the next save inserts, and puts focus back
    ''' in the code box.
    ''' </summary>
    Private Sub ClearText()

        TxtIncomecode.Text = ""
        TxtIncomedes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")
        TxtIncomecode.Focus()

    End Sub
#End Region

#Region " CleckPermission "
    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name, and copies its six
    ''' Boolean columns into the flags. With no row, the defaults stay True and nothing is disabled.
    ''' </summary>
    Private Sub CleckPermission()

        Dim myCommand As New OleDbCommand
        Dim myStrSql As String
        Dim myFormname As String
        Dim myReader As OleDbDataReader

        myFormname = Me.Name
        Try
            With myConn
                ' The connection string cannot be changed while the connection is open, so a
                ' connection left open by an earlier step is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ตรวจสอบสิทธิ์การเข้าถึง หากไม่มีสิทธิ์ให้ทำปุ่ม Toolbar ไว้ 
            myStrSql = "Select * From Permission Where Personcode=? "
            myStrSql = myStrSql & "And Formname=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                ' OleDb binds the ? placeholders by position, not by these names, so parameters
                ' must be added in the same order as the placeholders.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows Then
                mCanopen = myReader.Item("Canopen")
                mCanadd = myReader.Item("Canadd")
                mCanedit = myReader.Item("Canedit")
                mCandelete = myReader.Item("Candelete")
                mCanprint = myReader.Item("Canprint")
                mCandesign = myReader.Item("Candesign")
                '-----------------------------------------
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()

            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
#End Region

#Region " ToolStripSave_Click "

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

#End Region

#Region " SaveData "
    ''' <summary>
    ''' A title that ChkMode reads as "A" goes to AddData. Any other mode goes to EditData, which
    ''' checks for the row itself.
    ''' </summary>
    Private Sub SaveData()

        If mCanadd = False And mCanedit = False Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If

    End Sub

#End Region

#Region " ฟังก์ชั่นบันทึกข้อมูลใหม่ "
    ''' <summary>
    ''' Inserts the typed code and description after a confirmation and a duplicate check, both
    ''' inside one ReadCommitted transaction. An empty code is rejected before any database work.
    ''' After the commit, the fields are cleared only when the shared myClearText is "Y". Otherwise
    ''' the title stays in Add mode, so pressing F2 again for the same code finds the new row and
    ''' shows the duplicate message instead of inserting twice.
    ''' </summary>
    Private Sub AddData()

        Dim myTran As OleDbTransaction
        Dim myCommand As New OleDbCommand
        Dim myStrSql As String
        Dim myReader As OleDbDataReader

        If mCanadd = False Then Exit Sub
        'ตรวจสอบรหัส
        If TxtIncomecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            'เปิดฐานข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'เริ่มต้น Transaction
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ตรวจสอบข้อมูลซ้ำ
            myStrSql = "Select * From Incomecode Where Incomecode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)
                .Connection = myConn
                .Transaction = myTran
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' Read has already moved onto the first row, so HasRows is true when the code exists.
            ' For example, an existing code typed while the form is in Add mode ends here and
            ' nothing is inserted.
            If myReader.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Exit Sub
            End If
            ' An open data reader blocks further commands on its connection, so it must be closed
            ' before the insert runs.
            myReader.Close()

            'บันทึกหลัก
            myStrSql = "Insert Into Incomecode (Incomecode,Incomedes)"
            myStrSql = myStrSql & " Values (?,"
            myStrSql = myStrSql & "?)"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)
                .Parameters.AddWithValue("@Incomedes", TxtIncomedes.Text)
                .Connection = myConn
                .Transaction = myTran
                .ExecuteNonQuery()
            End With

            'บันทึกข้อมูล Transaction
            myTran.Commit()

            'Clear ข้อความ
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback has its own Try because the failure may have come before BeginTransaction
            ' assigned myTran, and a second exception would escape the handler.
            Try
                myTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub
#End Region

#Region " TxtIncomecode_Leave "

    ''' <summary>
    ''' If the typed code exists, its description is filled in and the title switches to Edit. If
    ''' the code is unknown, both boxes and the current mode stay as they were.
    ''' </summary>
    Private Sub TxtIncomecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtIncomecode.Leave

        If TxtIncomecode.Text.Length = 0 Then Exit Sub
        Call ShowIncomecode(TxtIncomecode.Text)

    End Sub

#End Region

#Region " BtnSeek_Click "
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click

        Dim frm As New Frm_seekincomecode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ' Reads the chosen code from the shared myFormParameterStrA after the modal dialog has
        ' closed. An empty value makes ShowIncomecode return without changing the form.
        Call ShowIncomecode(myFormParameterStrA)

    End Sub

#End Region

#Region " ShowIncomecode "
    ''' <summary>
    ''' Looks up one row by exact code. Only a found row changes the form: the title switches to
    ''' Edit and both boxes take the stored values, so the next save goes to EditData.
    ''' </summary>
    Private Sub ShowIncomecode(ByVal SeekCode As String)

        Dim myCommand As New OleDbCommand
        Dim myStrSql As String
        Dim myReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then Exit Sub
            'เปิดฐานข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ตรวจสอบ
            myStrSql = "Select * From Incomecode Where Incomecode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Incomecode", SeekCode)
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtIncomecode.Text = myReader.Item("Incomecode")
                TxtIncomedes.Text = myReader.Item("Incomedes")
            End If
            myReader.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
#End Region

#Region " ToolStripExit_Click "
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region

#Region " EditData "
    ''' <summary>
    ''' Updates only the description; the code is the key and is never changed. For example, the
    ''' user loads code R01, then types R02, which does not exist. Leaving the box finds nothing, so
    ''' the title stays in Edit. On save, the check here resets the title to Add and shows a
    ''' message, so a second save inserts R02.
    ''' </summary>
    Private Sub EditData()

        Dim myCommand As New OleDbCommand
        Dim myStrSql As String
        Dim myTran As OleDbTransaction
        Dim myReader As OleDbDataReader

        If mCanedit = False Then Exit Sub

        'ตรวจสอบรหัส
        If TxtIncomecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try

            'เปิดฐานข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'เริ่มต้น Transaction
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ตรวจสอบข้อมูลซ้ำ
            myStrSql = "Select * From Incomecode Where Incomecode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)
                .Connection = myConn
                .Transaction = myTran
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If Not myReader.HasRows Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myReader.Close()
                myConn.Close()
                Exit Sub
            End If
            myReader.Close()

            'ปรับปรุงข้อมูล
            myStrSql = "Update Incomecode Set "
            myStrSql = myStrSql & "Incomedes=? "
            myStrSql = myStrSql & "Where Incomecode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                ' The placeholders read Set Incomedes=? and then Where Incomecode=?, so the
                ' description parameter must be added before the code.
                .Parameters.AddWithValue("@Incomedes", TxtIncomedes.Text)
                .Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)
                .Connection = myConn
                .Transaction = myTran
                .ExecuteNonQuery()
            End With
            'บันทึกการปรับปรุง
            myTran.Commit()

            'Clear ข้อความ
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try

    End Sub
#End Region

#Region " ToolStripDel_Click "
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
#End Region

#Region " DeleteData "
    ''' <summary>
    ''' Deletes by the typed code after a confirmation, without first checking that the row exists.
    ''' A code with no row deletes nothing, yet the transaction still commits and the form is
    ''' cleared. The form is cleared after every successful delete, whatever myClearText holds.
    ''' </summary>
    Private Sub DeleteData()

        Dim myTran As OleDbTransaction
        Dim myCommand As New OleDbCommand
        Dim myStrSql As String

        'ตรวจสอบ Permission
        If mCandelete = False Then Exit Sub

        'ตรวจสอบรหัส
        If TxtIncomecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'ยืนยัน
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try

            'เปิดฐานข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'เริ่มต้น Transaction
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ลบข้อมูล
            myStrSql = "Delete From Incomecode "
            myStrSql = myStrSql & "Where Incomecode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)
                .Connection = myConn
                .Transaction = myTran
                .ExecuteNonQuery()
            End With
            myTran.Commit()
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try


    End Sub
#End Region

#Region " ToolStripPrint_Click "
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
#End Region

#Region " PrintData "
    ''' <summary>
    ''' Builds the printed report from all Incomecode rows, ordered by code. The permission check
    ''' sits inside the Try, so the Finally still resets the cursor and closes the connection when
    ''' it exits early.
    ''' </summary>
    Private Sub PrintData()

        Dim mySqlAdapter As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim myReportFile As String
        Dim myReport As StiReport
        Dim myStrSql As String

        Try
            If mCanprint = False Then Exit Sub

            Cursor.Current = Cursors.WaitCursor
            myReport = New StiReport
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ข้อมูลหลัก
            myStrSql = "Select * From Incomecode Order By Incomecode"
            mySqlAdapter = New OleDbDataAdapter(myStrSql, myConn)
            myDataset = New DataSet
            ' The DataTable is named Incomecode. RegData registers the dataset under that table
            ' name, and the template's data source has to match it.
            mySqlAdapter.Fill(myDataset, "Incomecode")
            '-------------------------------------------------
            If myDataset.Tables("Incomecode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' The template is read from the shared myReportPath folder; DesignReport opens the
            ' same file.
            myReportFile = myReportPath & "\Rep_incomecode.mrt"

            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myReportFile)
            myReport.Compile()
            ' The company name and the printing user are passed as report variables through the
            ' indexer. The indexer works on the compiled report, so these assignments must come
            ' after Compile.
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDataset)
            myReport.Show()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
#End Region

#Region " ToolStripDesign_Click "
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
#End Region

#Region " DesignReport "
    ''' <summary>
    ''' Opens the template in the designer with the current rows registered. Unlike PrintData, it
    ''' does not stop on an empty table and does not compile, because Design works on the template
    ''' itself.
    ''' </summary>
    Private Sub DesignReport()

        Dim mySqlAdapter As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim myReportFile As String
        Dim myReport As StiReport
        Dim myStrSql As String

        ' The permission check sits outside the Try, so a denied user returns before the cursor or
        ' the connection is touched.
        If mCandesign = False Then Exit Sub
        myReport = New StiReport
        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Incomecode Order By Incomecode"
            mySqlAdapter = New OleDbDataAdapter(myStrSql, myConn)
            myDataset = New DataSet
            mySqlAdapter.Fill(myDataset, "Incomecode")
            myReportFile = myReportPath & "\Rep_incomecode.mrt"

            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(myReportFile)
            myReport.RegData(myDataset)
            myReport.Design()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
#End Region

End Class
