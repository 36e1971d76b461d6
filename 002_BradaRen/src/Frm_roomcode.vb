' Maintains the Roomcode table one room at a time. A room code that is typed, or picked in a
' lookup dialog, is read into the text boxes. Saving then inserts or updates that row, depending
' on the Add/Edit mode held in the form caption. Every database step reuses the shared connection
' myConn: it is closed if open, reopened with myStrConn, and closed again before the method
' returns. Per-user permission flags are read once on Load and gate saving, deleting, printing and
' report design, both on the toolbar and inside each action method. Room type, floor and building
' codes are resolved against their own tables to fill the matching description boxes, and an
' optional map image path is previewed in Map and printed through a Stimulsoft report template.
Imports DevExpress
Imports System.IO
Imports Stimulsoft.Report
Imports System.Data.OleDb
Public Class Frm_roomcode
    ''' <summary>
    ''' Permission flags start as True, so a user with no Permission row for this form keeps every
    ''' right. CleckPermission overwrites them only when a row is found.
    ''' </summary>
    Dim mCanopen As Boolean = True, mCanadd As Boolean = True, mCanedit As Boolean = True
    Dim mCandelete As Boolean = True, mCanprint As Boolean = True, mCandesign As Boolean = True
    ''' <summary>
    ''' Base caption captured on Load. SetMode builds the Add and Edit captions from it, so it must
    ''' be set before ClearText first runs.
    ''' </summary>
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Order matters here. The caption is saved before ClearText switches it to Add mode, and
    ''' permissions are read first so the toolbar buttons are already disabled when the form
    ''' appears.
    ''' </summary>
    Private Sub Frm_roomcode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูลห้องพัก")
        ToolTip.SetToolTip(BtnSeekRoomtype, "ค้นหาประเภทห้องพัก")
        ToolTip.SetToolTip(BtnSeekRoomFloor, "ค้นหาชั้นห้องพัก")
        ToolTip.SetToolTip(BtnSeekRoomBuild, "ค้นหาอาคารห้องพัก")
        mFormtext = Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub Frm_roomcode_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab (the + prefix
        ' in SendKeys), which gives keyboard-only navigation between fields.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        End If
        ' Macro Scan
        If e.KeyCode = Keys.F2 Then
            ' Function keys mirror the toolbar: F2 save, F3 delete, F4 clear, F5 print, F6 design,
            ' F9 close. Each guarded action re-checks its own permission flag, so a disabled
            ' toolbar button does not leave its shortcut usable.
            SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        ' F12 toggles the caption through SwitchMode. SaveData reads the mode back from the
        ' caption, so this decides whether the next save inserts or updates.
        If e.KeyCode = Keys.F12 Then Text = SwitchMode(Text)
    End Sub
    Private Sub Frm_roomcode_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled so it is not delivered as a keystroke after KeyDown
        ' has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Reads this user's rights for this form from the Permission table, keyed by myUserCode and
    ''' the form's Name, and disables the matching toolbar buttons. Save is disabled only when both
    ''' add and edit are denied, because one button serves both modes.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Dim mFormname As String = Me.Name
        Try
            With myConn
                ' myConn is shared, so it is closed if another step left it open and re-pointed at
                ' myStrConn before opening. Every data method in this form repeats this sequence.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                ' OleDb binds each ? placeholder by position and ignores the @ names, so
                ' parameters must be added in the order their ? marks appear. Appending "" turns a
                ' Nothing user code into an empty string.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname & "")
                myDataReader = .ExecuteReader()
            End With
            ' Only the first matching row is used. With no row, HasRows is False and every flag
            ' keeps its True default.
            myDataReader.Read()
            If myDataReader.HasRows Then
                mCanopen = CBool(myDataReader.Item("Canopen"))
                mCanadd = CBool(myDataReader.Item("Canadd"))
                mCanedit = CBool(myDataReader.Item("Canedit"))
                mCandelete = CBool(myDataReader.Item("Candelete"))
                mCanprint = CBool(myDataReader.Item("Canprint"))
                mCandesign = CBool(myDataReader.Item("Candesign"))
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' On any failure, such as a missing column or a value CBool cannot convert, the error
            ' is shown. Flags assigned before the failure keep their new values, and the rest stay
            ' True.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Disposing the previous image releases the file that Image.FromFile keeps open, so the
        ' map file can be replaced or deleted afterwards.
        If Map.Image IsNot Nothing Then
            Map.Image.Dispose()
            Map.Image = Nothing
        End If
        TabControl.SelectedTab = TabPage1
        ClearPicture()
        TxtRoomcode.Text = ""
        TxtRoomname.Text = ""
        TxtRoomtypecode.Text = ""
        TxtRoomtypedes.Text = ""
        TxtFloorcode.Text = ""
        TxtFloordes.Text = ""
        TxtBuildcode.Text = ""
        TxtBuilddes.Text = ""
        TxtComments.Text = ""
        ' Index 0 is the entry ShowRoomcode pairs with OCC, so a new room defaults to that status.
        ComboRoomstatus.SelectedIndex = 0
        TxtRoommap.Text = ""
        ' Puts the caption in Add mode, which SaveData reads back to choose AddData.
        Text = SetMode(mFormtext, "Add")
        TxtRoomcode.Focus()
    End Sub
    ''' <summary>
    ''' Leaving the code box looks the code up. An existing room switches the form to Edit and fills
    ''' it; an unknown code leaves the typed values and the current mode alone.
    ''' </summary>
    Private Sub TxtRoomcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtRoomcode.Leave
        ShowRoomcode(TxtRoomcode.Text)
    End Sub
    Private Sub BtnSeekcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekcode.Click
        ' The lookup dialog is modal. The chosen code is read from the shared myFormParameterStrA
        ' after the dialog closes, and an empty value makes ShowRoomcode return without touching
        ' the form.
        Dim fSenderForm As New Frm_seekroomcode
        fSenderForm.Location = New Point(159, 101)
        fSenderForm.ShowDialog(Me)
        ShowRoomcode(myFormParameterStrA)
        TxtRoomcode.Focus()
    End Sub
    Private Sub ShowRoomcode(ByVal SeekCode As String)
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Try
            ' Empty input exits before the connection is opened, so tabbing past a blank code box
            ' runs no query.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Roomcode Where Roomcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", SeekCode)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            ' The form enters Edit mode only when a row exists. Otherwise the fields and caption
            ' are left as they were.
            If myDataReader.HasRows Then
                Text = SetMode(mFormtext, "Edit")
                ' A DBNull in any of these columns makes CStr throw. The Catch reports it, and
                ' fields assigned before that point keep their new values.
                TxtRoomcode.Text = CStr(myDataReader.Item("Roomcode"))
                TxtRoomname.Text = CStr(myDataReader.Item("Roomname"))
                TxtRoomtypecode.Text = CStr(myDataReader.Item("Roomtypecode"))
                TxtRoomtypedes.Text = CStr(myDataReader.Item("Roomtypedes"))
                TxtFloorcode.Text = CStr(myDataReader.Item("Floorcode"))
                TxtFloordes.Text = CStr(myDataReader.Item("Floordes"))
                TxtBuildcode.Text = CStr(myDataReader.Item("Buildcode"))
                TxtBuilddes.Text = CStr(myDataReader.Item("Builddes"))
                TxtComments.Text = CStr(myDataReader.Item("Comments"))
                ' Stored status codes map to combo positions: OCC to 0, VAC to 1, NOU to 2. Any
                ' other value leaves the combo at its current index. Saving writes back the first
                ' three characters of the combo text, so each item's text must begin with its code
                ' for the round trip to hold.
                If myDataReader.Item("Roomstatus") = "OCC" Then ComboRoomstatus.SelectedIndex = 0
                If myDataReader.Item("Roomstatus") = "VAC" Then ComboRoomstatus.SelectedIndex = 1
                If myDataReader.Item("Roomstatus") = "NOU" Then ComboRoomstatus.SelectedIndex = 2
                TxtRoommap.Text = CStr(myDataReader.Item("Roommap"))
                ' An empty path leaves whatever image is already displayed. A path to a missing
                ' file clears the preview instead of raising an error.
                If TxtRoommap.TextLength > 0 Then
                    If System.IO.File.Exists(TxtRoommap.Text) = True Then
                        Map.Image = System.Drawing.Image.FromFile(TxtRoommap.Text)
                    Else
                        If Map.Image IsNot Nothing Then
                            Map.Image.Dispose()
                            Map.Image = Nothing
                        End If
                    End If
                End If
                myDataReader.Close()
            End If
            myDataReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Wired to ToolStripSave, the single button that serves both adding and editing.
    ''' </summary>
    Private Sub ToolStripAdd_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Dispatches on the mode held in the caption: ChkMode returning "A" goes to AddData, and
    ''' anything else goes to EditData. Each target re-checks its own flag, so a user with add
    ''' rights only gets no action from a save in Edit mode.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts the form as a new Roomcode row. The insert must first pass add permission, non-empty
    ''' room and room type codes, and user confirmation. Then, inside one transaction, it must pass
    ''' a room-count cap and a duplicate-code check.
    ''' </summary>
    Private Sub AddData()
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myTran As OleDbTransaction = Nothing
        Dim myDataReader As OleDbDataReader
        If mCanadd = False Then Exit Sub
        If TxtRoomcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtRoomtypecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนประเภทของห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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
            ' The count, the duplicate check and the insert share one ReadCommitted transaction.
            ' On every exit path the Finally resets the cursor and closes the connection.
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Check ข้อมูลเกินกว่าโปรแกรมกำหนดไว้ 
            mySql = "Select  Count(Roomcode) As RoomQuans From Roomcode "
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            ' Example: with myRoommax at 50 and 50 rooms stored, the count meets the cap and the
            ' insert is refused, while 49 stored rooms would still allow a 50th. Exiting here
            ' skips Commit.
            If myDataReader.Item("RoomQuans") >= myRoommax Then
                MessageBox.Show("จำนวนห้องพักเกินกว่า " & myRoommax.ToString() & "  ห้องโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDataReader.Close()
            ' Check ข้อมูลซ้ำ
            mySql = "Select * From Roomcode Where Roomcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            ' An existing row with this code blocks the insert. An existing room is changed
            ' through Edit mode instead.
            If myDataReader.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDataReader.Close()
            ' Insert ข้อมูล
            mySql = "Insert Into Roomcode(Roomcode,Roomname,Roomtypecode,Roomtypedes,"
            mySql = mySql & "Floorcode,Floordes,Buildcode,Builddes,Comments,Roomstatus,Roommap) "
            mySql = mySql & " Values (?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?)"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                ' Eleven values, in exactly the column order of the INSERT list, because OleDb
                ' matches them to the ? marks by position.
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                .Parameters.AddWithValue("@Roomname", TxtRoomname.Text)
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .Parameters.AddWithValue("@Roomtypedes", TxtRoomtypedes.Text)
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Parameters.AddWithValue("@Floordes", TxtFloordes.Text)
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                .Parameters.AddWithValue("@Builddes", TxtBuilddes.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                ' Only the first three characters of the combo text are stored. This is the status
                ' code ShowRoomcode maps back to a combo index.
                .Parameters.AddWithValue("@Roomstatus", Microsoft.VisualBasic.Left(ComboRoomstatus.Text, 3))
                .Parameters.AddWithValue("@Roommap", TxtRoommap.Text)
                .ExecuteNonQuery()
            End With
            ' ตอนจบ
            myTran.Commit()
            ' When myClearText is "Y", the form resets after a successful insert. Otherwise the
            ' saved room stays on screen still in Add mode, so a second save would be stopped by
            ' the duplicate check.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' myTran is Nothing if the failure happened before BeginTransaction. The inner Try
            ' swallows that error and any rollback error, so the original message is the only one
            ' shown.
            Try
                myTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the row keyed by the room code box after edit permission, required-field checks and
    ''' confirmation. The code is used only in the WHERE clause, so an update never changes a room's
    ''' key.
    ''' </summary>
    Private Sub EditData()
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myTran As OleDbTransaction = Nothing
        Dim myDataReader As OleDbDataReader
        If mCanedit = False Then Exit Sub
        If TxtRoomcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtRoomtypecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนประเภทของห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Check Key ในตาราง 
            mySql = "Select * From Roomcode Where Roomcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            ' A code that no longer exists switches the caption to Add mode, so the next save
            ' inserts the room instead of retrying the update.
            If myDataReader.HasRows = False Then
                Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDataReader.Close()
            ' Update ข้อมูล
            mySql = "Update Roomcode Set "
            mySql = mySql & "Roomname=?,"
            mySql = mySql & "Roomtypecode=?,"
            mySql = mySql & "Roomtypedes=?,"
            mySql = mySql & "Floorcode=?,"
            mySql = mySql & "Floordes=?,"
            mySql = mySql & "Buildcode=?,"
            mySql = mySql & "Builddes=?,"
            mySql = mySql & "Comments=?,"
            mySql = mySql & "Roomstatus=?,"
            mySql = mySql & "Roommap=? "
            mySql = mySql & "  Where Roomcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                ' Parameter order follows the SET list and ends with the room code for the WHERE
                ' clause. Because OleDb ignores the names, adding Roomcode earlier would shift
                ' every value into the wrong column.
                .Parameters.AddWithValue("@Roomname", TxtRoomname.Text)
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .Parameters.AddWithValue("@Roomtypedes", TxtRoomtypedes.Text)
                .Parameters.AddWithValue("@Floorcode", TxtFloorcode.Text)
                .Parameters.AddWithValue("@Floordes", TxtFloordes.Text)
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                .Parameters.AddWithValue("@Builddes", TxtBuilddes.Text)
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Roomstatus", Microsoft.VisualBasic.Left(ComboRoomstatus.Text, 3))
                .Parameters.AddWithValue("@Roommap", TxtRoommap.Text)
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                .ExecuteNonQuery()
            End With
            ' ตอนจบ
            myTran.Commit()
            ' Unlike after an insert, a form kept on screen here stays in Edit mode, so saving
            ' again repeats the update.
            If myClearText = "Y" Then ClearText()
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
    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the room after permission, code and confirmation checks. It confirms the row exists
    ''' inside the same transaction that runs the DELETE.
    ''' </summary>
    Private Sub DeleteData()
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myTran As OleDbTransaction = Nothing
        Dim myDataReader As OleDbDataReader
        If mCandelete = False Then Exit Sub
        If TxtRoomcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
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
            myTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Check Key ในตาราง 
            mySql = "Select * From Roomcode Where Roomcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            If myDataReader.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDataReader.Close()
            ' Delete ข้อมูล
            mySql = "Delete From  Roomcode "
            mySql = mySql & "Where Roomcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
                .ExecuteNonQuery()
            End With
            myTran.Commit()
            ' The form is cleared after every successful delete, whatever myClearText holds,
            ' because the displayed room no longer exists.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' After PrintData returns, the room is read again from the table. The F5 shortcut calls
    ''' PrintData on its own and skips this reload.
    ''' </summary>
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
        If TxtRoomcode.TextLength > 0 Then ShowRoomcode(TxtRoomcode.Text)
    End Sub
    ''' <summary>
    ''' Prints only the room in the code box. The single matching row is loaded into a DataSet table
    ''' named Roomcode, and Rep_roomcode.mrt is loaded from myReportPath and compiled. Company and
    ''' user names are then set as report variables, and the report is shown.
    ''' </summary>
    Private Sub PrintData()
        Dim mySql As String
        Dim mySqlDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myRepFile As String
        Try
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Dim myReport As New StiReport
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Roomcode Where Roomcode=?"
            mySqlDataAdapter = New OleDbDataAdapter(mySql, myConn)
            mySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@Roomcode", TxtRoomcode.Text)
            myDataSet = New DataSet
            mySqlDataAdapter.Fill(myDataSet, "Roomcode")
            ' An empty or unknown code yields no rows, so nothing is printed and only a message
            ' appears.
            If myDataSet.Tables("Roomcode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                myConn.Close()
                Exit Sub
            End If
            myRepFile = myReportPath & "\Rep_roomcode.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(myRepFile)
            ' The Companyname and Printname variables are assigned after Compile, on the compiled
            ' report instance.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDataSet)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same template in the Stimulsoft designer with every room, ordered by code,
    ''' registered as the Roomcode data source. The layout can then be edited against full data. The
    ''' template is not compiled here and no variables are set.
    ''' </summary>
    Private Sub DesignReport()
        Dim mySql As String
        Dim mySqlDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myRepFile As String
        Dim myReport As StiReport
        If mCandesign = False Then Exit Sub
        myReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Roomcode Order By Roomcode"
            mySqlDataAdapter = New OleDbDataAdapter(mySql, myConn)
            myDataSet = New DataSet
            mySqlDataAdapter.Fill(myDataSet, "Roomcode")
            myRepFile = myReportPath & "\Rep_roomcode.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.Vb
            myReport.Load(myRepFile)
            myReport.RegData(myDataSet)
            myReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-table DataSet named Images, with a string Code column and a byte-array Picture
    ''' column, and writes its schema to ShowMap.xsd in the application folder on each call. When
    ''' the map file exists, it adds one row with the room code and the file's raw bytes; otherwise
    ''' the table is returned empty.
    ''' </summary>
    Function ShowdataMap() As DataSet
        If TxtRoommap.TextLength > 0 Then
            ' Releases the preview's hold on the map file before AddImageRow opens the same file
            ' for reading.
            If Map.Image IsNot Nothing Then
                Map.Image.Dispose()
                Map.Image = Nothing
            End If
        End If
        Dim myDs As DataSet = New DataSet
        myDs.Tables.Add("Images")
        myDs.Tables(0).Columns.Add("Code", System.Type.GetType("System.String"))
        myDs.Tables(0).Columns.Add("Picture", System.Type.GetType("System.Byte[]"))
        myDs.WriteXmlSchema(System.Windows.Forms.Application.StartupPath & "\ShowMap.xsd")
        If System.IO.File.Exists(TxtRoommap.Text) = True Then
            AddImageRow(myDs.Tables(0), TxtRoomcode.Text, TxtRoommap.Text)
        End If
        Return myDs
    End Function
    Private Sub AddImageRow(ByRef tbl As DataTable, ByVal Setcode As String, ByVal filename As String)
        ' FileMode.Open throws on a missing file, which is why the caller checks File.Exists
        ' first. The whole file is read into one byte array, and CInt throws for a length above
        ' Integer.MaxValue.
        Dim fs As New System.IO.FileStream(filename, IO.FileMode.Open)
        Dim BReader As System.IO.BinaryReader = New System.IO.BinaryReader(fs)
        Dim newRow As DataRow = tbl.NewRow()
        newRow.Item(0) = Setcode
        newRow.Item(1) = BReader.ReadBytes(CInt(BReader.BaseStream.Length))
        tbl.Rows.Add(newRow)
        BReader = Nothing
        fs.Close()
        fs = Nothing
    End Sub
    Private Sub BtnOpenmap_Click(sender As System.Object, e As System.EventArgs) Handles BtnOpenmap.Click
        ' FilterIndex is 1-based, so 1 preselects the Jpg filter.
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        OpenFileDialog.ShowDialog()
        ' Only the chosen path is kept, in TxtRoommap, and that path is what AddData and EditData
        ' store. The image bytes never go into the Roomcode table.
        TxtRoommap.Text = OpenFileDialog.FileName
        If TxtRoommap.TextLength > 0 Then
            Map.Image = System.Drawing.Image.FromFile(TxtRoommap.Text)
        End If
    End Sub
    ''' <summary>
    ''' Same disposal as in ClearText: it releases the file behind the current map image before
    ''' dropping the image.
    ''' </summary>
    Private Sub ClearPicture()
        If Map.Image IsNot Nothing Then
            Map.Image.Dispose()
            Map.Image = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Same lookup pattern as BtnSeekcode_Click, but it fills only the room type code and
    ''' description and leaves the form mode unchanged.
    ''' </summary>
    Private Sub BtnSeekRoomtype_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekRoomtype.Click
        Dim fSenderForm As New Frm_seekroomtypecode
        fSenderForm.Location = New Point(159, 101)
        fSenderForm.ShowDialog(Me)
        ShowRoomtypecode(myFormParameterStrA)
        TxtRoomtypecode.Focus()
    End Sub
    ''' <summary>
    ''' Resolves a room type code against the Roomtypecode table and copies its code and description
    ''' into the form. With no match, both boxes are left unchanged, so a typed unknown code stays
    ''' without a description.
    ''' </summary>
    Private Sub ShowRoomtypecode(ByVal SeekCode As String)
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Roomtypecode Where Roomtypecode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", SeekCode)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtRoomtypecode.Text = CStr(myDataReader.Item("Roomtypecode"))
                TxtRoomtypedes.Text = CStr(myDataReader.Item("Roomtypedes"))
            End If
            myDataReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Floor lookup, following the same dialog-then-resolve pattern as the room type search.
    ''' </summary>
    Private Sub BtnSeekRoomFloor_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekRoomFloor.Click
        Dim fSenderForm As New Frm_seekfloorcode
        fSenderForm.Location = New Point(159, 101)
        fSenderForm.ShowDialog(Me)
        ShowFloorcode(myFormParameterStrA)
        TxtFloorcode.Focus()
    End Sub
    ''' <summary>
    ''' Same resolution as ShowRoomtypecode, against the Floorcode table, filling the floor code and
    ''' description.
    ''' </summary>
    Private Sub ShowFloorcode(ByVal SeekCode As String)
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Floorcode Where Floorcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Floorcode", SeekCode)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtFloorcode.Text = CStr(myDataReader.Item("Floorcode"))
                TxtFloordes.Text = CStr(myDataReader.Item("Floordes"))
            End If
            myDataReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Building lookup, following the same dialog-then-resolve pattern as the room type search.
    ''' </summary>
    Private Sub BtnSeekRoomBuild_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeekRoomBuild.Click
        Dim fSenderForm As New Frm_seekbuildcode
        fSenderForm.Location = New Point(159, 101)
        fSenderForm.ShowDialog(Me)
        ShowBuildcode(myFormParameterStrA)
        TxtBuildcode.Focus()
    End Sub
    ''' <summary>
    ''' Same resolution as ShowRoomtypecode, against the Buildcode table, filling the building code
    ''' and description.
    ''' </summary>
    Private Sub ShowBuildcode(ByVal SeekCode As String)
        Dim mySql As String
        Dim mySqlCmd As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Buildcode Where Buildcode=?"
            With mySqlCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Buildcode", SeekCode)
                myDataReader = .ExecuteReader()
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtBuildcode.Text = CStr(myDataReader.Item("Buildcode"))
                TxtBuilddes.Text = CStr(myDataReader.Item("Builddes"))
            End If
            myDataReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving each lookup code box resolves it the same way its seek button does, so a typed code
    ''' fills its description without opening the dialog.
    ''' </summary>
    Private Sub TxtRoomtypecode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtRoomtypecode.Leave
        ShowRoomtypecode(TxtRoomtypecode.Text)
    End Sub
    Private Sub TxtFloorcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtFloorcode.Leave
        ShowFloorcode(TxtFloorcode.Text)
    End Sub
    Private Sub TxtBuildcode_Leave(sender As System.Object, e As System.EventArgs) Handles TxtBuildcode.Leave
        ShowBuildcode(TxtBuildcode.Text)
    End Sub
End Class
