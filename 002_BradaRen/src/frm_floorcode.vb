' Maintains the Floorcode table (a code and its description) through one form: load, add, edit,
' delete, print and report design. Load reads the user's permission row, which sets the Can flags
' and disables toolbar buttons, then clears the form into Add mode. The current mode is kept in
' the form caption: SetMode writes it, ChkMode reads it, and SaveData uses it to choose between
' AddData and EditData. Each database method closes and reopens the shared myConn from myStrConn,
' and closes it again when done. Looking up a code through the code field or the seek dialog
' switches the form to Edit mode.
Imports System.Data.OleDb
Public Class Frm_floorcode

    ''' <summary>
    ''' The permission flags start as True, so a user with no matching Permission row keeps every
    ''' action. Only CleckPermission lowers them.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the caption as it was at load. SetMode is always given this value rather than the
    ''' current Text, so mode markers do not pile up.
    ''' </summary>
    Dim mFormtext As String = ""

    ''' <summary>
    ''' Permissions are read before ClearText. ClearText needs mFormtext, which is set on the line
    ''' before, to build the Add-mode caption.
    ''' </summary>
    Private Sub Frm_floorcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Gives the form keyboard shortcuts. Enter and Down move focus forward and Up moves it back by
    ''' sending Tab or Shift+Tab. F2 to F6 call the same methods as the toolbar buttons, so the
    ''' permission checks inside those methods still apply. F12 passes the caption through
    ''' SwitchMode.
    ''' </summary>
    Private Sub Frm_floorcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Down) Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Up) Then
            SendKeys.SendWait("+{Tab}")
        ElseIf (e.KeyCode = Keys.F2) Then
            SaveData()
        ElseIf (e.KeyCode = Keys.F3) Then
            DeleteData()
        ElseIf (e.KeyCode = Keys.F4) Then
            ClearText()
        ElseIf (e.KeyCode = Keys.F5) Then
            PrintData()
        ElseIf (e.KeyCode = Keys.F6) Then
            DesignReport()
        ElseIf (e.KeyCode = Keys.F9) Then
            Me.Close()
        ElseIf (e.KeyCode = Keys.F12) Then
            Text = SwitchMode(Text)
        End If
    End Sub

    ''' <summary>
    ''' Marks Return as handled, so the Enter that KeyDown turns into a Tab is not also passed on as
    ''' a character.
    ''' </summary>
    Private Sub Frm_floorcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Empties both fields and puts the form in Add mode, so the next save inserts. Focus returns
    ''' to the code field.
    ''' </summary>
    Private Sub ClearText()
        TxtFloorcode.Text = ""
        TxtFloordes.Text = ""
        Text = SetMode(mFormtext, "Add")
        TxtFloorcode.Focus()
    End Sub

    ''' <summary>
    ''' Looks up the row for this user (myUserCode) and this form's Name. If a row is found, it
    ''' copies the six permission columns into the flags and disables the matching toolbar items. On
    ''' any error it shows the message and leaves the flags at their True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDbCommand
        Dim myStrSql, myFormName As String
        myFormName = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb parameters are bound by position to the ? marks, not by name. The AddWithValue
            ' calls below must stay in the same order as the placeholders.
            myStrSql = "Select * From Permission Where Personcode=? "
            myStrSql = myStrSql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormName)
                .Connection = myConn
                Dim myDrSql As OleDbDataReader = .ExecuteReader
                myDrSql.Read()
                ' Read is called before HasRows. When the row exists, the reader is already on it
                ' and the columns can be read directly.
                If myDrSql.HasRows = True Then
                    mCanopen = myDrSql("Canopen")
                    mCanadd = myDrSql("Canadd")
                    mCanedit = myDrSql("Canedit")
                    mCandelete = myDrSql("Candelete")
                    mCanprint = myDrSql("Canprint")
                    mCandesign = myDrSql("Candesign")

                    ' Save stays enabled if either add or edit is allowed, because one button
                    ' serves both modes through SaveData.
                    If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                    If mCandelete = False Then ToolStripDel.Enabled = False
                    If mCanprint = False Then ToolStripPrint.Enabled = False
                    If mCandesign = False Then ToolStripDesign.Enabled = False
                    If mCanopen = False Then myConn.Close()
                End If
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Also guards the F2 path, which skips the toolbar's Enabled state.
        If mCanadd = False And mCanedit = False Then Exit Sub

        ' For example, after ShowFloorcode finds code F01 the caption is in Edit mode, so F2 calls
        ' EditData. After ClearText it is in Add mode and calls AddData.
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts a new code after checking that it is not empty, asking for confirmation, and
    ''' checking that no row with that code exists. The check and the insert run in one
    ''' ReadCommitted transaction on the same connection.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub

        Dim myCmd As New OleDbCommand, myStrSql As String
        If TxtFloorcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim myTrans As OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myStrSql = "Select * From Floorcode Where Floorcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Connection = myConn
                .Transaction = myTrans

                Dim myDrSql As OleDbDataReader = .ExecuteReader
                myDrSql.Read()
                ' On a duplicate it leaves without committing. The Exit Sub still runs the Finally
                ' block, which closes myConn again.
                If myDrSql.HasRows = True Then
                    MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myDrSql.Close()
                    myConn.Close()
                    Exit Sub
                End If
                myDrSql.Close()

                ' Column order is Floorcode then Floordes. The two parameters below are added in
                ' that same order.
                myStrSql = "Insert Into " & _
                           "Floorcode " & _
                           "(Floorcode,Floordes)"
                myStrSql = myStrSql & _
                           " Values " & _
                           "(?,"
                myStrSql = myStrSql & _
                           "?)"

                .CommandType = CommandType.Text
                .CommandText = myStrSql
                ' The command object is reused from the lookup, so the old @Floorcode parameter
                ' must be removed. Without this the insert would receive three values for two
                ' placeholders.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Parameters.AddWithValue("@Floordes", TxtFloordes.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' Whether the form is cleared after a successful save depends on the shared
            ' myClearText setting. If it is not "Y", the entered values stay on screen.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' myTrans is still Nothing if the failure came before BeginTransaction. Any error from
            ' Rollback is swallowed so that the first message stays the one shown.
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including the early Exit Sub for a duplicate.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving a non-empty code field loads that record. If the code exists, the form switches to
    ''' Edit mode.
    ''' </summary>
    Private Sub TxtFloorcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFloorcode.Leave
        If TxtFloorcode.Text.Length > 0 Then ShowFloorcode(TxtFloorcode.Text)
    End Sub

    ''' <summary>
    ''' Opens the seek dialog modally at a fixed point. It then loads the code that the dialog left
    ''' in myFormParameterStrA; an empty value is ignored by ShowFloorcode.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim f As New Frm_seekfloorcode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ShowFloorcode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Fetches one Floorcode row by code and copies it into the fields. An empty code returns
    ''' before any connection work.
    ''' </summary>
    Private Sub ShowFloorcode(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand, myStrSql As String
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myStrSql = "Select * From Floorcode Where Floorcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.AddWithValue("@Floorcode", SeekCode)
                .Connection = myConn
                Dim myDrSql As OleDbDataReader = .ExecuteReader
                myDrSql.Read()
                ' Only a match changes the mode. On a miss the fields and the current mode stay as
                ' they were.
                If myDrSql.HasRows = True Then
                    Text = SetMode(mFormtext, "Edit")
                    TxtFloorcode.Text = myDrSql("Floorcode")
                    TxtFloordes.Text = myDrSql("Floordes")
                End If
                myDrSql.Close()
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Updates the description of the code in the field, after the same empty-code check and a
    ''' confirmation. The code itself is the key and is never changed.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub

        Dim myCmd As New OleDbCommand, myStrSql As String
        If TxtFloorcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim myTrans As OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            myStrSql = "Select * From Floorcode Where Floorcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Connection = myConn
                .Transaction = myTrans

                Dim myDrSql As OleDbDataReader = .ExecuteReader
                myDrSql.Read()
                ' If the row has gone, for example after typing a new code while in Edit mode, the
                ' form drops back to Add mode. The next F2 will then insert instead.
                If myDrSql.HasRows = False Then
                    Text = SetMode(mFormtext, "Add")
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myDrSql.Close()
                    myConn.Close()
                    Exit Sub
                End If
                myDrSql.Close()

                myStrSql = "Update Floorcode Set "
                myStrSql = myStrSql & "Floordes=? "
                myStrSql = myStrSql & "Where Floorcode=?"

                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.Clear()
                ' Floordes is bound first because its ? comes before the Where placeholder in the
                ' update statement.
                .Parameters.AddWithValue("@Floordes", TxtFloordes.Text)
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the row for the code in the field inside a transaction, then clears the form to Add
    ''' mode.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub

        Dim myCmd As New OleDbCommand, myStrSql As String
        If TxtFloorcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim myTrans As OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' No existence check is made. A code with no row runs the delete with no effect and
            ' the form is still cleared.
            myStrSql = "Delete From Floorcode "
            myStrSql = myStrSql & "Where Floorcode=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStrSql
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Loads every Floorcode row ordered by code into a DataSet table named Floorcode. It then
    ''' shows it with the Rep_floorcode.mrt template from myReportPath, setting the company and
    ''' printing-user variables.
    ''' </summary>
    Private Sub PrintData()
        Try
            If mCanprint = False Then Exit Sub

            Dim myRep As String, myStrSql As String
            Dim myDa As OleDb.OleDbDataAdapter, myDs As DataSet
            Cursor.Current = Cursors.WaitCursor
            Dim myStiReport As New Stimulsoft.Report.StiReport
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Floorcode Order By Floorcode"

            myDa = New OleDb.OleDbDataAdapter(myStrSql, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Floorcode")

            ' Stops with a message when the table is empty, so no report is shown.
            If myDs.Tables("Floorcode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            myRep = myReportPath & "\Rep_floorcode.mrt"
            myStiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStiReport.Load(myRep)
            ' The template is compiled before Companyname and Printname are assigned, so the
            ' variables are set on the compiled report.
            myStiReport.Compile()

            myStiReport("Companyname") = myCompanyName
            myStiReport("Printname") = myUserName

            myStiReport.RegData(myDs)
            myStiReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the report designer on the same template and data as PrintData. It does not compile
    ''' the report and does not check for an empty table, so the designer opens even when there are
    ''' no rows.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub

        Dim myRep As String, myStrSql As String
        Dim myDa As OleDb.OleDbDataAdapter, myDs As DataSet
        Dim myStiReport As New Stimulsoft.Report.StiReport()
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            myStrSql = "Select * From Floorcode Order By Floorcode"

            myDa = New OleDb.OleDbDataAdapter(myStrSql, myConn)
            myDs = New DataSet
            myDa.Fill(myDs, "Floorcode")

            myRep = myReportPath & "\Rep_floorcode.mrt"
            myStiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStiReport.Load(myRep)

            myStiReport.RegData(myDs)
            myStiReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
End Class
