' Keeps guest message records in the Guestmsg table: it creates them, loads them, updates and
' deletes them, and prints them as a daily report. On load, CleckPermission reads the user's
' rights for this form, and ClearText then puts the form in Add mode with a proposed next item
' number. The window title carries the current mode: SetMode and SwitchMode write it, and ChkMode
' reads it in SaveData to choose between AddData and EditData. Seek dialogs and Leave handlers
' fill the user fields from Personcode and the guest fields from Saleguestname. Every routine
' shares the global myConn, closing and reopening it before use and closing it afterwards, and
' each write runs inside its own ReadCommitted transaction.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Imports Stimulsoft.Report

Public Class Frm_guestmsg
    ''' <summary>
    ''' The permission flags start as True, so if CleckPermission finds no Permission row for this
    ''' user and form, every action stays allowed.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True '//Initial Permission
    ''' <summary>
    ''' Holds the base title captured at load, and every SetMode call builds the mode-tagged title
    ''' from it, so later title changes do not stack.
    ''' </summary>
    Private mFormtext As String = "" '//Initial Formtext
    ''' <summary>
    ''' Holds the next item number that ClearText computes and shows in TxtItem.
    ''' </summary>
    Private mItem As Integer
    '------------------------------------------------------------------------------------------------

    Private Sub Frm_guestmsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The title must be captured before ClearText runs SetMode, otherwise the base title would
        ' already include a mode tag.
        mFormtext = Me.Text()
        Me.ToolTip.SetToolTip(Me.BtnSeekLog, "ค้นหาบันทึกการฝากเรื่อง")
        Me.ToolTip.SetToolTip(Me.BtnSeekUser, "ค้นหารหัสผู้บันทึก")
        Me.ToolTip.SetToolTip(Me.BtnSeekSale, "ค้นหารหัสผู้รับเรื่อง")

        ' Permissions load first, so the toolbar buttons are disabled before the blank record is
        ' shown.
        CleckPermission()
        ClearText()
    End Sub
    Private Sub Frm_guestmsg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' When the form gets key events, Enter and Down move focus forward with a Tab and Up moves
        ' it back with Shift+Tab, while the F-keys repeat the toolbar actions.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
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
            ' F12 toggles the mode stored in the title, and SaveData reads that mode back, so this
            ' key decides whether the next save inserts or updates.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_guestmsg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, because KeyDown has already turned Enter into a
        ' Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reads one Permission row for myUserCode and this form's Name and copies its six flags into
    ''' the fields, which every action routine checks before doing anything.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mComm As New OleDbCommand
        Dim mSQL As String
        Dim mDbreader As OleDbDataReader
        Dim mFormName As String
        mFormName = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'Check Permission In Database'
            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' OLE DB binds ? placeholders by position, not by name, so these two parameters
                ' must stay in the same order as in the SQL.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
                mDbreader = .ExecuteReader()
            End With

            ' Only the first matching row is read, and when no row matches, the default True flags
            ' remain.
            mDbreader.Read()
            If mDbreader.HasRows = True Then
                mCanopen = mDbreader("Canopen")
                mCanadd = mDbreader("Canadd")
                mCanedit = mDbreader("Canedit")
                mCandelete = mDbreader("Candelete")
                mCanprint = mDbreader("Canprint")
                mCandesign = mDbreader("Candesign")
                ' Save is disabled only when both add and edit are denied, which matches the guard
                ' at the top of SaveData.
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
    ''' <summary>
    ''' Resets the form to a new record in Add mode. It has no Try block, so a failure to open the
    ''' connection or read the table passes to the caller.
    ''' </summary>
    Private Sub ClearText()
        Dim myComm As New OleDbCommand
        Dim mSQL As String
        Dim mDbReader As OleDbDataReader

        ' The title is switched to Add mode before the fields are cleared, so that F2 afterwards
        ' goes to AddData.
        Me.Text = SetMode(mFormtext, "Add")
        With myConn
            If .State = ConnectionState.Open Then
                .Close()
            End If
            .ConnectionString = myStrConn
            .Open()
        End With

        'Check Maxid'
        mSQL = "Select Max(Item) As Items From Guestmsg "
        With myComm
            .CommandType = CommandType.Text
            .CommandText = mSQL
            .Connection = myConn
            mDbReader = .ExecuteReader()
        End With
        mDbReader.Read()
        If mDbReader.HasRows = True Then
            If Not IsDBNull(mDbReader("Items")) Then
                ' The next item number is the highest existing Item plus one, so a maximum of 41
                ' gives 42, and an empty table (Max returns NULL) gives 0.
                mItem = mDbReader("Items") + 1
            Else
                mItem = 0
            End If
        End If
        mDbReader.Close()
        myConn.Close()

        ' The insert in AddData does not write Item, so this number is used only for the duplicate
        ' check before saving.
        Me.TxtItem.Text = mItem
        Me.TxtMsgday.DateTime = Now()
        Me.TxtMsgtime.Text = Timenow()
        Me.TxtUsercode.Text = ""
        Me.TxtUsername.Text = ""
        Me.TxtRefdoc.Text = ""
        Me.TxtRoomcode.Text = ""
        Me.TxtGuestcode.Text = ""
        Me.TxtGuesttitle.Text = ""
        Me.TxtGuestname.Text = ""

        Me.TxtMsg1.Text = ""
        Me.TxtMsg2.Text = ""
        Me.TxtMsg3.Text = ""
        Me.TxtMsg4.Text = ""
        Me.TxtMsg5.Text = ""

        ' Index 0 is the same entry that ShowMsg selects for status "N".
        Me.ComboMsgstatus.SelectedIndex = 0

        Me.TxtMsgday.Focus()
    End Sub

    ''' <summary>
    ''' The seek dialog is shown modally; when it closes, the code reads the code it left in the
    ''' shared myFormParameterStrA and loads that record.
    ''' </summary>
    Private Sub BtnSeekLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekLog.Click
        Dim myFrm As New Frm_seekguestmsg
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        ShowMsg(myFormParameterStrA)
        Me.TxtItem.Focus()
    End Sub
    ''' <summary>
    ''' Loads one Guestmsg row by item number into the fields and switches the form to Edit mode. An
    ''' empty code returns at once and changes nothing.
    ''' </summary>
    Private Sub ShowMsg(ByVal SeekCode As String)
        Dim myComm As New OleDbCommand
        Dim mSQL As String
        Dim mDbReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' CInt throws on text that is not numeric, and the Catch below reports that to the
            ' user; because the value is an integer, it is safe to place straight into the SQL.
            mSQL = "Select * From Guestmsg Where Item=" & CInt(SeekCode) & ""
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                mDbReader = .ExecuteReader()
            End With
            mDbReader.Read()
            If mDbReader.HasRows = True Then
                ' Edit mode is set only when a row was found, so an unknown item leaves the form
                ' in its current mode and with its current fields.
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtItem.Text = mDbReader("Item")
                Me.TxtMsgday.Text = mDbReader("Msgday")
                Me.TxtMsgtime.Text = mDbReader("Msgtime")
                Me.TxtUsercode.Text = mDbReader("Usercode")
                Me.TxtUsername.Text = mDbReader("Username")
                Me.TxtRefdoc.Text = mDbReader("Refdoc")
                Me.TxtRoomcode.Text = mDbReader("Roomcode")
                Me.TxtGuestcode.Text = mDbReader("Guestcode")
                Me.TxtGuesttitle.Text = mDbReader("Guesttitle")
                Me.TxtGuestname.Text = mDbReader("Guestname")

                Me.TxtMsg1.Text = mDbReader("Msg1")
                Me.TxtMsg2.Text = mDbReader("Msg2")
                Me.TxtMsg3.Text = mDbReader("Msg3")
                Me.TxtMsg4.Text = mDbReader("Msg4")
                Me.TxtMsg5.Text = mDbReader("Msg5")

                ' Status "N" maps to index 0 and "Y" to index 1; any other stored value leaves the
                ' combo selection unchanged.
                If mDbReader("Msgstatus") = "N" Then
                    ComboMsgstatus.SelectedIndex = 0
                End If
                If mDbReader("Msgstatus") = "Y" Then
                    ComboMsgstatus.SelectedIndex = 1
                End If
                mDbReader.Close()
            End If
            mDbReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Entry point for both F2 and the Save button: it returns at once when the user may neither
    ''' add nor edit, and otherwise lets the title's mode choose the operation.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then
            Exit Sub
        End If
        ' Any mode other than "A" is treated as edit.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts the form's fields as a new Guestmsg row after checking rights, a non-empty user
    ''' code, the user's confirmation, and that the shown item number is not already in use.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then
            Exit Sub
        End If
        Dim myComm As New OleDbCommand
        Dim mTrans As OleDbTransaction
        Dim mSQL As String
        Dim mDbReader As OleDbDataReader

        ' A record cannot be saved without a user code; the user name, guest and message fields
        ' may stay empty.
        If Me.TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนผู้บันทึกห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The transaction covers both the duplicate check and the insert, so a failure between
            ' them rolls back as one unit.
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Check Duplicate Data'
            mSQL = "Select * From Guestmsg  Where Item=" & CInt(TxtItem.Text) & ""
            ' This is a duplicate check on the item number shown in the form; another user could
            ' have taken that number after ClearText computed it.
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = mTrans
                mDbReader = .ExecuteReader()
            End With
            mDbReader.Read()
            If mDbReader.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Exit Sub inside the Try still runs the Finally block, which restores the cursor
                ' and closes the connection without committing.
                Exit Sub
            End If
            mDbReader.Close()

            ' Item is not in the column list, so the database sets the stored item number, not
            ' TxtItem.
            mSQL = "Insert Into Guestmsg (Msgday,Msgtime,Usercode,Username,Refdoc,Roomcode,"
            mSQL = mSQL & "Guestcode,Guesttitle,Guestname,Msg1,Msg2,Msg3,Msg4,Msg5,Msgstatus) "

            ' Msgday is written into the SQL as a literal formatted by CheckDate; the other 14
            ' columns use ? placeholders, one for each AddWithValue below.
            mSQL = mSQL & " Values ('" & CheckDate(TxtMsgday.DateTime) & "',"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"

            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?)"

            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = mTrans
                ' These parameters must stay in the order of the column list, Msgtime through
                ' Msgstatus, because OLE DB matches the ? marks by position.
                .Parameters.AddWithValue("@Msgtime", TxtMsgtime.Text)
                .Parameters.AddWithValue("@Usercode", TxtUsercode.Text)
                .Parameters.AddWithValue("@Username", TxtUsername.Text)
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                .Parameters.AddWithValue("@Guestcode", TxtGuestcode.Text)
                .Parameters.AddWithValue("@Guesttitle", TxtGuesttitle.Text)
                .Parameters.AddWithValue("@Guestname", TxtGuestname.Text)
                .Parameters.AddWithValue("@Msg1", TxtMsg1.Text)
                .Parameters.AddWithValue("@Msg2", TxtMsg2.Text)
                .Parameters.AddWithValue("@Msg3", TxtMsg3.Text)
                .Parameters.AddWithValue("@Msg4", TxtMsg4.Text)
                .Parameters.AddWithValue("@Msg5", TxtMsg5.Text)
                ' Only the first character of the combo text is stored, which matches the "N" and
                ' "Y" codes that ShowMsg reads back.
                .Parameters.AddWithValue("@Msgstatus", Mid(ComboMsgstatus.Text, 1, 1))
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' The form is reset after a successful save only when the global myClearText setting
            ' is "Y"; otherwise the saved values stay on screen.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try, so an error while rolling back (for example when the
            ' transaction was never started because Open failed) is ignored after the first
            ' message.
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites the Guestmsg row whose Item equals TxtItem with the form's fields, after checking
    ''' edit rights, a user code, the user's confirmation, and that the row still exists.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then
            Exit Sub
        End If
        Dim myComm As New OleDbCommand
        Dim mTrans As OleDbTransaction
        Dim mSQL As String
        Dim mDbreader As OleDbDataReader

        If Me.TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสผู้บันทึกโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' If the row has been deleted since it was loaded, the message below appears and the
            ' Finally block closes the connection without updating.
            mSQL = "Select * From Guestmsg Where  Item=" & CInt(Me.TxtItem.Text) & ""
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = mTrans
                mDbreader = .ExecuteReader
            End With
            mDbreader.Read()
            If mDbreader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mDbreader.Close()

            mSQL = "Update Guestmsg Set "
            ' As in AddData, Msgday is written into the SQL as a literal, and the 14 ? marks after
            ' it follow the order of the parameters added below.
            mSQL = mSQL & "Msgday='" & CheckDate(TxtMsgday.DateTime) & "',"
            mSQL = mSQL & "Msgtime=?,"
            mSQL = mSQL & "Usercode=?,"
            mSQL = mSQL & "Username=?,"
            mSQL = mSQL & "Refdoc=?,"
            mSQL = mSQL & "Roomcode=?,"
            mSQL = mSQL & "Guestcode=?,"
            mSQL = mSQL & "Guesttitle=?,"
            mSQL = mSQL & "Guestname=?,"
            mSQL = mSQL & "Msg1=?,"
            mSQL = mSQL & "Msg2=?,"
            mSQL = mSQL & "Msg3=?,"
            mSQL = mSQL & "Msg4=?,"
            mSQL = mSQL & "Msg5=?,"
            mSQL = mSQL & "Msgstatus=? "

            ' The key value is an integer from CInt, so it is placed directly into the SQL and
            ' does not use a placeholder.
            mSQL = mSQL & "  Where Item=" & CInt(TxtItem.Text) & ""

            ' The same command object ran the existence check with no parameters, so its parameter
            ' list holds only the 14 added here.
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.AddWithValue("@Msgtime", TxtMsgtime.Text)
                .Parameters.AddWithValue("@Usercode", TxtUsercode.Text)
                .Parameters.AddWithValue("@Username", TxtUsername.Text)
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                .Parameters.AddWithValue("@Guestcode", TxtGuestcode.Text)
                .Parameters.AddWithValue("@Guesttitle", TxtGuesttitle.Text)
                .Parameters.AddWithValue("@Guestname", TxtGuestname.Text)
                .Parameters.AddWithValue("@Msg1", TxtMsg1.Text)
                .Parameters.AddWithValue("@Msg2", TxtMsg2.Text)
                .Parameters.AddWithValue("@Msg3", TxtMsg3.Text)
                .Parameters.AddWithValue("@Msg4", TxtMsg4.Text)
                .Parameters.AddWithValue("@Msg5", TxtMsg5.Text)
                .Parameters.AddWithValue("@Msgstatus", Mid(ComboMsgstatus.Text, 1, 1))
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' Whether the update succeeds or fails, the title goes back to Add mode, so a further
            ' save without reloading the record goes to AddData.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the Guestmsg row for the shown item inside a transaction after checking delete
    ''' rights, that a user code has been entered, and the user's confirmation, then resets the
    ''' form.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then
            Exit Sub
        End If
        Dim myComm As New OleDbCommand
        Dim mTrans As OleDbTransaction
        Dim mSQL As String
        Dim mDbreader As OleDbDataReader


        ' This guard checks the user code field, not the item number; the existence of the item is
        ' checked later, inside the transaction.
        If Me.TxtUsercode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSQL = "Select * From Guestmsg Where  Item=" & CInt(Me.TxtItem.Text) & ""
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = mTrans
                mDbreader = .ExecuteReader
            End With
            mDbreader.Read()
            If mDbreader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mDbreader.Close()

            ' The row is deleted only by its item number, so any row whose Item matches is
            ' removed.
            mSQL = "Delete From  Guestmsg "
            mSQL = mSQL & "Where Item=" & CInt(TxtItem.Text) & ""

            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = mTrans
                .ExecuteNonQuery()
            End With
            mTrans.Commit()
            ' ClearText runs only after the commit, so the next item number it computes already
            ' reflects the deletion.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()

        ' After the report, the user code is looked up again in Personcode, which refills
        ' TxtUsername from the table.
        If Me.TxtUsercode.TextLength > 0 Then
            ShowUsercode(Me.TxtUsercode.Text)
        End If
    End Sub
    ''' <summary>
    ''' Builds a Stimulsoft report of every Guestmsg row on the chosen Msgday, ordered by Item,
    ''' fills the company and condition variables, and shows the preview.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then
            Exit Sub
        End If
        Dim myComm As New OleDbCommand
        Dim myAdapt As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mFilename As String
        Dim myRepo As New StiReport
        Dim mSQL As String

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Guestmsg "
            ' The date is written into the SQL as the literal returned by SeekDate, so all
            ' messages of that day are listed, whatever record is on screen.
            mSQL = mSQL & "Where Msgday =" & SeekDate(Me.TxtMsgday.DateTime) & " "

            mSQL = mSQL & "Order By Item"

            myAdapt = New OleDbDataAdapter(mSQL, myConn)
            myDataset = New DataSet
            myAdapt.Fill(myDataset, "Guestmsg")
            ' When the day has no rows, no report is loaded, and the connection is closed before
            ' returning.
            If myDataset.Tables("Guestmsg").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' The report layout is loaded from Rep_guestmsg.mrt under the global myReportPath and
            ' uses VB as its script language.
            mFilename = myReportPath & "\Rep_guestmsg.mrt"
            myRepo.ScriptLanguage = StiReportLanguageType.VB
            myRepo.Load(mFilename)
            myRepo.Compile()

            myRepo("Companyname") = myCompanyName
            myRepo("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myRepo("CompanyTel") = myCompanyTel
            myRepo("CompanyFax") = myCompanyFax
            myRepo("CompanyMail") = myCompanyEmail
            myRepo("CompanyWeb") = myCompanyWeb
            myRepo("Printname") = myUserName

            ' The Condition text puts the displayed date after the Thai label, so the printed date
            ' looks exactly as it does in TxtMsgday.
            myRepo("Condition") = "ประจำวันที่ : " & Me.TxtMsgday.Text & " "
            myRepo.RegData(myDataset)
            myRepo.Show()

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
    ''' <summary>
    ''' Opens the same report in the Stimulsoft designer with the same data and variables as
    ''' PrintData. It has no check for an empty day, so the designer opens even when no rows match.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If
        Dim myComm As New OleDbCommand
        Dim myAdapt As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mFilename As String
        Dim myRepo As New StiReport
        Dim mSQL As String

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Guestmsg "
            mSQL = mSQL & "Where Msgday =" & SeekDate(Me.TxtMsgday.DateTime) & " "
            mSQL = mSQL & "Order By Item"

            myAdapt = New OleDbDataAdapter(mSQL, myConn)
            myDataset = New DataSet
            myAdapt.Fill(myDataset, "Guestmsg")

            mFilename = myReportPath & "\Rep_guestmsg.mrt"
            myRepo.ScriptLanguage = StiReportLanguageType.VB
            myRepo.Load(mFilename)
            myRepo.Compile()

            myRepo("Companyname") = myCompanyName
            myRepo("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myRepo("CompanyTel") = myCompanyTel
            myRepo("CompanyFax") = myCompanyFax
            myRepo("CompanyMail") = myCompanyEmail
            myRepo("CompanyWeb") = myCompanyWeb
            myRepo("Printname") = myUserName

            myRepo("Condition") = "ประจำวันที่ : " & Me.TxtMsgday.Text & " "
            myRepo.RegData(myDataset)
            myRepo.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    '=====================================================================================================================//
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
    ''' After the modal person lookup closes, the code read from myFormParameterStrA fills the user
    ''' fields, and an empty code leaves them unchanged.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekUser.Click
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        ShowUsercode(myFormParameterStrA)
        Me.TxtUsercode.Focus()
    End Sub
    ''' <summary>
    ''' Fills the user code and name from the Personcode row matching the given code. An empty code,
    ''' or a code with no match, leaves both fields as they were.
    ''' </summary>
    Private Sub ShowUsercode(ByVal SeekCode As String)
        Dim myComm As New OleDbCommand
        Dim mSQL As String
        Dim mDbReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Personcode Where Personcode=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mDbReader = .ExecuteReader()
            End With
            mDbReader.Read()
            If mDbReader.HasRows = True Then
                Me.TxtUsercode.Text = mDbReader("Personcode")
                Me.TxtUsername.Text = mDbReader("Personname")
            End If
            mDbReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After the document lookup closes, the selected document number fills the room and guest
    ''' fields through ShowSale.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekSale.Click
        Dim myFrm As New Frm_seeksale
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        ShowSale(myFormParameterStrA)
        Me.TxtRefdoc.Focus()
    End Sub
    ''' <summary>
    ''' Copies the document number, room and guest details from the matching Saleguestname row into
    ''' the form. An empty or unmatched number changes nothing.
    ''' </summary>
    Private Sub ShowSale(ByVal SeekCode As String)
        Dim myComm As New OleDbCommand
        Dim mSQL As String
        Dim mDbReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Saleguestname Where Docno=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                mDbReader = .ExecuteReader()
            End With
            mDbReader.Read()
            If mDbReader.HasRows = True Then
                Me.TxtRefdoc.Text = mDbReader("Docno")
                Me.TxtRoomcode.Text = mDbReader("Roomcode")
                Me.TxtGuestcode.Text = mDbReader("Guestcode")
                Me.TxtGuesttitle.Text = mDbReader("Guesttitle")
                Me.TxtGuestname.Text = mDbReader("Guestname")

            End If
            mDbReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the field looks up the typed code, so a user code typed by hand gets its name filled
    ''' in just as if it had been picked from the seek dialog.
    ''' </summary>
    Private Sub TxtUsercode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtUsercode.Leave
        ShowUsercode(Me.TxtUsercode.Text)
    End Sub

    ''' <summary>
    ''' Leaving the field looks up the typed document number and fills the room and guest fields
    ''' from Saleguestname.
    ''' </summary>
    Private Sub TxtRefdoc_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRefdoc.Leave
        ShowSale(Me.TxtRefdoc.Text)
    End Sub
End Class
