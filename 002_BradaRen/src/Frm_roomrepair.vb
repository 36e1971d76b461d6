' Maintains room-repair documents: a header row in Roomrepairhead and its room rows in
' Roomrepairdetail, edited through text boxes and a grid, then saved, deleted, printed or opened
' in the report designer. Loading reads the user's Permission row and starts an empty document.
' Entering or seeking a document number loads it and switches the title to Edit mode, and SaveData
' later reads that mode from the title to choose between inserting and updating. Each database
' step reopens the shared myConn from myStrConn and closes it again, and writes run inside one
' transaction per save or delete. mChkLoop stops the grid's change handler from doing room lookups
' while the form fills the grid itself.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Public Class Frm_roomrepair
    ''' <summary>
    ''' Permission flags start as True and keep that value when Permission has no row for this user
    ''' and form. CleckPermission overwrites them, and the save, delete, print and design routines
    ''' check the matching flags again, so the function keys obey them as well as the toolbar does.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    ''' <summary>
    ''' Set to "Y" only by BtnAutorun and back to "N" by ClearText. AddData reserves a new number
    ''' from the Docno table only while this is "Y" and the global myRunDoc is also "Y".
    ''' </summary>
    Dim mChkrundoc As String = "N" 'ระบบเปลี่ยนให้อัตโนมัติ
    ''' <summary>
    ''' While False, GridView_CellValueChanged ignores edits, so values the form writes itself in
    ''' ClearText/SetTemp and BtnAdditem_Click don't start a room lookup.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Original window title captured at load. SetMode always builds the Add or Edit title from
    ''' this text, not from the current title that already carries a mode marker.
    ''' </summary>
    Dim mFormtext As String = ""

    Private Sub Frm_roomrepair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Must be captured before ClearText runs, because ClearText is the first caller of SetMode
        ' with mFormtext.
        mFormtext = Me.Text

        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูลการซ่อมบำรุง")
        ToolTip.SetToolTip(Btnperson, "ค้นหารหัสพนักงาน")
        ToolTip.SetToolTip(Btnopen, "ค้นหารหัสผู้บันทึก")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnAdditem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveitem, "ลบรายการ")

        Call CleckPermission()
        Call ClearText()
    End Sub


    ''' <summary>
    ''' Form-level shortcuts, received because KeyPreview is on except while the grid has focus.
    ''' Enter and Down move to the next control and Up to the previous one. F2, F3, F4, F5, F6, F9
    ''' and F12 map to save, delete, clear, print, design, close and the Add/Edit toggle.
    ''' GridView_KeyDown repeats the function-key part for when the grid has focus.
    ''' </summary>
    Private Sub Frm_roomrepair_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            ' SwitchMode flips the mode marker in the title. Because SaveData decides between
            ' insert and update from the title, F12 changes what the next save does.
            Me.Text = myModule.SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_roomrepair_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has already turned it into a Tab, so the
        ' focused control doesn't also receive it.
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Reads this user's row in Permission, keyed by myUserCode and the form's Name, into the flags
    ''' and disables toolbar items for rights that are off. With no matching row HasRows is False,
    ''' so every flag stays True and every item stays enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim I As Integer
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCommand As New OleDb.OleDbCommand
        Dim mFormName As String = Me.Name
        Try
            With myConn
                ' Closing first lets this method reuse the shared connection whatever state an
                ' earlier call left it in. ADO.NET only accepts a new ConnectionString while the
                ' connection is closed, so the close must come first.
                If myConn.State = ConnectionState.Open Then myConn.Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                ' OleDb parameters are positional, so the user code must be added before the form
                ' name to match the two ? placeholders in order.
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", mFormName)
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            mReader.Read()
            If mReader.HasRows = True Then
                ' The columns are assigned straight into Boolean fields, so each must hold a value
                ' VB can convert to Boolean, or the Catch shows the message.
                mCanopen = mReader("Canopen")
                mCanadd = mReader("Canadd")
                mCanedit = mReader("Canedit")
                mCandelete = mReader("Candelete")
                mCanprint = mReader("Canprint")
                mCandesign = mReader("Candesign")
                'ปิด
                If mCanadd = False And mCanedit = False Then
                    Me.ToolStripSave.Enabled = False
                End If
                If mCanedit = False Then
                    Me.ToolStripDesign.Enabled = False
                End If
                If mCandelete = False Then
                    Me.ToolStripDel.Enabled = False
                End If
                If mCanprint = False Then
                    Me.ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    Me.ToolStripDesign.Enabled = False
                End If
                If mCanopen = False Then myConn.Close()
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
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to a new, empty document in Add mode: the header fields are cleared, time
    ''' and date are set to now, and SetTemp rebuilds the grid. mChkLoop is held False over the
    ''' whole reset so grid writes don't trigger room lookups. mChkrundoc goes back to "N", so a
    ''' later save uses the typed number unless BtnAutorun is pressed again.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = myModule.SetMode(mFormtext, "Add")
        mChkLoop = False
        Me.TxtDocno.Text = ""
        ' myModule.Timenow supplies the time text that is later stored in the Times column.
        Me.TxtTimes.Text = myModule.Timenow
        Me.TxtDays.DateTime = Date.Now
        Me.TxtPersoncode.Text = ""
        Me.TxtPersontitle.Text = ""
        Me.TxtPersonname.Text = ""
        Me.TxtUsercode.Text = ""
        Me.TxtUsername.Text = ""

        Call SetTemp()
        mChkrundoc = "N"
        Me.TxtDocno.Focus()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Rebinds the grid to a fresh DataTable with Roomrepairdetail's columns, then appends 18 blank
    ''' rows for input. The filter Docno='Blank' returns the column layout, plus only rows whose
    ''' number is literally that text. Each blank row gets empty type and repair text and
    ''' Repairstatus "N". Roomcode is left unset, so AddData and EditData skip these rows unless a
    ''' room is entered.
    ''' </summary>
    Private Sub SetTemp()
        Dim mRowvalue As Integer
        Dim mCmd As OleDb.OleDbDataAdapter
        Dim mSource As DataSet
        Dim mSql As String = "Select * From Roomrepairdetail Where Docno='Blank'"
        Try
            ' Replaces the shared myConn object with a new connection built from myStrConn. Every
            ' later method keeps using this object.
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            mCmd = New OleDb.OleDbDataAdapter(mSql, myConn)
            mSource = New DataSet
            mSource.Clear()
            mCmd.Fill(mSource, "Roomrepairdetail")
            ' Binding the new table drops any rows an earlier document loaded into the grid.
            Me.GridControl.DataSource = mSource.Tables("Roomrepairdetail")
            myConn.Close()
            ' AddNewRow focuses the row it creates, so each SetFocusedRowCellValue in this pass
            ' writes to the row just added.
            For mRowvalue = 1 To 18
                Me.GridView.AddNewRow()
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomtypecode"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomtypedes"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Repairpart"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Repairstatus"), "N")
            Next mRowvalue
            ' Returns focus to the first row so entry starts at the top.
            Me.GridView.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Turning KeyPreview off while the grid has focus keeps the form's Enter-to-Tab and arrow
    ''' handling from moving focus out of the grid during cell editing. LostFocus turns it back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Adds blank rows with default values. The loop runs twice, adding two rows, and the focused
    ''' one, which is the second, is then deleted. mChkLoop is held False so the default values
    ''' don't trigger room lookups.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        Dim mRowvalue As Integer
        mChkLoop = False
        For mRowvalue = 0 To 1
            Me.GridView.AddNewRow()
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomtypecode"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomtypedes"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Repairpart"), "")
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Repairstatus"), "N")
        Next mRowvalue
        Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Removes whichever grid row has focus. The database only changes on the next save, which
    ''' rewrites all detail rows.
    ''' </summary>
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Marks the document for automatic numbering and puts the form in Add mode. Rundoc only
    ''' previews the next number; the counter is advanced later inside AddData's transaction.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y" 'ระบบเปลี่ยนให้อัตโนมัติ
        Me.Text = myModule.SetMode(mFormtext, "Add")
        Call Rundoc()
    End Sub

    ''' <summary>
    ''' Shows the next automatic document number without reserving it. The Docno table's first row
    ''' supplies the prefix Repairdocref and the last used counter Repairdocrun; with prefix P and
    ''' counter 41, TxtDocno becomes P followed by RunDigit(42). Nothing is written here, so two
    ''' forms can preview the same number; AddData recomputes it under its transaction. Returns at
    ''' once when myRunDoc is "N".
    ''' </summary>
    Private Sub Rundoc() 'เปลี่ยนเอง
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCommand As New OleDb.OleDbCommand
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Docno"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            mReader.Read()
            If mReader.HasRows Then
                Me.TxtDocno.Text = mReader("Repairdocref") & RunDigit(mReader("Repairdocrun") + 1)
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the number box with text in it tries to load that document. An unknown number leaves
    ''' the form's fields, grid and mode unchanged.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If Me.TxtDocno.Text.Length > 0 Then
            Call ShowRepair(Me.TxtDocno.Text)
        End If

    End Sub


    ''' <summary>
    ''' Opens the repair-document search dialog modally at a fixed screen point, then loads the code
    ''' found in myFormParameterStrA. An empty value makes ShowRepair return without a query.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim mForm As New Frm_seekroomrepair
        mForm.Location = New System.Drawing.Point(159, 101)
        mForm.ShowDialog(Me)
        Call ShowRepair(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Loads one document by number. The header row fills the text boxes and switches the title to
    ''' Edit mode; the detail rows are then fetched into a new DataSet and bound to the grid in
    ''' place of its current rows. When no header matches, neither the fields nor the grid change.
    ''' The header reader is closed before the adapter runs, because ADO.NET does not let a
    ''' connection serve a second command while a reader is still open on it.
    ''' </summary>
    Private Sub ShowRepair(ByVal SeekCode As String)
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCommand As New OleDb.OleDbCommand
        Dim mCmd As OleDb.OleDbDataAdapter
        Dim mSource As DataSet
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Headfile
            mSql = "Select * From Roomrepairhead Where Docno=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            mReader.Read()
            If mReader.HasRows Then
                ' Edit mode makes the next SaveData call EditData instead of AddData.
                Me.Text = myModule.SetMode(mFormtext, "Edit")
                Me.TxtDocno.Text = mReader("Docno")
                Me.TxtTimes.Text = mReader("Times")
                ' Days must hold a date value, since it is assigned straight to the date editor.
                Me.TxtDays.DateTime = mReader("Days")
                Me.TxtPersoncode.Text = mReader("Personcode")
                Me.TxtPersontitle.Text = mReader("Persontitle")
                Me.TxtPersonname.Text = mReader("Personname")
                Me.TxtUsercode.Text = mReader("Usercode")
                Me.TxtUsername.Text = mReader("Username")
                mReader.Close()
                'Detail file
                mSql = "Select * From Roomrepairdetail Where Docno=? "
                mCmd = New OleDb.OleDbDataAdapter(mSql, myConn)
                mCmd.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                mSource = New DataSet
                mCmd.Fill(mSource, "Roomrepairdetail")
                Me.GridControl.DataSource = mSource.Tables("Roomrepairdetail")
            End If
            mReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reacts only while mChkLoop is True, and only to the column whose Name is "Roomcode". The
    ''' typed room code is looked up, and the room type cells of the focused row are filled in.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        Dim mValue As String
        If mChkLoop = True Then
            If e.Column.Name = "Roomcode" Then
                mValue = e.Value.ToString
                Call ShowRoomcode(mValue)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Room-code button inside a grid cell. It runs the room search dialog, fills the type cells
    ''' from the chosen code, and then writes the code into the Roomcode cell. Writing that cell
    ''' raises CellValueChanged, which, with mChkLoop True, runs the same lookup again on the same
    ''' row.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim mForm As New Frm_seekroomcode
        mForm.Location = New System.Drawing.Point(159, 101)
        mForm.ShowDialog(Me)
        Call ShowRoomcode(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then
            Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomcode"), myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Looks up a room in the Roomcode table and copies its type code and description into the
    ''' focused grid row, resetting the repair text to empty and the status to "N". An empty code or
    ''' an unknown room leaves the row as it is.
    ''' </summary>
    Private Sub ShowRoomcode(ByVal SeekCode As String)
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCommand As New OleDb.OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Roomcode  Where Roomcode=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            mReader.Read()
            If mReader.HasRows Then
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomtypecode"), mReader("Roomtypecode"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Roomtypedes"), mReader("Roomtypedes"))
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Repairpart"), "")
                Me.GridView.SetFocusedRowCellValue(Me.GridView.Columns("Repairstatus"), "N")
            End If
            mReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Chooses the person who records the document. It uses the same person search dialog as
    ''' Btnperson, but ShowPersoncode2 sends the result to the user fields.
    ''' </summary>
    Private Sub Btnopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnopen.Click
        Dim mForm As New Frm_seekpersoncode
        mForm.Location = New System.Drawing.Point(159, 101)
        mForm.ShowDialog(Me)
        Call ShowPersoncode2(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Same Personcode lookup as ShowPersoncode, but it fills TxtUsercode and TxtUsername, which
    ''' are saved as Usercode and Username, and it takes no title.
    ''' </summary>
    Private Sub ShowPersoncode2(ByVal SeekCode As String)

        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCommand As New OleDb.OleDbCommand

        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            mReader.Read()
            If mReader.HasRows Then
                Me.TxtUsercode.Text = mReader("Personcode")
                Me.TxtUsername.Text = mReader("Personname")
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' A typed person code is looked up when focus leaves the box. An unknown code keeps the typed
    ''' text and leaves the title and name as they were.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        If Me.TxtPersoncode.Text.Length > 0 Then
            Call ShowPersoncode(Me.TxtPersoncode.Text)
        End If
    End Sub


    Private Sub Btnperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnperson.Click
        Dim mForm As New Frm_seekpersoncode
        mForm.Location = New System.Drawing.Point(159, 101)
        mForm.ShowDialog(Me)
        Call ShowPersoncode(myFormParameterStrA)

    End Sub

    ''' <summary>
    ''' Fills the repair person's code, title and name from the Personcode table. On save these
    ''' become Personcode, Persontitle and Personname in the header.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCommand As New OleDb.OleDbCommand
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                mReader = .ExecuteReader
            End With
            mReader.Read()
            If mReader.HasRows Then
                Me.TxtPersoncode.Text = mReader("Personcode")
                Me.TxtPersontitle.Text = mReader("Persontitle")
                Me.TxtPersonname.Text = mReader("Personname")
            End If
            mReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' Single entry point for F2 and the Save button. ChkMode reads the mode marker in the title:
    ''' "A" inserts a new document, and any other value updates an existing one. ClearText,
    ''' BtnAutorun and the end of EditData set the title to Add; a successful ShowRepair sets it to
    ''' Edit; F12 toggles it.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If

    End Sub

    ''' <summary>
    ''' Inserts a new document in one transaction: optional number reservation, a duplicate check on
    ''' Docno, the header insert, then one detail insert per grid row that has a room code. Nothing
    ''' is committed until every row is written, so a failure on any row rolls back the header and
    ''' the counter update as well.
    ''' </summary>
    Private Sub AddData()
        Dim Loop1, Mrunno As Integer
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim myTransaction As OleDb.OleDbTransaction

        Dim mCmd As New OleDb.OleDbCommand

        If mCanadd = False Then Exit Sub
        With mCmd
            ' A number is required even when automatic numbering will replace it, because this
            ' check runs before the number is reserved.
            If Me.TxtDocno.Text.Length = 0 Then
                MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Try
                Cursor.Current = Cursors.WaitCursor
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                ' ReadCommitted transaction covering every read and write below. Each command is
                ' given it because OleDb rejects a command on a connection with a pending
                ' transaction unless the command carries that transaction.
                myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                ' Automatic numbering reads and bumps the counter inside the transaction, so the
                ' number Rundoc showed is replaced by the one actually reserved. With Repairdocrun
                ' at 41, the document gets RunDigit(42) after the prefix, and 42 is written back.
                If myRunDoc = "Y" Then 'ระบบเปลี่ยนให้อัตโนมัติ
                    If mChkrundoc = "Y" Then
                        mSql = "Select * From Docno"
                        With mCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTransaction
                            mReader = .ExecuteReader
                        End With
                        mReader.Read()
                        If mReader.HasRows Then
                            Me.TxtDocno.Text = mReader("Repairdocref") & RunDigit(mReader("Repairdocrun") + 1)
                            Mrunno = mReader("Repairdocrun")
                            Mrunno = Mrunno + 1
                            mReader.Close()
                            ' The counter is an Integer taken from the database, so it is
                            ' concatenated into the SQL rather than passed as a parameter. The
                            ' Update has no Where, so it sets the column on every row of Docno.
                            mSql = "Update Docno Set Repairdocrun=" & Mrunno & ""
                            With mCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = myTransaction
                                .ExecuteNonQuery()
                            End With
                        End If
                        mReader.Close()
                    End If
                End If


                ' Parameters.Clear is needed because mCmd is reused for every statement and would
                ' otherwise carry earlier parameters into this one.
                mSql = "Select * From Roomrepairhead Where Docno=?"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                    .Connection = myConn
                    .Transaction = myTransaction
                    mReader = .ExecuteReader
                End With
                mReader.Read()
                ' An existing header with this number stops the insert. Exit Sub still runs
                ' Finally, which closes the connection without a commit.
                If mReader.HasRows Then
                    MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    mReader.Close()
                    ' Days is written as a literal from myModule.CheckDate, not as a parameter.
                    ' The seven ? placeholders therefore map in order to Docno, Times, Personcode,
                    ' Persontitle, Personname, Usercode and Username, and the AddWithValue calls
                    ' below must stay in that order.
                    mSql = "Insert Into Roomrepairhead(Docno,Days,Times,Personcode,Persontitle,Personname,"
                    mSql = mSql & "Usercode,Username)"
                    mSql = mSql & " Values (?,"
                    mSql = mSql & "'" & myModule.CheckDate(Me.TxtDays.DateTime) & "',"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?)"

                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Parameters.AddWithValue("?", Me.TxtTimes.Text)
                        .Parameters.AddWithValue("?", Me.TxtPersoncode.Text)
                        .Parameters.AddWithValue("?", Me.TxtPersontitle.Text)
                        .Parameters.AddWithValue("?", Me.TxtPersonname.Text)
                        .Parameters.AddWithValue("?", Me.TxtUsercode.Text)
                        .Parameters.AddWithValue("?", Me.TxtUsername.Text)
                        .Connection = myConn
                        .Transaction = myTransaction
                        .ExecuteNonQuery()
                    End With

                    'SaveRoomrepairdetail
                    Me.GridView.MoveFirst()
                    ' Walks the grid by moving focus, because the cell reads use the focused row:
                    ' MoveFirst, then RowCount passes with MoveNext. Rows whose Roomcode is empty
                    ' are skipped, including the untouched blank rows from SetTemp; DBNull cells
                    ' read as empty text through ToString.
                    For Loop1 = 0 To Me.GridView.RowCount - 1
                        If Me.GridView.GetFocusedRowCellValue("Roomcode").ToString.Length > 0 Then
                            'Item File
                            mSql = "Insert Into Roomrepairdetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Repairpart,Repairstatus)"
                            mSql = mSql & " Values (?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?)"

                            With mCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomcode").ToString)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypecode").ToString)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypedes").ToString)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Repairpart").ToString)
                                ' Only the first character of Repairstatus is stored. "N" stays
                                ' "N", and an empty value gives an empty string.
                                .Parameters.AddWithValue("?", Mid(Me.GridView.GetFocusedRowCellValue("Repairstatus").ToString, 1, 1))
                                .Connection = myConn
                                .Transaction = myTransaction
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' MoveNext runs for skipped rows too; otherwise the next pass would read
                        ' the same row again.
                        Me.GridView.MoveNext()
                    Next Loop1

                    'เสร็จแล้ว ให้ใช้คำสั่ง commit  
                    myTransaction.Commit()
                    ' Focus returns to the first row after the commit. When the global myClearText
                    ' is "Y", the form is then reset for the next document.
                    Me.GridView.MoveFirst()

                    If myClearText = "Y" Then Call ClearText()
                End If
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' The rollback has its own empty Try, so a rollback that fails does not raise a
                ' second error after the message.
                Try
                    myTransaction.Rollback()
                Catch
                End Try
            Finally
                Cursor.Current = Cursors.Default
                myConn.Close()
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Updates an existing document by rewriting it, all in one transaction. The header row is
    ''' updated in place, every detail row for the number is deleted, and the grid rows that have a
    ''' room code are inserted again. Removing a row in the grid therefore removes it from the
    ''' database on save, and a failure anywhere restores the previous rows.
    ''' </summary>
    Private Sub EditData()
        Dim Loop1 As Integer
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim myTransaction As OleDb.OleDbTransaction
        Dim mCmd As New OleDb.OleDbCommand
        Dim mCmd2 As New OleDb.OleDbCommand

        If mCanedit = False Then Exit Sub
        Loop1 = 0
        With mCmd
            If Me.TxtDocno.Text.Length = 0 Then
                MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            Try
                Cursor.Current = Cursors.WaitCursor
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                'UpdateData
                mSql = "Select * From Roomrepairhead Where Docno=?"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                    .Connection = myConn
                    .Transaction = myTransaction
                    mReader = .ExecuteReader
                End With
                mReader.Read()
                If Not mReader.HasRows Then
                    MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    mReader.Close()
                    ' Days is again inlined from CheckDate. The six set-value parameters come
                    ' first and Docno comes last, matching the Where placeholder.
                    mSql = "Update  Roomrepairhead Set "
                    mSql = mSql & "Days='" & myModule.CheckDate(Me.TxtDays.DateTime) & "',"
                    mSql = mSql & "Times=?,"
                    mSql = mSql & "Personcode=?,"
                    mSql = mSql & "Persontitle=?,"
                    mSql = mSql & "Personname=?,"
                    mSql = mSql & "Usercode=?, "
                    mSql = mSql & "Username=? "
                    mSql = mSql & " Where Docno=?"
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.TxtTimes.Text)
                        .Parameters.AddWithValue("?", Me.TxtPersoncode.Text)
                        .Parameters.AddWithValue("?", Me.TxtPersontitle.Text)
                        .Parameters.AddWithValue("?", Me.TxtPersonname.Text)
                        .Parameters.AddWithValue("?", Me.TxtUsercode.Text)
                        .Parameters.AddWithValue("?", Me.TxtUsername.Text)
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Connection = myConn
                        .Transaction = myTransaction
                        .ExecuteNonQuery()
                    End With
                    ' Deleting every detail row before re-inserting means the grid's contents
                    ' fully replace what was stored.
                    mSql = "Delete From Roomrepairdetail Where Docno=?"
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Connection = myConn
                        .Transaction = myTransaction
                        .ExecuteNonQuery()
                    End With

                    'SaveRoomrepairdetail
                    Me.GridView.MoveFirst()
                    ' Same focus-driven walk as in AddData, with the same rule that rows without a
                    ' room code are skipped.
                    For Loop1 = 0 To Me.GridView.RowCount - 1
                        If Me.GridView.GetFocusedRowCellValue("Roomcode").ToString.Length > 0 Then
                            'Item File
                            mSql = "Insert Into Roomrepairdetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Repairpart,Repairstatus)"
                            mSql = mSql & " Values (?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?,"
                            mSql = mSql & "?)"
                            With mCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomcode").ToString)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypecode").ToString)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypedes").ToString)
                                .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Repairpart").ToString)
                                .Parameters.AddWithValue("?", Mid(Me.GridView.GetFocusedRowCellValue("Repairstatus").ToString, 1, 1))
                                .Connection = myConn
                                .Transaction = myTransaction
                                .ExecuteNonQuery()
                            End With
                        End If
                        Me.GridView.MoveNext()
                    Next Loop1

                    'เสร็จแล้ว ให้ใช้คำสั่ง commit  
                    myTransaction.Commit()

                    'นำข้อความขึ้นก่อน
                    Me.GridView.MoveFirst()
                    If myClearText = "Y" Then Call ClearText()
                End If
            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Try
                    myTransaction.Rollback()
                Catch
                End Try
            Finally
                Cursor.Current = Cursors.Default
                ' Runs on every path once the confirmation is accepted. After a save, a missing
                ' document or an error, the title is back in Add mode, so the next F2 would
                ' insert.
                Me.Text = myModule.SetMode(mFormtext, "Add")
                myConn.Close()
            End Try
        End With
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()

    End Sub

    ''' <summary>
    ''' Confirms that the header exists, then deletes the current document's header and all its
    ''' detail rows in one transaction and resets the form. Unlike after a save, this reset does not
    ''' depend on myClearText.
    ''' </summary>
    Private Sub DeleteData()
        Dim mSql As String
        Dim mReader As OleDb.OleDbDataReader
        Dim myTransaction As OleDb.OleDbTransaction

        Dim mCmd As New OleDb.OleDbCommand
        Dim mCmd2 As New OleDb.OleDbCommand
        If mCandelete = False Then Exit Sub
        With mCmd
            If Me.TxtDocno.Text.Length = 0 Then
                MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            Try
                Cursor.Current = Cursors.WaitCursor
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
                ' DeleteRoomrepairhead
                mSql = "Select * From Roomrepairhead Where Docno=?"
                With mCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                    .Connection = myConn
                    .Transaction = myTransaction
                    mReader = .ExecuteReader
                End With
                mReader.Read()
                ' A missing header stops the delete before anything is written. Detail rows stored
                ' under a number with no header are not reached through this path.
                If Not mReader.HasRows Then
                    MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    mReader.Close()
                    mSql = "Delete From  Roomrepairhead "
                    mSql = mSql & "Where Docno=?"
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Connection = myConn
                        .Transaction = myTransaction
                        .ExecuteNonQuery()
                    End With

                    ' DeleteRoomrepairdetail
                    mSql = "Delete From Roomrepairdetail "
                    mSql = mSql & "Where Docno=?"
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Connection = myConn
                        .Transaction = myTransaction
                        .ExecuteNonQuery()
                    End With


                    'เสร็จแล้ว ให้ใช้คำสั่ง commit  
                    myTransaction.Commit()
                    Call ClearText()
                End If

            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Try
                    myTransaction.Rollback()
                Catch
                End Try
            Finally
                Cursor.Current = Cursors.Default
                myConn.Close()
            End Try
        End With
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Prints the current document. Rows of View_roomrepair for the number in TxtDocno are loaded
    ''' into a DataSet, and Rep_roomrepair.mrt under myReportPath is loaded and compiled with VB as
    ''' its script language. Company and printer names are passed as report variables, and the data
    ''' is registered before the preview opens. An empty result shows a message and stops before the
    ''' template is loaded.
    ''' </summary>
    Private Sub PrintData()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mCmd2 As OleDb.OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mPath As String
        Dim mReport As New StiReport
        Dim mSql As String

        If mCanprint = False Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From View_roomrepair Where Docno=?"
            mCmd2 = New OleDb.OleDbDataAdapter(mSql, myConn)
            mCmd2.SelectCommand.Parameters.AddWithValue("?", Me.TxtDocno.Text)
            myDataSet = New DataSet
            mCmd2.Fill(myDataSet, "View_roomrepair")
            If myDataSet.Tables("View_roomrepair").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            mPath = myReportPath & "\Rep_roomrepair.mrt"
            ' ScriptLanguage is set before Load and Compile, so the template's script is compiled
            ' as VB.
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(mPath)
            mReport.Compile()

            ' Report variables read by the template. The two address parts are joined with a
            ' single space.
            mReport("Companyname") = myCompanyName
            mReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            mReport("CompanyTel") = myCompanyTel
            mReport("CompanyFax") = myCompanyFax
            mReport("CompanyMail") = myCompanyEmail
            mReport("CompanyWeb") = myCompanyWeb
            mReport("Printname") = myUserName

            mReport.RegData(myDataSet)
            mReport.Show()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the same template in the Stimulsoft designer with the current document's data
    ''' registered, so fields can be laid out against real rows. No empty-data check is made, so the
    ''' designer also opens when the number matches nothing.
    ''' </summary>
    Private Sub DesignReport()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mCmd2 As OleDb.OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mPath As String
        Dim mReport As New StiReport
        Dim mSql As String

        If mCandesign = False Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From View_roomrepair Where Docno=?"
            mCmd2 = New OleDb.OleDbDataAdapter(mSql, myConn)
            mCmd2.SelectCommand.Parameters.AddWithValue("?", Me.TxtDocno.Text)
            myDataSet = New DataSet
            mCmd2.Fill(myDataSet, "View_roomrepair")

            mPath = myReportPath & "\Rep_roomrepair.mrt"
            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(mPath)
            mReport.Compile()

            mReport("Companyname") = myCompanyName
            mReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            mReport("CompanyTel") = myCompanyTel
            mReport("CompanyFax") = myCompanyFax
            mReport("CompanyMail") = myCompanyEmail
            mReport("CompanyWeb") = myCompanyWeb
            mReport("Printname") = myUserName

            mReport.RegData(myDataSet)
            mReport.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Function keys while the grid has focus, when KeyPreview is off and the form's KeyDown does
    ''' not run. Enter and the arrow keys are left to the grid.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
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
            Me.Text = myModule.SwitchMode(Me.Text)
        End If
    End Sub
End Class
