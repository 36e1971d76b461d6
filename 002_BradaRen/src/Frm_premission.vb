Imports System.Data.OleDb
''' <summary>
''' Edits one user's rights. The grid holds Permission rows, each a Formname with six Boolean flags,
''' for the code in TxtPersoncode. The form title carries the Add or Edit mode, and SaveData reads
''' that mode back through ChkMode to choose between AddData and EditData.
''' </summary>
Public Class Frm_premission

    ''' <summary>
    ''' These flags start True. CleckPermission overwrites them only when the current user has a
    ''' Permission row for this form, so a user with no row keeps every right here.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the bare title captured at load. SetMode builds each Add or Edit title from it, not
    ''' from a title that already carries a mode.
    ''' </summary>
    Dim mFormtext As String = ""
    ' ชื่อหน้าจอที่โปรแกรมตรวจสอบสิทธิ์ (OpenPermission และ CleckPermission ของแต่ละหน้าจอ)
    Dim mFormlist() As String = {"Frm_adjsale", "Frm_apcode", "Frm_apgroupcode", "Frm_arcode", "Frm_argroupcode", _
        "Frm_buildcode", "Frm_cancelsale", "Frm_checkin", "Frm_checkout", "Frm_company", "Frm_docno", "Frm_floorcode", _
        "Frm_guestmsg", "Frm_housekeeping", "Frm_incomecode", "Frm_logbook", "Frm_login", "Frm_nationcode", "Frm_occcode", _
        "Frm_open", "Frm_opencode", "Frm_openstroom", "Frm_personcode", "Frm_premission", "Frm_programlog", "Frm_recvst", _
        "Frm_repanalysis", "Frm_repapcode", "Frm_reparcode", "Frm_repguestinhouse", "Frm_repmsg", "Frm_repopenst", _
        "Frm_repopenstroom", "Frm_repreceive", "Frm_reprecvst", "Frm_reprepairhouse", "Frm_reproomstatus", "Frm_reprsv", _
        "Frm_repsale", "Frm_repstinfo", "Frm_roomcode", "Frm_roommove", "Frm_roomrepair", "Frm_roomstatus", "Frm_roomtrans", _
        "Frm_roomtypecode", "Frm_roundcode", "Frm_rsv", "Frm_sale", "Frm_simplan", "Frm_stcode", "Frm_stgroupcode"}

    ''' <summary>
    ''' mFormtext must be captured before ClearText runs, because ClearText builds the title from
    ''' it. ClearText then loads the default grid, so the screen opens in Add mode with every form
    ''' allowed.
    ''' </summary>
    Private Sub Frm_premission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekPerson, "ค้นหารหัสพนักงาน")
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()

    End Sub

    ''' <summary>
    ''' These keys reach the form only while KeyPreview is True. The GridView focus handlers turn it
    ''' off while the grid is being edited, and GridView_KeyDown covers the function keys then.
    ''' </summary>
    Private Sub Frm_premission_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' "+{Tab}" is Shift+Tab, so Up moves focus to the previous control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 lets the user flip the title between modes by hand. That changes whether the
            ' next F2 calls AddData or EditData.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_premission_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the character handled keeps the
        ' focused control from also processing it.
        If e.KeyChar = Chr(13) Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Loads the logged-in user's rights for this screen and disables the toolbar buttons those
    ''' rights forbid.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mComm As New OleDbCommand
        Dim mFormname, mSql As String
        Dim mDr As OleDbDataReader

        Try
            With myConn
                ' ConnectionString cannot be set on an open connection, so any open one is closed
                ' first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mFormname = Me.Name
            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"

            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' Appending "" turns a Nothing user code into an empty string before it is bound.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                ' Me.Name is matched against Formname, the same kind of name listed in mFormlist.
                .Parameters.AddWithValue("@Formname", mFormname)
                mDr = .ExecuteReader()
            End With

            ' Only the first matching row is read. HasRows tells whether the query returned
            ' anything at all.
            mDr.Read()
            If mDr.HasRows = True Then
                ' Each column is converted implicitly to Boolean. A DBNull value raises an
                ' exception, which the Catch below reports.
                mCanopen = mDr.Item("Canopen")
                mCanadd = mDr.Item("Canadd")
                mCanedit = mDr.Item("Canedit")
                mCandelete = mDr.Item("Candelete")
                mCanprint = mDr.Item("Canprint")
                mCandesign = mDr.Item("Candesign")

                ' Save is disabled only when both adding and editing are denied, the same
                ' condition that makes SaveData exit.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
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
    ''' Resets the screen to a blank user in Add mode with the default grid, ready for a new code.
    ''' </summary>
    Private Sub ClearText()
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        Me.Text = SetMode(mFormtext, "Add")
        Call SetTemp()
        TxtPersoncode.Focus()
    End Sub
    ''' <summary>
    ''' One row per form name, every right allowed (the same as having no Permission row).
    ''' </summary>
    Private Sub SetTemp()
        Dim mSql As String
        Dim mDataAdap As OleDbDataAdapter
        Dim mDataset As DataSet
        Dim I As Integer

        ' Selecting Personcode 'Blank' loads the Permission column layout into the grid. Any rows
        ' actually stored under that code would be loaded too, ahead of the defaults.
        mSql = "Select * From Permission Where Personcode='Blank'"
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mDataAdap = New OleDbDataAdapter(mSql, myConn)
            mDataset = New DataSet
            mDataAdap.Fill(mDataset, "Permission")
            ' The table is bound before rows are added, so the grid's Formname and flag columns
            ' exist for the loop below.
            GridControl.DataSource = mDataset.Tables("Permission")
            myConn.Close()

            For I = 0 To mFormlist.Length - 1
                ' SetFocusedRowCellValue writes to the focused row, and the loop relies on the row
                ' just added being the focused one.
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Formname"), mFormlist(I))
                GridView.SetFocusedRowCellValue(GridView.Columns("Canopen"), True)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canadd"), True)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canedit"), True)
                GridView.SetFocusedRowCellValue(GridView.Columns("Candelete"), True)
                GridView.SetFocusedRowCellValue(GridView.Columns("Canprint"), True)
                GridView.SetFocusedRowCellValue(GridView.Columns("Candesign"), True)
            Next
            GridView.MoveFirst()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' With KeyPreview off, Enter and the arrow keys stay inside the grid instead of being turned
    ''' into Tabs by the form's KeyDown.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False

    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Key handling returns to the form once the grid loses focus.
        KeyPreview = True

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()

    End Sub
    ''' <summary>
    ''' The mode comes from the title. "A" calls AddData and any other value calls EditData; for
    ''' example, after ShowPersoncode finds stored rows, the title is in Edit mode and F2 replaces
    ''' them.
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
    ''' Adds rights only for a code that has no Permission rows yet. It then writes every grid row
    ''' under that code inside one transaction.
    ''' </summary>
    Private Sub AddData()
        Dim mTran As OleDbTransaction
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mComm As New OleDbCommand

        If mCanadd = False Then Exit Sub

        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสพนักงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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

            ' The duplicate check and the inserts share this transaction, so the check and the
            ' writes see the same state.
            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Check Permission
            mSql = "Select * From Permission Where Personcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' An existing row for the code stops the add. The Finally block still resets the
            ' cursor and closes the connection.
            If mDr.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mDr.Close()

            ' This passes the same command and transaction, so the inserts commit or roll back
            ' together with this method.
            Call InsertPermission(mComm, mTran)

            mTran.Commit()
            GridView.MoveFirst()
            ' myClearText "Y" returns the screen to a blank Add state after a successful save.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' mTran is still Nothing if the connection failed to open. The inner Try absorbs
                ' that exception and any error raised by Rollback itself.
                mTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the user's rights: every Permission row of the code is deleted, then the grid is
    ''' inserted again, in one transaction.
    ''' </summary>
    Private Sub EditData()
        Dim mTran As OleDbTransaction
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mComm As New OleDbCommand

        If mCanedit = False Then Exit Sub

        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสพนักงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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

            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From Permission Where Personcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' No stored rows means there is nothing to edit. The title switches to Add so that the
            ' next save goes through AddData.
            If mDr.HasRows = False Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mDr.Close()

            ' All old rows for the code are removed before InsertPermission rewrites the grid.
            ' Without this, the rewrite would leave duplicate Formname rows for the user.
            mSql = "Delete From Permission Where Personcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
            End With

            Call InsertPermission(mComm, mTran)

            mTran.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes one Permission row per grid row under TxtPersoncode, using the caller's command and
    ''' transaction; the caller commits. Rows are read through the focused row, not the loop index.
    ''' </summary>
    Private Sub InsertPermission(ByVal mComm As OleDbCommand, ByVal mTran As OleDbTransaction)
        Dim mSql As String
        Dim mLoop As Integer

        GridView.MoveFirst()
        For mLoop = 0 To GridView.RowCount - 1
            ' The SQL text is the same on every pass. Only the parameters change.
            mSql = "Insert Into Permission(Personcode,Formname,Canopen,Canadd,Canedit,Candelete,Canprint,Candesign)"
            mSql = mSql & " Values (?,?,?,?,?,?,?,?)"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Formname", GridView.GetFocusedRowCellValue("Formname").ToString)
                ' CBool on a DBNull cell raises an exception, which makes the caller roll back the
                ' whole save.
                .Parameters.AddWithValue("@Canopen", CBool(GridView.GetFocusedRowCellValue("Canopen")))
                .Parameters.AddWithValue("@Canadd", CBool(GridView.GetFocusedRowCellValue("Canadd")))
                .Parameters.AddWithValue("@Canedit", CBool(GridView.GetFocusedRowCellValue("Canedit")))
                .Parameters.AddWithValue("@Candelete", CBool(GridView.GetFocusedRowCellValue("Candelete")))
                .Parameters.AddWithValue("@Canprint", CBool(GridView.GetFocusedRowCellValue("Canprint")))
                .Parameters.AddWithValue("@Candesign", CBool(GridView.GetFocusedRowCellValue("Candesign")))
                .ExecuteNonQuery()
            End With
            ' MoveNext must run on every pass, because the next iteration reads whichever row is
            ' focused.
            GridView.MoveNext()
        Next
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()

    End Sub
    ''' <summary>
    ''' Deletes every Permission row for the code. A code with no rows still commits, deleting
    ''' nothing, and the screen is cleared.
    ''' </summary>
    Private Sub DeleteData()
        Dim mTran As OleDbTransaction
        Dim mSql As String
        Dim mComm As New OleDbCommand

        If mCandelete = False Then Exit Sub

        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสพนักงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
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

            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Delete From Permission Where Personcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .ExecuteNonQuery()
            End With

            mTran.Commit()
            ' After the delete, the screen returns to Add mode with the default grid.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Handles the function keys while the grid has focus and KeyPreview is off. Escape sends focus
    ''' back to the code box; there is no F12 here.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Escape Then
            TxtPersoncode.Focus()
        End If
    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' Leaving the code box loads that user's name and rights. An empty code does nothing.
        Call ShowPersoncode(TxtPersoncode.Text)

    End Sub

    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim mDialog As New Frm_seekpersoncode
        ' The dialog returns its choice in myFormParameterStrA, which is read only after
        ' ShowDialog returns.
        mDialog.Location = New Point(159, 101)
        mDialog.ShowDialog(Me)
        Call ShowPersoncode(myFormParameterStrA)
        TxtPersoncode.Focus()

    End Sub
    ''' <summary>
    ''' Shows the user and the rights stored for him. A user with no Permission rows gets the full
    ''' list in Add mode.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mComm As New OleDbCommand
        Dim mDataAdap As OleDbDataAdapter
        Dim mDataset As DataSet
        Dim mSql As String
        Dim mDr As OleDbDataReader

        Try
            ' An empty code exits here, before the connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Personcode Where Personcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", SeekCode)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' For an unknown code, the typed text, the title and the grid are all left as they
            ' are.
            If mDr.HasRows = False Then
                mDr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The code box is rewritten with the stored value, and the name comes from the
            ' Personcode table.
            TxtPersoncode.Text = mDr("Personcode")
            TxtPersonname.Text = mDr("Personname")
            mDr.Close()

            ' Only stored rows are shown. A form in mFormlist with no row for this user doesn't
            ' appear in Edit mode.
            mSql = "Select * From Permission Where Personcode=? Order By Formname"
            mDataAdap = New OleDbDataAdapter(mSql, myConn)
            mDataAdap.SelectCommand.Parameters.AddWithValue("@Personcode", SeekCode)
            mDataset = New DataSet
            mDataAdap.Fill(mDataset, "Permission")
            myConn.Close()

            ' Stored rows put the screen in Edit mode. Without them the user gets the full default
            ' list in Add mode, and saving inserts it.
            If mDataset.Tables("Permission").Rows.Count > 0 Then
                Me.Text = SetMode(mFormtext, "Edit")
                GridControl.DataSource = mDataset.Tables("Permission")
            Else
                Me.Text = SetMode(mFormtext, "Add")
                Call SetTemp()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
