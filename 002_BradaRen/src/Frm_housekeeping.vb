' Records housekeeping documents: each document is one Housekeepinghead row plus one
' Housekeepingdetail row per room, and saving also sets each listed room's Roomstatus in the
' Roomcode table. On load the form reads the user's Permission row, then ClearText resets it to
' Add mode with a padded blank grid. Lookups fill the header and grid fields. SaveData picks
' AddData or EditData from the mode stored in the form title, and each write runs in one
' transaction. Every database method reuses the shared myConn: it closes the connection if it is
' open, resets the connection string, reopens it and closes it again when done.
Imports System.Data.OleDb
Public Class Frm_housekeeping
    ''' <summary>
    ''' The permission flags start True, so if CleckPermission finds no Permission row for this user
    ''' and form, every action stays allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    ''' <summary>
    ''' Set to "Y" only by BtnAutorun. AddData then takes and increments the document counter.
    ''' ClearText puts it back to "N", so a typed document number is kept as typed.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' Guards GridView_CellValueChanged. It is False while code fills grid cells, so those writes
    ''' do not start room lookups.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' The form's base title, captured at load. SetMode adds the mode to this text, and ChkMode
    ''' later reads the mode back from Me.Text.
    ''' </summary>
    Dim mFormtext As String = ""
    Private Sub Frm_housekeeping_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The base title must be captured before ClearText changes Me.Text through SetMode.
        mFormtext = Me.Text
        Me.ToolTip.SetToolTip(Me.BtnSeekcode, "ค้นหาข้อมูลใบรับสินค้า")
        Me.ToolTip.SetToolTip(Me.Btnperson, "ค้นหารหัสพนักงาน")
        Me.ToolTip.SetToolTip(Me.Btnopen, "ค้นหารหัสผู้บันทึก")
        Me.ToolTip.SetToolTip(Me.BtnAutorun, "Running")
        Me.ToolTip.SetToolTip(Me.BtnAdditem, "เพิ่มรายการ")
        Me.ToolTip.SetToolTip(Me.BtnRemoveitem, "ลบรายการ")
        ' Permissions are read before ClearText, so the toolbar is already limited when the blank
        ' form appears.
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Form-level keys only arrive while KeyPreview is True, and the grid turns that off while it
    ''' has focus. Enter and Down send Tab, Up sends Shift+Tab, and the function keys match the
    ''' toolbar: F2 save, F3 delete, F4 clear, F5 print, F6 design, F9 close, F12 switch mode.
    ''' </summary>
    Private Sub Frm_housekeeping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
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
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
    Private Sub Frm_housekeeping_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the Return character handled keeps
        ' it from being processed further by the focused control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Looks up the Permission row for the logged-in user code and this form's Name, then copies
    ''' its six flags into the form fields and disables the matching toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mSql As String
        Dim mFormName As String = Me.Name
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The two ? placeholders are positional in OleDb, so the user code must be added
            ' before the form name.
            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", mFormName)
                myDa = .ExecuteReader()
            End With
            ' Read moves to the first matching row. HasRows then tells whether any row matched;
            ' with no row the defaults stay True.
            myDa.Read()
            If myDa.HasRows Then
                mCanopen = myDa!Canopen
                mCanadd = myDa!Canadd
                mCanedit = myDa!Canedit
                mCandelete = myDa!Candelete
                mCanprint = myDa!Canprint
                mCandesign = myDa!Candesign

                ' Save stays enabled if either add or edit is allowed, because SaveData routes to
                ' whichever one the current mode needs.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                ' When opening is not allowed, this only closes the connection; the form and its
                ' controls are left as they are.
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripClear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to a new, empty document in Add mode. mChkLoop is off during the reset so
    ''' grid changes made by SetTemp do not start room lookups.
    ''' </summary>
    Private Sub ClearText()
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        ' The time comes from myModule.Timenow as text, and the date picker gets the current date,
        ' so a new document defaults to now.
        TxtTimes.Text = myModule.Timenow
        TxtDays.DateTime = Date.Now
        TxtPersoncode.Text = ""
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        TxtUsercode.Text = ""
        TxtUsername.Text = ""
        ' Index 0 is the default status for a new document; its first character is what gets
        ' saved.
        ComboStatus.SelectedIndex = 0
        Call SetTemp()
        ' Resetting this after SetTemp means a later save uses the typed document number unless
        ' BtnAutorun is pressed again.
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Rebinds the grid to a Housekeepingdetail table filled by a query on Docno 'Blank', which
    ''' gives the grid the detail table's columns. It then appends 17 empty rows for entry.
    ''' </summary>
    Private Sub SetTemp()
        Dim mSql As String
        mSql = "Select * From Housekeepingdetail Where Docno='Blank'"
        Try
            ' Replaces the shared myConn with a new connection object. The other methods pick this
            ' one up because they all use the same myConn.
            If myConn IsNot Nothing Then myConn.Close()
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            Dim da As New OleDbDataAdapter(mSql, myConn)
            Dim ds As New DataSet()
            ds.Clear()
            da.Fill(ds, "Housekeepingdetail")
            Me.GridControl.DataSource = ds.Tables("Housekeepingdetail")
            myConn.Close()
            ' Each new row gets empty strings in its type, part and comment cells. Roomcode is not
            ' set here, so AddData and EditData skip these rows unless a room is entered.
            For lp As Integer = 1 To 17
                With Me.GridView
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Roomtypecode"), "")
                    .SetFocusedRowCellValue(.Columns("Roomtypedes"), "")
                    .SetFocusedRowCellValue(.Columns("Repairpart"), "")
                    .SetFocusedRowCellValue(.Columns("Comments"), "")
                End With
            Next
            ' Focus goes back to the first row so entry starts at the top of the padded list.
            Me.GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' While the grid has focus, keys go to GridView_KeyDown instead of the form handler. This
    ''' keeps Enter and the arrow keys working inside the grid.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub
    ''' <summary>
    ''' Calls AddNewRow twice with empty cells, then deletes the focused row, so the click adds one
    ''' row. mChkLoop is off so these cell writes do not start lookups.
    ''' </summary>
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        mChkLoop = False
        For lp As Integer = 0 To 1
            With Me.GridView
                .AddNewRow()
                .SetFocusedRowCellValue(.Columns("Roomtypecode"), "")
                .SetFocusedRowCellValue(.Columns("Roomtypedes"), "")
                .SetFocusedRowCellValue(.Columns("Repairpart"), "")
                .SetFocusedRowCellValue(.Columns("Comments"), "")
            End With
        Next
        Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        ' Removes only the focused row. The database is unchanged until the document is saved.
        Me.GridView.DeleteRow(Me.GridView.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Puts the form in Add mode and flags auto-numbering, then Rundoc shows a preview of the next
    ''' number.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Me.Text = SetMode(mFormtext, "Add")
        Call Rundoc()
    End Sub
    ''' <summary>
    ''' Previews the next document number without reserving it: the Housekeepingdocref prefix plus
    ''' RunDigit of Housekeepingdocrun + 1. For example, a stored run of 41 previews prefix &amp;
    ''' RunDigit(42). The counter is only incremented when AddData saves.
    ''' </summary>
    Private Sub Rundoc()
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader
        ' When auto-numbering is turned off (myRunDoc "N"), the document number box is left as
        ' typed.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            If myDa.HasRows Then
                TxtDocno.Text = myDa!Housekeepingdocref & myModule.RunDigit(myDa!Housekeepingdocrun + 1)
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtDocno_Leave(sender As Object, e As System.EventArgs) Handles TxtDocno.Leave
        ' Leaving the document number box loads that document if it exists. An empty box is
        ' skipped.
        If TxtDocno.Text.Length > 0 Then
            Call ShowHousekeeping(Me.TxtDocno.Text)
        End If
    End Sub
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        ' The search dialog hands its choice back through myFormParameterStrA. If nothing was
        ' chosen, ShowHousekeeping returns at once because the string is empty.
        Dim myFrm As New Frm_seekhousekeeping
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        Call ShowHousekeeping(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Loads a saved document. If the head row exists, the form switches to Edit mode, fills the
    ''' header and binds the grid to that document's detail rows. If no row matches, the fields and
    ''' mode stay as they were.
    ''' </summary>
    Private Sub ShowHousekeeping(ByVal SeekCode As String)
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Housekeepinghead Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            If myDa.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = myDa!Docno
                TxtTimes.Text = myDa!Times
                TxtDays.DateTime = myDa!Days
                TxtPersoncode.Text = myDa!Personcode
                TxtPersontitle.Text = myDa!Persontitle
                TxtPersonname.Text = myDa!Personname
                TxtUsercode.Text = myDa!Usercode
                ' The saved status (N or Y) selects the combo item that begins with it, which is
                ' what EditData saves again.
                ComboStatus.SelectedIndex = ComboStatus.FindString(myDa!Status)
                TxtUsername.Text = myDa!Username
                ' The reader must be closed before the adapter runs its own query on the same
                ' connection, since OleDb allows one open reader per connection.
                myDa.Close()

                mSql = "Select * From Housekeepingdetail Where Docno=? "
                Dim da As New OleDbDataAdapter(mSql, myConn)
                da.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                Dim ds As New DataSet()
                da.Fill(ds, "Housekeepingdetail")
                ' The grid now shows only the saved rows, with no blank padding. BtnAdditem adds
                ' rows for more rooms.
                Me.GridControl.DataSource = ds.Tables("Housekeepingdetail")
            End If
            myDa.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when mChkLoop is True and the changed column's Name is "Roomcode". The new room
    ''' code then fills the row's room type fields through ShowRoomcode.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If mChkLoop = False Then Exit Sub
        With e
            If .Column.Name = "Roomcode" Then
                Dim Vcode As String = .Value.ToString
                Call ShowRoomcode(Vcode)
            End If
        End With
    End Sub
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        ' After the room dialog, the type fields are filled first and then the Roomcode cell is
        ' set. Setting that cell raises CellValueChanged, which runs ShowRoomcode again with the
        ' same code.
        Dim myFrm As New Frm_seekroomcode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        Call ShowRoomcode(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then GridView.SetFocusedRowCellValue(GridView.Columns("Roomcode"), myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Copies Roomtypecode and Roomtypedes from the matching Roomcode row into the focused grid row
    ''' and clears its Comments. An unknown code leaves the row unchanged, and Repairpart is never
    ''' touched here.
    ''' </summary>
    Private Sub ShowRoomcode(ByVal SeekCode As String)
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Roomcode  Where Roomcode=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            If myDa.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), myDa!Roomtypecode)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), myDa!Roomtypedes)
                GridView.SetFocusedRowCellValue(GridView.Columns("Comments"), "")

            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Picks the recording user from the person list. The result fills the Usercode and Username
    ''' boxes through ShowPersoncode2.
    ''' </summary>
    Private Sub Btnopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnopen.Click
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        Call ShowPersoncode2(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Reads the same Personcode table as ShowPersoncode but writes to the user fields (Usercode,
    ''' Username) instead of the staff fields. The connection is closed here only when a row is
    ''' found; otherwise the next method's open step closes it.
    ''' </summary>
    Private Sub ShowPersoncode2(ByVal SeekCode As String)
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            If myDa.HasRows Then
                TxtUsercode.Text = myDa!Personcode
                TxtUsername.Text = myDa!Personname
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving a non-empty staff code box looks the code up and fills the title and name. An
    ''' unknown code leaves those boxes as they are.
    ''' </summary>
    Private Sub TxtPersoncode_Leave(sender As Object, e As System.EventArgs) Handles TxtPersoncode.Leave

        If TxtPersoncode.Text.Length > 0 Then
            Call ShowPersoncode(Me.TxtPersoncode.Text)
        End If
    End Sub
    Private Sub Btnperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnperson.Click
        Dim myFrm As New Frm_seekpersoncode
        myFrm.Location = New Point(159, 101)
        myFrm.ShowDialog(Me)
        Call ShowPersoncode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Fills the staff code, title and name from the Personcode row. The code box is rewritten with
    ''' the stored value, which can differ in case or spacing from what was typed.
    ''' </summary>
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Personcode Where Personcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            If myDa.HasRows Then
                TxtPersoncode.Text = myDa!Personcode
                TxtPersontitle.Text = myDa!Persontitle
                TxtPersonname.Text = myDa!Personname
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' The mode comes from the title text: ChkMode returning "A" means Add, and anything else is
    ''' treated as Edit. ClearText and BtnAutorun set Add, ShowHousekeeping sets Edit, and F12
    ''' toggles the mode through SwitchMode.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then Exit Sub
        If myModule.ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
    ''' <summary>
    ''' Inserts a new document in one transaction. It optionally reserves an auto number, refuses a
    ''' document number that already exists, writes the head row, then writes one detail row per
    ''' grid row that has a room code and sets that room's status.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then Exit Sub

        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader

        If mCanadd = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The number check and the confirmation happen before any connection or transaction is
        ' opened, so cancelling touches nothing.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim myTrans As OleDbTransaction
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Everything below runs on myTrans, so the counter update, head insert, detail inserts
            ' and room status updates are committed or rolled back together.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Auto-numbering needs both the global setting and the BtnAutorun flag. The number is
            ' read again inside the transaction, so it can differ from Rundoc's preview if another
            ' save has moved the counter since.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        myDa = .ExecuteReader()
                    End With
                    myDa.Read()
                    If myDa.HasRows Then
                        ' Example: with a stored run of 41, the document gets prefix &
                        ' RunDigit(42) and the counter is written back as 42. A rollback restores
                        ' 41.
                        TxtDocno.Text = myDa!Housekeepingdocref & myModule.RunDigit(myDa!Housekeepingdocrun + 1)
                        Dim myDocRun As Integer = myDa!Housekeepingdocrun
                        myDocRun = myDocRun + 1
                        myDa.Close()
                        ' The update has no Where clause, so it sets Housekeepingdocrun on all
                        ' rows of Docno.
                        mSql = "Update Docno Set Housekeepingdocrun=" & myDocRun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTrans
                            .ExecuteNonQuery()
                        End With
                    End If
                    myDa.Close()
                End If
            End If
            mSql = "Select * From Housekeepinghead Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            ' A document number that already exists stops the save after the message. The Finally
            ' block still restores the cursor and closes the connection.
            If myDa.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDa.Close()

            mSql = "Insert Into Housekeepinghead(Docno,Days,Times,Personcode,Persontitle,Personname,"
            mSql = mSql & "Usercode,Username,Status)"
            mSql = mSql & " Values (?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                ' OleDb binds ? placeholders by position, so these values must follow the column
                ' list order Docno, Days, Times, … Status.
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .Parameters.AddWithValue("?", CheckDate(TxtDays.DateTime))
                .Parameters.AddWithValue("?", TxtTimes.Text)
                .Parameters.AddWithValue("?", TxtPersoncode.Text)
                .Parameters.AddWithValue("?", TxtPersontitle.Text)
                .Parameters.AddWithValue("?", TxtPersonname.Text)
                .Parameters.AddWithValue("?", TxtUsercode.Text)
                .Parameters.AddWithValue("?", TxtUsername.Text)
                ' Only the first character of the combo text is stored as Status. ShowHousekeeping
                ' finds the combo item again with FindString on that character.
                .Parameters.AddWithValue("?", Mid(ComboStatus.Text, 1, 1))
                .ExecuteNonQuery()
            End With
            ' The loop walks the grid by moving focus from the first row and reading the focused
            ' row's cells, calling MoveNext once for each of RowCount rows.
            Me.GridView.MoveFirst()
            For lp As Integer = 0 To Me.GridView.RowCount - 1
                ' Blank padding rows have an empty or null Roomcode, which ToString turns into "",
                ' so they are skipped.
                If Me.GridView.GetFocusedRowCellValue("Roomcode").ToString.Length > 0 Then
                    mSql = "Insert Into Housekeepingdetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Comments)"
                    mSql = mSql & " Values (?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtDocno.Text)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomcode").ToString)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypecode").ToString)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypedes").ToString)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Comments").ToString)
                        .ExecuteNonQuery()
                    End With
                    Dim mvStatus As String
                    ' A status starting with "N" marks every listed room VAC; any other status
                    ' marks them OCC. The value is taken from the combo, not from user input.
                    If Mid(ComboStatus.Text, 1, 1) = "N" Then mvStatus = "VAC" Else mvStatus = "OCC"
                    mSql = "Update Roomcode Set Roomstatus='" & mvStatus & "' "
                    mSql = mSql & "Where Roomcode=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomcode").ToString)
                        .ExecuteNonQuery()
                    End With
                End If
                Me.GridView.MoveNext()
            Next
            myTrans.Commit()
            Me.GridView.MoveFirst()
            ' After commit the form is reset only when the shared myClearText setting is "Y";
            ' otherwise the saved document stays on screen in its current mode.
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback is in its own Try because myTrans is Nothing if the failure happened
            ' before BeginTransaction. That error is ignored so the first message stands.
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates an existing document in one transaction: it checks that the head row exists,
    ''' rewrites the head, deletes all of the document's detail rows and inserts the current
    ''' non-blank grid rows again.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myCmd2 As New OleDbCommand
        Dim myDa As OleDbDataReader
        Dim mChk As Integer = 0

        If mCanedit = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim myTrans As OleDbTransaction
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From Housekeepinghead Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            ' A missing head row, for example after the mode was switched to Edit on a new number,
            ' stops the update with a message. The Finally block closes the connection.
            If myDa.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDa.Close()
            mSql = "Update  Housekeepinghead Set "
            mSql = mSql & "Days=?,"
            mSql = mSql & "Times=?,"
            mSql = mSql & "Personcode=?,"
            mSql = mSql & "Persontitle=?,"
            mSql = mSql & "Personname=?,"
            mSql = mSql & "Usercode=?, "
            mSql = mSql & "Username=?,"
            mSql = mSql & "Status=? "
            ' Docno is added last because its placeholder comes after the eight Set placeholders.
            mSql = mSql & " Where Docno=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", CheckDate(TxtDays.DateTime))
                .Parameters.AddWithValue("?", TxtTimes.Text)
                .Parameters.AddWithValue("?", TxtPersoncode.Text)
                .Parameters.AddWithValue("?", TxtPersontitle.Text)
                .Parameters.AddWithValue("?", TxtPersonname.Text)
                .Parameters.AddWithValue("?", TxtUsercode.Text)
                .Parameters.AddWithValue("?", TxtUsername.Text)
                .Parameters.AddWithValue("?", Mid(ComboStatus.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' Details are replaced, not merged. Rooms removed from the grid lose their detail
            ' rows, but their Roomstatus keeps whatever value it had.
            mSql = "Delete From Housekeepingdetail Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            Me.GridView.MoveFirst()
            For lp As Integer = 0 To Me.GridView.RowCount - 1
                If Me.GridView.GetFocusedRowCellValue("Roomcode").ToString.Length > 0 Then

                    mSql = "Insert Into Housekeepingdetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Comments)"
                    mSql = mSql & " Values (?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?,"
                    mSql = mSql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", TxtDocno.Text)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomcode").ToString)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypecode").ToString)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomtypedes").ToString)
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Comments").ToString)
                        .ExecuteNonQuery()
                    End With
                    Dim mvStatus As String
                    ' Same rule as AddData: a status starting with "N" sets VAC, any other sets
                    ' OCC, for each room still in the grid.
                    If Mid(ComboStatus.Text, 1, 1) = "N" Then mvStatus = "VAC" Else mvStatus = "OCC"
                    mSql = "Update Roomcode Set Roomstatus='" & mvStatus & "' "
                    mSql = mSql & " Where Roomcode=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.GridView.GetFocusedRowCellValue("Roomcode").ToString)
                        .ExecuteNonQuery()
                    End With
                End If
                Me.GridView.MoveNext()
            Next
            myTrans.Commit()
            Me.GridView.MoveFirst()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the head row and all detail rows of the shown document in one transaction, then
    ''' clears the form. Room statuses are left unchanged.
    ''' </summary>
    Private Sub DeleteData()
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataReader
        Dim myCmd2 As New OleDbCommand

        If mCandelete = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim myTrans As OleDbTransaction
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSql = "Select * From Housekeepinghead Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                myDa = .ExecuteReader()
            End With
            myDa.Read()
            ' Deleting a number that is not saved shows a message and stops before any delete
            ' runs.
            If myDa.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDa.Close()

            mSql = "Delete From  Housekeepinghead "
            mSql = mSql & "Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            mSql = "Delete From Housekeepingdetail "
            mSql = mSql & "Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Loads the document's rows from View_housekeeping and previews Rep_housekeeping.mrt from the
    ''' report folder. A document with no rows shows a message instead of an empty report.
    ''' </summary>
    Private Sub PrintData()
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myRptPath As String
        Dim myRpt As New Stimulsoft.Report.StiReport

        If mCanprint = False Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From View_housekeeping Where Docno=?"
            myDa = New OleDbDataAdapter(mSql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("?", TxtDocno.Text)
            myDs = New DataSet
            myDa.Fill(myDs, "View_housekeeping")
            If myDs.Tables("View_housekeeping").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            myRptPath = myReportPath & "\Rep_housekeeping.mrt"
            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myRpt.Load(myRptPath)
            ' Company details and the printing user are assigned through the report's indexer
            ' after Compile. RegData then registers the dataset under the table name
            ' View_housekeeping.
            myRpt.Compile()
            myRpt("Companyname") = myCompanyName
            myRpt("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myRpt("CompanyTel") = myCompanyTel
            myRpt("CompanyFax") = myCompanyFax
            myRpt("CompanyMail") = myCompanyEmail
            myRpt("CompanyWeb") = myCompanyWeb
            myRpt("Printname") = myUserName
            myRpt.RegData(myDs)
            myRpt.Show()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same report layout in the designer with the same data and variables. Unlike
    ''' PrintData there is no empty-data check, so the layout can be edited even when no document is
    ''' loaded.
    ''' </summary>
    Private Sub DesignReport()
        Dim mSql As String
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myRptPath As String
        Dim myRpt As New Stimulsoft.Report.StiReport

        If mCandesign = False Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From View_housekeeping Where Docno=?"
            myDa = New OleDbDataAdapter(mSql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("?", TxtDocno.Text)
            myDs = New DataSet
            myDa.Fill(myDs, "View_housekeeping")

            myRptPath = myReportPath & "\Rep_housekeeping.mrt"
            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myRpt.Load(myRptPath)
            myRpt.Compile()
            myRpt("Companyname") = myCompanyName
            myRpt("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myRpt("CompanyTel") = myCompanyTel
            myRpt("CompanyFax") = myCompanyFax
            myRpt("CompanyMail") = myCompanyEmail
            myRpt("CompanyWeb") = myCompanyWeb
            myRpt("Printname") = myUserName
            myRpt.RegData(myDs)
            myRpt.Design()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Needed because KeyPreview is off while the grid has focus. The function keys do the same as
    ''' in the form handler, while Enter and the arrow keys are left to the grid for moving between
    ''' cells.
    ''' </summary>
    Private Sub GridView_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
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
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
End Class
