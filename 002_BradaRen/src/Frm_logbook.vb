' Maintains logbook entries on one WinForms screen. It loads and edits one Logbook row at a time,
' looks up names in the Personcode table, and prints a day's entries through a Stimulsoft report.
' The window caption carries the current mode: ClearText and the Finally block of EditData set it
' to Add, ShowLogbook sets it to Edit, F12 toggles it through SwitchMode, and SaveData reads it
' back with ChkMode to choose between AddData and EditData. CleckPermission loads the permission
' flags once at start, and the save, delete, print and design methods check them again. All
' database work uses the shared myConn, which each method closes, reopens and closes again itself.
Option Explicit On

Imports DevExpress

Imports System.Data
Imports System.Data.OleDb
Imports System.Drawing.Printing

Imports DevExpress.XtraEditors
Imports DevExpress.Utils

Imports Stimulsoft.Report

Imports DundasWinGauge
Imports Infragistics.Win.UltraWinEditors

Public Class Frm_logbook

#Region "Parameter"

    ''' <summary>
    ''' Permission flags filled by CleckPermission. They start as True, so when no Permission row
    ''' matches the user and this form, every action stays allowed.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' Plain caption without any mode marker, kept so SetMode can rebuild the title for Add or
    ''' Edit.
    ''' </summary>
    Private mFormtext As String = ""

    ''' <summary>
    ''' Next item number, computed by ClearText from the highest Item in Logbook and shown in
    ''' TxtItem for a new entry.
    ''' </summary>
    Private mItem As Integer

#End Region

    Private Sub Frm_logbook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The caption is captured before ClearText runs, so mFormtext holds the undecorated title.
        mFormtext = Me.Text

        '/// สร้าง Tooltip 
        ToolTip.SetToolTip(BtnSeekLog, "ค้นหาบันทึกการฝากเรื่อง")
        ToolTip.SetToolTip(BtnSeekUser, "ค้นหารหัสผู้บันทึก")
        ToolTip.SetToolTip(BtnSeekPerson, "ค้นหารหัสผู้รับเรื่อง")

        ' Permissions are loaded before ClearText, so the toolbar buttons are already enabled or
        ' disabled when the blank entry appears.
        CleckPermission()
        ClearText()

    End Sub

    Private Sub Frm_logbook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown

        '/// เปลี่ยน Enter to Tab
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward and Up moves it back; the "+" prefix means Shift
            ' in SendKeys notation, so Up sends Shift+Tab.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' Function keys call the same methods as the toolbar buttons, so they rely on each
            ' method's own permission check, not on disabled buttons.
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 flips the caption between modes, which changes whether the next save inserts or
            ' updates.
            Me.Text = SwitchMode(Me.Text)
        End If

    End Sub

    Private Sub Frm_logbook_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles Me.KeyPress
        '/// เมื่อกดปุ่ม Enter ให้เป็น KeyAscii = 0 
        If e.KeyChar = Chr(13) Then
            ' Marking the Enter character handled stops it reaching the focused control after
            ' KeyDown has already turned it into a Tab.
            e.Handled = True
        End If
    End Sub

    Private Sub CleckPermission()

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Cmd As New OleDbCommand
        Dim Frmname As String

        ' The form's Name, not its caption, is the Formname key in the Permission table.
        Frmname = Me.Name

        Try

            With myConn
                ' myConn is shared, so it is closed if another method left it open, given the
                ' connection string again and reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Permission Where Personcode=? "
            Sql = Sql & "And Formname=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                ' OleDb matches ? placeholders by position, so parameters must be added in
                ' placeholder order; their names play no part in matching.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Frmname)
                Dr = .ExecuteReader
            End With
            ' Only the first matching row is used; if there is none, the True defaults remain.
            Dr.Read()
            If Dr.HasRows Then

                mCanopen = Dr("Canopen")
                mCanadd = Dr("Canadd")
                mCanedit = Dr("Canedit")
                mCandelete = Dr("Candelete")
                mCanprint = Dr("Canprint")
                mCandesign = Dr("Candesign")

                ' Save stays enabled if either adding or editing is allowed, because SaveData
                ' later picks between the two from the caption.
                If mCanadd = False And mCanedit = False Then
                    ToolStripSave.Enabled = False
                End If

                If mCandelete = False Then
                    ToolStripDel.Enabled = False
                End If

                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If

                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If

                If mCanopen = False Then
                    myConn.Close()
                End If

            End If
            myConn.Close()

        Catch ex As Exception
            ' Any failure, such as a missing column, is shown as a warning; flags assigned before
            ' the failure keep their new values and the rest stay True.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Cmd As New OleDbCommand

        ' Resetting the caption to Add mode makes the next save insert a new row.
        Me.Text = SetMode(mFormtext, "Add")

        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With

        ' Max over the whole table always returns one row, and that row holds NULL when Logbook is
        ' empty.
        Sql = "Select Max(Item) As Items From Logbook "

        With Cmd
            .CommandType = CommandType.Text
            .CommandText = Sql
            .Connection = myConn
            Dr = .ExecuteReader
        End With
        Dr.Read()
        If Dr.HasRows Then
            If IsDBNull(Dr("Items")) = False Then
                ' Example: if the highest Item is 41, the form shows 42; an empty table gives 0.
                mItem = Dr("Items") + 1
            Else
                mItem = 0
            End If
        End If
        Dr.Close()
        myConn.Close()
        TxtItem.Text = mItem

        ' A new entry defaults to the current date and time. All text fields are blanked, and the
        ' status combo goes to its first entry, which ShowLogbook maps to status N.
        TxtLogday.DateTime = Now()
        TxtLogtime.Text = Timenow()
        TxtUsercode.Text = ""
        TxtUsername.Text = ""
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtLogmsg1.Text = ""
        TxtLogmsg2.Text = ""
        TxtLogmsg3.Text = ""
        TxtLogmsg4.Text = ""
        TxtLogmsg5.Text = ""
        ComboLogstatus.SelectedIndex = 0

        TxtLogday.Focus()

    End Sub

    Private Sub BtnSeekLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekLog.Click

        Dim frm As New Frm_seeklogbook
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)

        ' The seek dialog is modal, so by this line it has closed and left its choice in
        ' myFormParameterStrA; an empty value makes ShowLogbook return without changing the form.
        ShowLogbook(myFormParameterStrA)

        TxtItem.Focus()

    End Sub

    Private Sub ShowLogbook(ByVal SeekCode As String)

        Dim Sql As String
        Dim Ds As DataSet
        Dim Da As OleDbDataAdapter
        Dim Cmd As New OleDbCommand
        Dim Dr As OleDbDataReader

        Try

            ' An empty code ends here, before the connection is touched.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' CInt makes a non-numeric code throw, and the Catch reports it as a warning.
            Sql = "Select * From Logbook Where " _
            & "Item=" & CInt(SeekCode) & ""

            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If Dr.HasRows Then

                ' Finding the row switches the caption to Edit, so a later save updates this Item
                ' instead of inserting.
                Me.Text = SetMode(mFormtext, "Edit")

                TxtItem.Text = Dr("Item")
                TxtLogday.Text = Dr("Logday")
                TxtLogtime.Text = Dr("Logtime")
                TxtUsercode.Text = Dr("Usercode")
                TxtUsername.Text = Dr("Username")
                TxtPersoncode.Text = Dr("Personcode")
                TxtPersonname.Text = Dr("Personname")
                TxtLogmsg1.Text = Dr("Logmsg1")
                TxtLogmsg2.Text = Dr("Logmsg2")
                TxtLogmsg3.Text = Dr("Logmsg3")
                TxtLogmsg4.Text = Dr("Logmsg4")
                TxtLogmsg5.Text = Dr("Logmsg5")
                ' Status N selects the first combo entry and Y the second; any other value leaves
                ' the current selection unchanged.
                If Dr("Logstatus") = "N" Then
                    ComboLogstatus.SelectedIndex = 0
                End If
                If Dr("Logstatus") = "Y" Then
                    ComboLogstatus.SelectedIndex = 1
                End If

                Dr.Close()

            End If
            Dr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()

        If mCanadd = False And mCanedit = False Then
            Exit Sub
        End If

        ' The mode is read back from the caption, so whatever SetMode or SwitchMode last wrote
        ' there decides between insert and update.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If

    End Sub

    Private Sub AddData()

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Trans As OleDbTransaction
        Dim Cmd As New OleDbCommand

        ' Checked here as well as in SaveData, because F12 can switch the caption to Add mode for
        ' a user who is only allowed to edit.
        If mCanadd = False Then
            Exit Sub
        End If

        ' An entry needs the recorder code; every other field may be left empty.
        If TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสผู้บันทึกโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The duplicate check and the insert share one transaction. An OleDb command on a
            ' connection with an open transaction must carry that transaction, so Trans is
            ' assigned to each command.
            Trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '/// ตรวจสอบ Code ซำ
            Sql = "Select * From Logbook Where " _
            & "Item=" & CInt(TxtItem.Text) & ""
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Trans
                Dr = .ExecuteReader
            End With
            Dr.Read()
            ' An existing row with the shown Item stops the save. Exit Sub inside Try still runs
            ' Finally, which restores the cursor and closes the connection.
            If Dr.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dr.Close()

            '/// เพิ่ม Record 
            Sql = "Insert Into Logbook(Logday,Logtime,Usercode,Username,"
            ' Item is not in the column list, so the TxtItem value serves only the duplicate check
            ' above.
            Sql = Sql & "Personcode,Personname,Logmsg1,Logmsg2,Logmsg3,Logmsg4,Logmsg5,Logstatus) "
            ' Logday is written as text from CheckDate, so the first ? is Logtime. The eleven
            ' parameters below follow the column order from Logtime to Logstatus.
            Sql = Sql & " Values ('" & CheckDate(TxtLogday.DateTime) & "',"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?)"
            ' Cmd ran the duplicate check without parameters, so its collection is empty before
            ' these are added.
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Trans
                .Parameters.AddWithValue("@Logtime", TxtLogtime.Text)
                .Parameters.AddWithValue("@Usercode", TxtUsercode.Text)
                .Parameters.AddWithValue("@Username", TxtUsername.Text)
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Logmsg1", TxtLogmsg1.Text)
                .Parameters.AddWithValue("@Logmsg2", TxtLogmsg2.Text)
                .Parameters.AddWithValue("@Logmsg3", TxtLogmsg3.Text)
                .Parameters.AddWithValue("@Logmsg4", TxtLogmsg4.Text)
                .Parameters.AddWithValue("@Logmsg5", TxtLogmsg5.Text)
                ' Only the first character of the combo text is stored, matching the single
                ' letters that ShowLogbook compares against.
                .Parameters.AddWithValue("@Logstatus", Mid(ComboLogstatus.Text, 1, 1))
                .ExecuteNonQuery()
            End With

            ' Commit comes before the optional clear, so the row stays saved even if ClearText
            ' fails afterward.
            Trans.Commit()

            '/// เคลีย์ textbox ให้ใว้ทีสุด
            If myClearText = "Y" Then
                ' The shared myClearText setting decides whether the form is reset for the next
                ' entry; otherwise the saved values stay on screen.
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback sits in its own Try, so a failure there does not replace the message
                ' already shown; that includes an error raised before BeginTransaction ran.
                Trans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub EditData()

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Trans As OleDbTransaction
        Dim Cmd As New OleDbCommand

        If mCanedit = False Then
            Exit Sub
        End If

        '/// ถ้าไม่มี code 
        If TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสผู้บันทึกโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The existence check and the update run in one transaction, as in AddData.
            Trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Sql = "Select * From Logbook Where " _
            & " Item=" & CInt(TxtItem.Text) & ""
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Trans
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If Dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' A missing Item stops the update; Finally still resets the cursor, the caption
                ' and the connection.
                Exit Sub
            End If

            Dr.Close()

            '/// อัพเดท Record 
            Sql = "Update Logbook Set "
            ' Logday is embedded from CheckDate and Item comes from CInt in the Where clause. The
            ' eleven ? placeholders therefore run from Logtime to Logstatus, and the parameters
            ' below must keep that order.
            Sql = Sql & "Logday='" & CheckDate(TxtLogday.DateTime) & "',"
            Sql = Sql & "Logtime=?,"
            Sql = Sql & "Usercode=?,"
            Sql = Sql & "Username=?,"
            Sql = Sql & "Personcode=?,"
            Sql = Sql & "Personname=?,"
            Sql = Sql & "Logmsg1=?,"
            Sql = Sql & "Logmsg2=?,"
            Sql = Sql & "Logmsg3=?,"
            Sql = Sql & "Logmsg4=?,"
            Sql = Sql & "Logmsg5=?,"
            Sql = Sql & "Logstatus=? "
            Sql = Sql & "  Where Item=" & CInt(TxtItem.Text) & ""
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Trans
                .Parameters.AddWithValue("@Logtime", TxtLogtime.Text)
                .Parameters.AddWithValue("@Usercode", TxtUsercode.Text)
                .Parameters.AddWithValue("@Username", TxtUsername.Text)
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Logmsg1", TxtLogmsg1.Text)
                .Parameters.AddWithValue("@Logmsg2", TxtLogmsg2.Text)
                .Parameters.AddWithValue("@Logmsg3", TxtLogmsg3.Text)
                .Parameters.AddWithValue("@Logmsg4", TxtLogmsg4.Text)
                .Parameters.AddWithValue("@Logmsg5", TxtLogmsg5.Text)
                .Parameters.AddWithValue("@Logstatus", Mid(ComboLogstatus.Text, 1, 1))
                .ExecuteNonQuery()
            End With

            Trans.Commit()

            '/// เคลีย์ textbox ให้ใว้ทีสุด
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                Trans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' The caption returns to Add mode after every edit attempt, whether it succeeded or
            ' not. If the form is not cleared, saving the same fields again goes through AddData.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    Private Sub DeleteData()

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Trans As OleDbTransaction
        Dim Cmd As New OleDbCommand

        ' Delete ignores the caption mode and removes whatever Item number the form currently
        ' shows.
        If mCandelete = False Then
            Exit Sub
        End If

        ' An empty recorder code blocks the delete, though the row itself is chosen by TxtItem.
        If TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            Trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Sql = "Select * From Logbook Where " _
            & " Item=" & CInt(TxtItem.Text) & ""
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Trans
                Dr = .ExecuteReader
            End With
            Dr.Read()
            ' Existence is confirmed inside the same transaction, so a missing Item gives a
            ' message instead of a delete that touches nothing.
            If Dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dr.Close()

            Sql = "Delete From  Logbook "
            Sql = Sql & "Where Item=" & CInt(TxtItem.Text) & ""
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Trans
                .ExecuteNonQuery()
            End With

            ' After a committed delete the form is always cleared, whatever myClearText says, and
            ' gets a fresh next item number.
            Trans.Commit()

            '/// เคลีย์ textbox ให้ใว้ทีสุด
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                Trans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click

        PrintData()

        ' After a toolbar print the recorder name is looked up again from TxtUsercode; pressing F5
        ' calls PrintData alone and skips this.
        If TxtUsercode.TextLength > 0 Then
            ShowUsercode(TxtUsercode.Text)
        End If

    End Sub

    Private Sub PrintData()

        Dim Sql As String
        Dim Ds As DataSet
        Dim Da As OleDbDataAdapter
        Dim Cmd As New OleDbCommand
        Dim StiReport As New Stimulsoft.Report.StiReport

        Dim filename As String

        If mCanprint = False Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Logbook "
            ' The report covers every entry on the day in TxtLogday, ordered by Item; SeekDate
            ' supplies the date literal placed directly into the Where clause.
            Sql = Sql & "Where Logday =" & SeekDate(TxtLogday.DateTime) & " "
            Sql = Sql + "Order By Item"

            Da = New OleDbDataAdapter(Sql, myConn)
            Ds = New DataSet
            Da.Fill(Ds, "Logbook")

            ' An empty day shows an information message and returns; Finally then resets the
            ' cursor and closes the connection again.
            If Ds.Tables("Logbook").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            ' The template Rep_logbook.mrt is loaded from the shared report folder.
            filename = myReportPath & "\Rep_logbook.mrt"

            StiReport.ScriptLanguage = StiReportLanguageType.VB
            StiReport.Load(filename)
            ' The template is compiled before values are set, because the StiReport indexer
            ' assigns variables of the compiled report.
            StiReport.Compile()

            StiReport("Companyname") = myCompanyName
            StiReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            StiReport("CompanyTel") = myCompanyTel
            StiReport("CompanyFax") = myCompanyFax
            StiReport("CompanyMail") = myCompanyEmail
            StiReport("CompanyWeb") = myCompanyWeb

            StiReport("Printname") = myUserName
            ' Condition carries the date exactly as the date editor displays it.
            StiReport("Condition") = "ประจำวันที่ : " & TxtLogday.Text & " "
            ' The DataSet is registered with the single table named Logbook by the Fill above.
            StiReport.RegData(Ds)

            StiReport.Show()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    Private Sub DesignReport()

        Dim Sql As String
        Dim Ds As DataSet
        Dim Da As OleDbDataAdapter
        Dim Cmd As New OleDbCommand
        Dim StiReport As New Stimulsoft.Report.StiReport

        Dim filename As String

        ' DesignReport prepares the report the same way as PrintData but opens the Stimulsoft
        ' designer. It does not stop on a day with no rows, so the template can be edited with
        ' empty data.
        If mCandesign = False Then
            Exit Sub
        End If

        Try

            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Logbook "
            Sql = Sql & "Where Logday =" & SeekDate(TxtLogday.DateTime) & " "
            Sql = Sql + "Order By Item"

            Da = New OleDbDataAdapter(Sql, myConn)
            Ds = New DataSet
            Da.Fill(Ds, "Logbook")

            filename = myReportPath & "\Rep_logbook.mrt"

            StiReport.ScriptLanguage = StiReportLanguageType.VB
            StiReport.Load(filename)
            StiReport.Compile()

            StiReport("Companyname") = myCompanyName
            StiReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            StiReport("CompanyTel") = myCompanyTel
            StiReport("CompanyFax") = myCompanyFax
            StiReport("CompanyMail") = myCompanyEmail
            StiReport("CompanyWeb") = myCompanyWeb

            StiReport("Printname") = myUserName
            StiReport("Condition") = "ประจำวันที่ : " & TxtLogday.Text & " "
            StiReport.RegData(Ds)
            StiReport.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same function-key map as Frm_logbook_KeyDown, without the Enter and arrow-key focus
    ''' handling.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The recorder code and the receiver code are picked in the same person seek dialog; only the
    ''' pair of text boxes filled afterward differs.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click

        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)

        '/// แสดงผลทาง textbox 
        ShowUsercode(myFormParameterStrA)

        TxtUsercode.Focus()

    End Sub

    ''' <summary>
    ''' Looks up a code in the Personcode table and fills the recorder code and name. An unknown
    ''' code leaves both boxes as they were, and an empty code returns at once.
    ''' </summary>
    Private Sub ShowUsercode(ByVal SeekCode As String)

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Cmd As New OleDbCommand

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Personcode Where Personcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If Dr.HasRows Then
                TxtUsercode.Text = Dr("Personcode")
                TxtUsername.Text = Dr("Personname")
            End If
            Dr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click

        Dim frm As New Frm_seekpersoncode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)

        '/// แสดงผลทาง textbox 
        ShowPersoncode(myFormParameterStrA)

        TxtPersoncode.Focus()

    End Sub

    ''' <summary>
    ''' Same lookup as ShowUsercode, but it fills the receiver code and name.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)

        Dim Sql As String
        Dim Dr As OleDbDataReader
        Dim Cmd As New OleDbCommand

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Personcode Where Personcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If Dr.HasRows Then
                TxtPersoncode.Text = Dr("Personcode")
                TxtPersonname.Text = Dr("Personname")
            End If
            Dr.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ' Leaving the box runs the lookup, so a typed code fills the name without opening the seek
        ' dialog.
        ShowUsercode(TxtUsercode.Text)
    End Sub

    Private Sub TxtPersoncode_Leave_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' Same on-leave lookup for the receiver code.
        ShowPersoncode(TxtPersoncode.Text)
    End Sub

End Class
