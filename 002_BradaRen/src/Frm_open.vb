Imports System.Data.OleDb
Imports System.Math
Imports Stimulsoft.Report
Imports DevExpress.XtraEditors.Repository
''' <summary>
''' Withdrawal entry form. The header fields and item grid are saved to Openhead and Opendetail,
''' stock is lowered on save, and it is raised again before an edit or delete.
''' </summary>
Public Class Frm_open
    ''' <summary>
    ''' Permission flags start as True and keep that value unless CleckPermission finds a Permission
    ''' row for this user and form. AddData, EditData, DeleteData, PrintData and DesignReport each
    ''' test their own flag on entry, so the function keys obey the same rights as the toolbar
    ''' buttons.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    ''' <summary>
    ''' Holds "N" or "Y". Only BtnAutorun_Click sets it to "Y", and ClearText puts it back to "N"
    ''' for each new document. AddData takes a number from the Docno counter only while this is "Y"
    ''' and myRunDoc is also "Y".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    ''' <summary>
    ''' Gates GridView_CellValueChanged. While it is False, cells written by code do not start item
    ''' lookups or cost and amount recalculations.
    ''' </summary>
    Dim mChkLoop As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' The form's own title, before any Add or Edit mark. SetMode builds every later title from
    ''' this text.
    ''' </summary>
    Dim mFormtext As String = ""

    Private Sub Frm_adjst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The base title is kept so SetMode can rebuild the Add or Edit title from it, rather than
        ' from a title that is already marked.
        Me.mFormtext = Me.Text
        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูลใบรับสินค้า")
        ToolTip.SetToolTip(Btnperson, "ค้นหารหัสผู้เบิก")
        ToolTip.SetToolTip(Btnopen, "ค้นหารหัสประเภทการเบิก")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnAdditem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveitem, "ลบรายการ")
        ' Permissions are read before ClearText builds the first blank document. Both open and
        ' close the shared myConn themselves, so neither depends on the other leaving it open.
        CleckPermission()
        ClearText()
    End Sub

    Private Sub Frm_adjst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move to the next field and Up to the previous one, by sending Tab or
        ' Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 to F9 run the same actions as the toolbar buttons. The called methods check their
            ' own permission flags, so a key whose button is disabled does nothing either.
            ' ClearText and Close have no flag.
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
            ' The mode lives in the title text. SaveData reads it back with ChkMode to choose
            ' between AddData and EditData.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_adjst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into Tab in KeyDown, and marking it handled stops the default
        ' Enter handling.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads this user's rights for this form, keyed by myUserCode and the form's Name, into the
    ''' mCan flags. It also disables the matching toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCommand As New OleDb.OleDbCommand
        Dim mFormname As String = Me.Name
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Try
            With myConn
                ' The shared myConn may still be open from an earlier call. It is closed first
                ' because a connection string can only be changed on a closed connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb parameters are positional. They must be added in the same order as the
            ' question marks, and the "?" names given to AddWithValue carry no meaning.
            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                ' If() turns a Nothing user code into "" so the parameter always has a value.
                .Parameters.AddWithValue("?", If(myUserCode, ""))
                .Parameters.AddWithValue("?", mFormname)
                myReader = .ExecuteReader
            End With
            ' Read moves to the first row and HasRows is tested after it, so at most one
            ' Permission row is used even if several match.
            myReader.Read()
            ' Without a Permission row for this user and form, every flag keeps its default of
            ' True.
            If myReader.HasRows = True Then
                ' Each Permission column is converted to Boolean as it is assigned. A DBNull in
                ' one of them throws, and the Catch then shows the message while the flags not yet
                ' read keep True.
                mCanopen = myReader("Canopen")      'ยอมให้เปิดไหม่
                mCanadd = myReader("Canadd")        'ยอมให้เพิ่มไหม่
                mCanedit = myReader("Canedit")      'ยอมให้แก้
                mCandelete = myReader("Candelete")  'ยอมให้ลบ
                mCanprint = myReader("Canprint")    'ยอมให้พิมพ์
                mCandesign = myReader("Candesign")    'ยอมให้ออกแบบ
                ' Save stays enabled while either adding or editing is allowed. AddData and
                ' EditData each check their own flag.
                If mCanadd = False And mCanedit = False Then Me.ToolStripSave.Enabled = False
                If mCandelete = False Then Me.ToolStripDel.Enabled = False
                If mCanprint = False Then Me.ToolStripPrint.Enabled = False
                If mCandesign = False Then Me.ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure here, such as an unreachable database, only shows the message. The form
            ' still opens, with the flags not yet read left at True.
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
        ' Resets the form to Add mode. mChkLoop stays off while the grid is rebuilt so the blank
        ' rows do not trigger item lookups.
        Me.Text = SetMode(Me.mFormtext, "Add")
        Me.mChkLoop = False
        Me.TxtDocno.Text = ""
        ' The time text and the date picker start at the current moment. They are what AddData
        ' writes to Times and Days unless the user changes them.
        Me.TxtTimes.Text = Timenow()
        Me.TxtDays.DateTime = Date.Now
        Me.TxtPersoncode.Text = ""
        Me.TxtPersonname.Text = ""
        Me.TxtOpencode.Text = ""
        Me.TxtJobno.Text = ""
        Me.TxtComments.Text = ""
        ' The total starts at 0, matching the Amount of 0 that SetTemp writes into every blank
        ' row.
        Me.TxtTotalall.Value = 0
        ' SetTemp replaces the grid's data source, so rows from a loaded document are dropped here
        ' and not deleted from the database.
        SetTemp()
        ' A typed document number is saved as typed, and only the R button sets this flag to "Y".
        Me.mChkrundoc = "N"
        Me.TxtDocno.Focus()
        Me.mChkLoop = True
    End Sub

    ''' <summary>
    ''' Binds the grid to a new, empty Opendetail table and pads it with blank rows for data entry.
    ''' ClearText calls it while mChkLoop is off.
    ''' </summary>
    Private Sub SetTemp()
        Dim mAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        ' The 'Blank' key only serves to get the Opendetail columns with no rows, so the grid
        ' binds to an empty table of the right shape.
        Dim mSQL As String = "Select * From Opendetail Where Docno='Blank'"
        Try
            ' A new OleDbConnection object replaces the shared myConn here. The other methods in
            ' this form reuse whatever object myConn holds after this.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            mAdapter = New OleDbDataAdapter(mSQL, myConn)
            mDataSet = New DataSet
            mDataSet.Clear()
            mAdapter.Fill(mDataSet, "Opendetail")
            ' The grid columns are bound by field name, so the names used in
            ' SetFocusedRowCellValue below must match Opendetail's columns.
            GridControl.DataSource = mDataSet.Tables("Opendetail")
            myConn.Close()
            ' Pads a new document with 19 blank rows. Numeric cells start at 0 so the CDec
            ' conversions in CalAmount and the save loops always get a number.
            For intCtr As Integer = 1 To 19
                ' AddNewRow moves focus to the new row, which is why each SetFocusedRowCellValue
                ' call that follows lands on that row.
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
                ' Stcount, Cuttype and Costtype start as empty text. An empty Costtype matches
                ' none of CalCost's cases, so a blank row never gets a cost.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            Next
            ' Focus goes back to the first row so data entry starts at the top of the grid.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' While the grid has focus, KeyPreview is off so Enter and the arrow keys keep their grid
        ' meaning instead of becoming Tab.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        ' Lookups are switched off while the new rows get their zeroed cells. Otherwise each write
        ' would raise CellValueChanged.
        Me.mChkLoop = False
        ' Two rows are added and the focused one is deleted, so each click grows the grid by one
        ' row.
        For intCtr As Integer = 0 To 1
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
        Next
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' CalAmount works on whichever row holds focus after the delete. With mChkLoop still off,
        ' its own write to Amount triggers nothing, and TxtTotalall is refreshed from the column
        ' total.
        Me.CalAmount()
        Me.mChkLoop = True
    End Sub

    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        ' The focused row is removed at once, with no prompt and no database change. CalAmount
        ' then rereads the column total, so the removed row's Amount no longer counts in
        ' TxtTotalall.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        Me.CalAmount()
    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' Marks that the number comes from the running counter, so AddData takes and raises it
        ' inside the save transaction.
        Me.mChkrundoc = "Y"
        ' Forcing Add mode means the next save inserts a new document under the running number,
        ' even if a saved document was loaded before.
        Me.Text = SetMode(Me.mFormtext, "Add")
        Rundoc()
    End Sub

    Private Sub Rundoc()
        Dim myCommand As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        ' When myRunDoc is "N", the button does nothing beyond setting Add mode.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Docno is read as a counter table, and only its first row is used. Its Opendocref
            ' column supplies the prefix and Opendocrun the last number issued.
            mSQL = "Select * From Docno"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = True Then
                ' This is only a preview and nothing is written here. AddData reads the counter
                ' again when saving, so the saved number can differ if another save raised the
                ' counter in between.
                TxtDocno.Text = myReader("Opendocref") & RunDigit(myReader("Opendocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Leaving the field with a number that exists loads that document and switches the form to
        ' Edit mode. An unknown number leaves the form as it is.
        If TxtDocno.Text.Length > 0 Then ShowOpen(Me.TxtDocno.Text)
    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim f As New Frm_seekopen
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ' Lookup dialogs return their choice through myFormParameterStrA. An empty value means
        ' nothing was picked, and ShowOpen returns at once.
        Me.ShowOpen(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Loads an existing document into the form by its number: the header fields from Openhead and
    ''' the grid rows from Opendetail.
    ''' </summary>
    Private Sub ShowOpen(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Try
            ' An empty code returns before the connection is touched. This is the case when a
            ' lookup dialog closes without a choice.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Openhead Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", SeekCode)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = True Then
                ' Edit mode is set before the fields are filled, so a later F2 or Save on this
                ' document goes to EditData and not AddData.
                Me.Text = SetMode(Me.mFormtext, "Edit")
                ' Header columns are copied straight into the controls. A DBNull in a text column
                ' such as Jobno or Comments throws, and the Catch reports it with the form partly
                ' filled.
                Me.TxtDocno.Text = myReader("Docno")
                Me.TxtTimes.Text = myReader("Times")
                Me.TxtDays.DateTime = myReader("Days")
                Me.TxtPersoncode.Text = myReader("Personcode")
                Me.TxtPersonname.Text = myReader("Personname")
                Me.TxtOpencode.Text = myReader("Opencode")
                Me.TxtJobno.Text = myReader("Jobno")
                Me.TxtTotalall.Value = myReader("Totalall")
                Me.TxtComments.Text = myReader("Comments")
                ' The header reader is closed before the detail query runs on the same open
                ' connection.
                myReader.Close()
                '--
                mSQL = "Select * From Opendetail Where Docno=?"
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mAdapter.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                mDataSet = New DataSet
                ' Fill uses the connection already open and leaves it open, so the Close calls
                ' below still apply.
                mAdapter.Fill(mDataSet, "Opendetail")
                ' The grid is rebound to the saved detail rows only, without the blank padding
                ' that SetTemp adds.
                Me.GridControl.DataSource = mDataSet.Tables("Opendetail")
            End If
            ' On the not-found path the reader is still open at this point. Closing it again on
            ' the found path has no further effect.
            myReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        ' mChkLoop is cleared while rows are filled by code, so the item lookup and the
        ' recalculations run only for edits made in the grid.
        If Me.mChkLoop = False Then Exit Sub
        Dim mStcode As String
        Dim mQuan As Decimal, mAmount As Decimal, mCutstock As Decimal
        ' A new Stcode fills the rest of the row from View_stcode through ShowStcode. ShowStcode
        ' also sets the row's Cost and Amount.
        If e.Column.Name = "Stcode" Then
            mStcode = (e.Value).ToString
            ShowStcode(mStcode)
        End If
        If e.Column.Name = "Quan" Then
            ' Cutquan is the quantity in stock units, Quan times Stcut. For example, Quan 2 with
            ' Stcut 12 gives Cutquan 24.
            mCutstock = CDec((GridView.GetFocusedRowCellValue("Stcut")).ToString)
            mQuan = CDec((GridView.GetFocusedRowCellValue("Quan")).ToString)
            mAmount = mQuan * mCutstock
            ' Writing Cutquan raises CellValueChanged again, but for the Cutquan column. That
            ' matches none of the tests here, so the handler does not recurse.
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), mAmount)
            ' Only Amount is recalculated here. Cost stays as set when the item or unit was
            ' chosen, so it is a per-unit price and Amount grows with Quan.
            Me.CalAmount()
        End If
        ' A Cost typed by hand recomputes only this row's Amount and the document total. Cuttype,
        ' Stcut and Cutquan stay as they are.
        If e.Column.Name = "Cost" Then Me.CalAmount()
    End Sub

    ''' <summary>
    ''' Recomputes Amount for the focused row only, then copies the grid's Amount column total into
    ''' TxtTotalall.
    ''' </summary>
    Private Sub CalAmount()
        Try
            Dim mAmount As Decimal
            ' Each cell is read as text and converted with CDec. A Nothing cell or empty text
            ' throws, and the Catch shows the message without changing Amount.
            Dim mQuan As Decimal = CDec((GridView.GetFocusedRowCellValue("Quan")).ToString)
            Dim mCost As Decimal = CDec((GridView.GetFocusedRowCellValue("Cost")).ToString)
            Dim mStcut As Decimal = CDec((GridView.GetFocusedRowCellValue("Stcut")).ToString)
            ' For example, Quan 2 and Cost 60 give an Amount of 120.
            mAmount = mQuan * mCost
            ' Writing Amount raises CellValueChanged for the Amount column. The handler ignores
            ' that column, so no further recalculation starts.
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), mAmount)
            ' The summary is refreshed first so the total includes the row just changed.
            GridView.UpdateTotalSummary()
            ' Amount here is the grid column, and its summary item holds the column total. For
            ' example, rows with Amounts of 120 and 30 put 150 into TxtTotalall.
            TxtTotalall.Value = CDec(Amount.SummaryItem.SummaryValue)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the focused row's Cost from its Costtype and Stcode, then refreshes the grid total. It
    ''' does not change Amount, so its callers run CalAmount afterwards.
    ''' </summary>
    Private Sub CalCost()
        Try
            Dim myCommand As New OleDb.OleDbCommand
            Dim myReader As OleDb.OleDbDataReader
            Dim mCalAll As Decimal, mQuan As Decimal, mStcut As Decimal, mCost As Decimal
            Dim mSQL As String
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Costtype picks the unit cost: "1" is the standard cost times Stcut, "2" is the
            ' average receipt cost times Stcut, and "3" is zero. Each test compares against the
            ' whole cell text.
            If CStr((GridView.GetFocusedRowCellValue("Costtype")).ToString) = "1" Then
                ' Cost falls back to 0 when the item is not found in View_stcode.
                mCalAll = 0.0
                mSQL = "Select * From View_stcode Where Stcode=?"
                With myCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", CStr((GridView.GetFocusedRowCellValue("Stcode")).ToString))
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows = True Then
                    mQuan = CDec((GridView.GetFocusedRowCellValue("Quan")).ToString)
                    mStcut = CDec((GridView.GetFocusedRowCellValue("Stcut")).ToString)
                    mCost = myReader("Stdcost")
                    ' For example, Stdcost 5 with Stcut 12 gives a Cost of 60 for one unit of this
                    ' row.
                    mCalAll = mStcut * mCost
                End If
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCalAll)
                ' The reader is closed before the next Costtype test, which may open another
                ' reader on the same command.
                myReader.Close()
            End If
            '-----------------
            If CStr((GridView.GetFocusedRowCellValue("Costtype")).ToString) = "2" Then
                ' Average cost is the received amount divided by the received quantity for this
                ' item, from myDatebegin up to the document date. It is then scaled by Stcut to
                ' the row's unit. For example, 500 over 100 received gives 5, and Stcut 12 makes
                ' Cost 60.
                mSQL = "Select (Sum(Amount)/Sum(Addquan)) As Costs From View_recvst Where Days Between "
                ' The two dates are placed into the SQL text from SeekDate's output, and only
                ' Stcode goes in as a parameter.
                mSQL = mSQL & SeekDate(myDatebegin) & " And " & SeekDate(Me.TxtDays.DateTime) & ""
                mSQL = mSQL & "And Stcode=?"
                With myCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", CStr((GridView.GetFocusedRowCellValue("Stcode")).ToString))
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                ' An aggregate query returns one row even when nothing was received in the range.
                ' Both sums are then null, the multiplication by Stcut throws, and the inner Catch
                ' sets Cost to 0.
                If myReader.HasRows = True Then
                    Try
                        mStcut = CDec((GridView.GetFocusedRowCellValue("Stcut")).ToString)
                        mCalAll = myReader("Costs") * mStcut
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCalAll)
                    Catch ex As Exception
                        mCalAll = 0.0
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), mCalAll)
                    End Try
                End If
                myReader.Close()
            End If
            '-----------------
            If CStr((GridView.GetFocusedRowCellValue("Costtype")).ToString) = "3" Then GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            ' The total is refreshed here even though Amount has not changed yet. Both callers run
            ' CalAmount next, which refreshes it again.
            GridView.UpdateTotalSummary()
            TxtTotalall.Value = CDec(Amount.SummaryItem.SummaryValue)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim f As New Frm_seekstcode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        ' ShowStcode fills the row first. Setting Stcode afterwards raises CellValueChanged, which
        ' looks the item up again.
        Me.ShowStcode(myFormParameterStrA)
        ' When the dialog returns nothing, ShowStcode has already returned at once and this line
        ' is skipped too, so the row stays unchanged.
        If myFormParameterStrA.Length > 0 Then GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
    End Sub

    Private Sub RepositoryItemButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick
        Dim f As New Frm_seekstcount
        f.Location = New Point(159, 101)
        ' The unit dialog is told which item to list units for.
        f.LabelStcode.Text = CStr((GridView.GetFocusedRowCellValue("Stcode")).ToString)
        f.LabelStdes.Text = CStr((GridView.GetFocusedRowCellValue("Stdes")).ToString)
        f.ShowDialog(Me)
        ' ShowStcount reads Stcode from the focused row, so the row needs an item before a unit
        ' can be picked. The chosen unit number arrives through myFormParameterStrA.
        Me.ShowStcount(myFormParameterStrA)
        ' Setting Stitem afterwards raises CellValueChanged for Stitem, which the handler does not
        ' act on.
        If myFormParameterStrA.Length > 0 Then GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills the focused row from the item's first unit in View_stcode, then sets its Cost and
    ''' Amount. An unknown code changes nothing in the row.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Stitem=1 selects the item's first unit as the default. Quan starts at 1, so Cutquan
            ' equals Stcut.
            mSQL = "Select * From View_stcode Where Stcode=? And Stitem=1"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", SeekCode)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), myReader("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myReader("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), myReader("Stcount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), myReader("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), myReader("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), myReader("Stcut"))
                ' While mChkLoop is on, writing Quan also runs the Quan branch of
                ' CellValueChanged. That branch writes Cutquan and an Amount from the row's
                ' previous Cost, and the lines below then overwrite both.
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0) 'ถ้ามีการจัดใหม่ต้องเปลี่ยน
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), myReader("Stcut") * 1.0)
                ' The connection is closed before CalCost, which opens myConn again for its own
                ' query.
                myConn.Close()
                ' CalCost must run before CalAmount, because Amount multiplies Quan by the Cost
                ' that CalCost has just set.
                Call Me.CalCost()
                Call Me.CalAmount()
            Else
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the focused row's unit data with the unit picked in the count dialog. The unit is
    ''' looked up by the row's Stcode and the chosen Stitem.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim mStcode As String, mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Stcode is taken from the grid row. SeekCode only has to be non-empty, because the
            ' unit parameter below reads myFormParameterStrA, the same value the caller passes in.
            mStcode = (GridView.GetFocusedRowCellValue("Stcode")).ToString
            mSQL = "Select * From View_stcode Where Stcode =?"
            mSQL = mSQL & " And Stitem =?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", mStcode)
                ' The unit chosen in the dialog arrives as text and is converted to a number to
                ' match Stitem. The Stcount cell is filled from Usecount here.
                .Parameters.AddWithValue("?", CDec(myFormParameterStrA))
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = True Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myReader("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), myReader("Usecount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), myReader("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), myReader("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), myReader("Costtype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), myReader("Stcut") * 1.0)
                myConn.Close()
                ' Cost depends on the new unit's Stcut, so it is recomputed before CalAmount
                ' multiplies it by Quan.
                Call Me.CalCost()
                Call Me.CalAmount()
            Else
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Btnopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnopen.Click
        Dim f As New Frm_seekopencode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        Me.ShowOpencode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Copies the chosen withdrawal type into TxtOpencode, but only after it is found in Opencode.
    ''' An unknown code leaves the field as it was.
    ''' </summary>
    Private Sub ShowOpencode(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Opencode Where Opencode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", SeekCode)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = True Then
                Me.TxtOpencode.Text = myReader("Opencode")
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtPersoncode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' A typed code fills the person's name when the field is left. An unknown code keeps the
        ' typed text and whatever name was shown before.
        If TxtPersoncode.Text.Length > 0 Then ShowPersoncode(Me.TxtPersoncode.Text)
    End Sub

    Private Sub Btnperson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnperson.Click
        Dim f As New Frm_seekpersoncode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        Me.ShowPersoncode(myFormParameterStrA)
    End Sub

    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim myCommand As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Personcode Where Personcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", SeekCode)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows = True Then
                ' The code is written back as stored in the Personcode table, together with its
                ' name.
                Me.TxtPersoncode.Text = myReader("Personcode")
                Me.TxtPersonname.Text = myReader("Personname")
            End If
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
        ' With both flags off, Save is already disabled. This test also stops the F2 key in that
        ' case.
        If Me.mCanadd = False And Me.mCanedit = False Then Exit Sub
        ' Only a ChkMode result of "A" leads to AddData. Every other result goes to EditData,
        ' which refuses a number that is not yet in Openhead.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    ''' <summary>
    ''' Inserts the header and every grid row that has a Stcode, and lowers stock, all in one
    ''' transaction. Any exception rolls the whole save back.
    ''' </summary>
    Private Sub AddData()
        ' Add permission is checked again here, because SaveData lets the call through when only
        ' editing is allowed.
        If Me.mCanadd = False Then Exit Sub
        Dim myTransaction As OleDbTransaction
        Dim myCommand As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader
        Dim mMaxrun As Integer
        ' An empty number is refused before the confirmation prompt. With the R button, Rundoc has
        ' normally filled it in already.
        If Me.TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        '-------------------
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' Nothing is written until the user confirms. The wait cursor is put back in Finally
            ' on every path out of the Try.
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below is tied to this transaction. Under ReadCommitted, other sessions
            ' see neither the new rows nor the stock changes until Commit.
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The running number is taken and the counter raised inside the save transaction. This
            ' happens only when myRunDoc allows running numbers and R was pressed for this
            ' document, so a rollback leaves the counter as it was. For example, Opendocrun 41 is
            ' written back as 42, and the number is built from Opendocref and 42.
            If myRunDoc = "Y" Then
                If Me.mChkrundoc = "Y" Then
                    mSQL = "Select * From Docno"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows = True Then
                        TxtDocno.Text = myReader("Opendocref") & RunDigit(myReader("Opendocrun") + 1)
                        mMaxrun = myReader("Opendocrun")
                        mMaxrun = mMaxrun + 1
                        myReader.Close()
                        mSQL = "Update Docno Set Opendocrun=" & CStr(mMaxrun) & ""
                        With myCommand
                            .CommandType = CommandType.Text
                            .CommandText = mSQL
                            .Connection = myConn
                            .Transaction = myTransaction
                            .ExecuteNonQuery()
                        End With
                    End If
                    myReader.Close()
                End If
            End If
            ' The duplicate test comes after the counter step, so it also catches a running number
            ' that already exists in Openhead.
            mSQL = "Select * From Openhead Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' A duplicate ends the save here. Return still runs Finally, which closes the
            ' connection with the transaction uncommitted, so neither the header nor the counter
            ' increment is kept.
            If myReader.HasRows = True Then
                '--ข้อมูลซ้ำแน่นอน
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            myReader.Close()
            ' Days and Totalall are written into the SQL text, and the other columns are
            ' parameters. The parameters below follow the remaining question marks in order:
            ' Docno, Times, Personcode, Personname, Opencode, Jobno, Comments and Usercode.
            mSQL = "Insert Into Openhead(Docno,Days,Times,Personcode,Personname,Opencode,Jobno,"
            mSQL = mSQL & "Totalall,Comments,Usercode)"
            mSQL = mSQL & " Values (?,"
            mSQL = mSQL & "'" & CheckDate(Me.TxtDays.DateTime) & "',"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?,"
            mSQL = mSQL & "" & CStr(Me.TxtTotalall.Value) & ","
            mSQL = mSQL & "?,"
            mSQL = mSQL & "?)"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                .Parameters.AddWithValue("?", Me.TxtTimes.Text)
                .Parameters.AddWithValue("?", Me.TxtPersoncode.Text)
                .Parameters.AddWithValue("?", Me.TxtPersonname.Text)
                .Parameters.AddWithValue("?", Me.TxtOpencode.Text)
                .Parameters.AddWithValue("?", Me.TxtJobno.Text)
                .Parameters.AddWithValue("?", Me.TxtComments.Text)
                ' A Nothing user code is stored as empty text, as in CleckPermission.
                .Parameters.AddWithValue("?", If(myUserCode, ""))
                .ExecuteNonQuery()
            End With
            '-------------------------------------------
            GridView.MoveFirst()
            ' Walks the grid by moving the focus, since every read uses GetFocusedRowCellValue.
            ' Rows with an empty Stcode, such as the blank rows from SetTemp, are skipped.
            For intCtr As Integer = 0 To GridView.RowCount - 1
                If (GridView.GetFocusedRowCellValue("Stcode")).ToString.Length > 0 Then
                    '--
                    mSQL = "Insert Into Opendetail(Docno,Stcode,Stdes,Stitem,Stcount,Stcut,Cuttype,Costtype,Quan,Cutquan,Cost,Amount)"
                    mSQL = mSQL & " Values (?,"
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
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        .Parameters.Clear()
                        ' Twelve parameters fill the twelve question marks in the same column
                        ' order as the Insert list.
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stcode")).ToString)
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stdes")).ToString)
                        ' Numeric cells go through ToString and CDec. A row with a Stcode but a
                        ' blank numeric cell throws here, and the whole save rolls back.
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Stitem")).ToString))
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stcount")).ToString)
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Stcut")).ToString))
                        ' Mid keeps only the first character, so a combo text such as "1 = ..." is
                        ' stored as "1".
                        .Parameters.AddWithValue("?", Mid((GridView.GetFocusedRowCellValue("Cuttype")).ToString, 1, 1))
                        .Parameters.AddWithValue("?", Mid((GridView.GetFocusedRowCellValue("Costtype")).ToString, 1, 1))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Quan")).ToString))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Cutquan")).ToString))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Cost")).ToString))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Amount")).ToString))
                        .ExecuteNonQuery()
                    End With
                    '--
                    mSQL = "Select * From View_stcode Where Stcode=?"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stcode")).ToString)
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    ' Stock is lowered only for items whose Cuttype is "Y". Stquan and Totalstquan
                    ' both drop by the row's Cutquan, so Stquan 10 with Cutquan 3 gives 7.
                    If myReader.HasRows = True Then
                        If myReader("Cuttype") = "Y" Then
                            Dim mStcode As String, mStquan As Decimal, mTotalstquan As Decimal, mCutquan As Decimal, mAddquan As Decimal, mAddtotalstquan As Decimal
                            mStcode = myReader("Stcode")
                            mStquan = myReader("Stquan")
                            mTotalstquan = myReader("Totalstquan")
                            ' Cutquan is assigned from the cell's text, and VB converts it to
                            ' Decimal on assignment.
                            mCutquan = (GridView.GetFocusedRowCellValue("Cutquan")).ToString
                            mAddquan = mStquan - mCutquan
                            mAddtotalstquan = mTotalstquan - mCutquan
                            ' The reader is closed before the update runs on the same command and
                            ' connection.
                            myReader.Close()
                            mSQL = "Update Stcodehead Set Stquan=" & mAddquan & ",Totalstquan=" & mAddtotalstquan & ""
                            mSQL = mSQL & " Where Stcode=?"
                            With myCommand
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTransaction
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", mStcode)
                                .ExecuteNonQuery()
                            End With
                        End If
                        myReader.Close()
                    End If
                    '--
                End If
                ' MoveNext moves focus so that the next pass reads the next grid row.
                GridView.MoveNext()
            Next intCtr
            '-------------------------------------------
            myTransaction.Commit()
            ' After commit the focus goes back to the top. myClearText decides whether the form
            ' resets for a new document or keeps the saved one on screen.
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback has its own Try because the failure may have come before BeginTransaction.
            ' In that case there is no transaction to roll back.
            Try
                myTransaction.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The update path rewrites the header, restores the stock taken by the saved detail rows,
    ''' replaces those rows with the grid and lowers stock again, all in one transaction.
    ''' </summary>
    Private Sub EditData()
        ' Edit permission is checked here because SaveData also calls this when only adding is
        ' allowed.
        If Me.mCanedit = False Then Exit Sub
        Dim myTransaction As OleDbTransaction
        Dim myCommand As New OleDb.OleDbCommand, myCommandstcode As New OleDb.OleDbCommand
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader, myReaderst As OleDb.OleDbDataReader
        If Me.TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        '-------------------
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The header update, the stock restore, the detail delete, the new inserts and the
            ' stock decrease all share this transaction. Either all of them are kept or none are.
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From Openhead Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' A missing document ends the save here. Finally closes the connection, and the open
            ' transaction is not committed.
            If Not myReader.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myReader.Close()
                Exit Sub
            End If
            myReader.Close()
            '-------------------------------------------
            mSQL = "Update  Openhead Set "
            mSQL = mSQL & "Days='" & CheckDate(Me.TxtDays.DateTime) & "',"
            mSQL = mSQL & "Times=?,"
            mSQL = mSQL & "Personcode=?,"
            mSQL = mSQL & "Personname=?,"
            mSQL = mSQL & "Opencode=?,"
            mSQL = mSQL & "Jobno=?,"
            mSQL = mSQL & "Totalall=" & CStr(Me.TxtTotalall.Value) & ","
            mSQL = mSQL & "Comments=?,"
            mSQL = mSQL & "Usercode=? "
            mSQL = mSQL & " Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtTimes.Text)
                .Parameters.AddWithValue("?", Me.TxtPersoncode.Text)
                .Parameters.AddWithValue("?", Me.TxtPersonname.Text)
                .Parameters.AddWithValue("?", Me.TxtOpencode.Text)
                .Parameters.AddWithValue("?", Me.TxtJobno.Text)
                .Parameters.AddWithValue("?", Me.TxtComments.Text)
                .Parameters.AddWithValue("?", If(myUserCode, ""))
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            '-------------------------------------------------
            '--
            mSQL = "Select * From Opendetail Where Docno =? Order By Stcode"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            ' The detail rows are first copied into these buffers and the reader closed, because
            ' the stock lookups and updates below run on the same connection and transaction. With
            ' an upper bound of 500, the buffers hold at most 501 rows.
            Dim mLpstcode(500) As String, mLpCutquan(500) As Decimal, mLpcount As Integer, mLoop As Integer
            Dim mStcode As String
            Dim mStquan As Decimal, mTotalstquan As Decimal, mCutquan As Decimal, mAddquan As Decimal, mAddtotalstquan As Decimal
            '---
            mLpcount = 0 : mLoop = 0
            ' A document with more than 501 detail rows runs past the buffers. The exception rolls
            ' back the whole edit.
            While myReader.Read
                mLpstcode(mLpcount) = myReader("Stcode")
                mLpCutquan(mLpcount) = myReader("Cutquan")
                mLpcount = mLpcount + 1
                mLoop = mLoop + 1
            End While
            myReader.Close()
            If mLoop > 0 Then
                ' Puts back what the saved version of this document took out. Each item with
                ' Cuttype "Y" gets its old Cutquan added to Stquan and Totalstquan. For example,
                ' Stquan 20 with an old Cutquan of 5 becomes 25, and if the edited row now
                ' withdraws 8, the insert loop below leaves 17.
                For mLpcount = 0 To mLoop - 1
                    mStcode = mLpstcode(mLpcount)
                    mCutquan = mLpCutquan(mLpcount)
                    mSQL = "Select * From View_stcode Where Stcode=?"
                    With myCommandstcode
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", mStcode)
                        myReaderst = .ExecuteReader
                    End With
                    myReaderst.Read()
                    If myReaderst.HasRows = True Then
                        ' Cuttype is read from the item record and not from the row's saved
                        ' Cuttype, so the item's current setting decides whether stock is
                        ' restored.
                        If myReaderst("Cuttype") = "Y" Then
                            mStquan = myReaderst("Stquan")
                            mTotalstquan = myReaderst("Totalstquan")
                            mAddquan = mStquan + mCutquan
                            mAddtotalstquan = mTotalstquan + mCutquan
                            ' The reader is closed before the update runs on the same connection.
                            myReaderst.Close()
                            mSQL = "Update Stcodehead Set Stquan=" & mAddquan & ",Totalstquan=" & mAddtotalstquan & ""
                            mSQL = mSQL & " Where Stcode=?"
                            With myCommandstcode
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTransaction
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", mStcode)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    myReaderst.Close()
                Next
            End If
            ' myReaderst is still Nothing when the document had no detail rows, hence the test
            ' before closing it.
            If myReaderst IsNot Nothing Then myReaderst.Close()
            myReader.Close()
            '--
            mSQL = "Delete From Opendetail Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            '-------------------------------------------
            GridView.MoveFirst()
            ' Same walk as in AddData: focus moves row by row and rows without a Stcode are
            ' skipped.
            For intCtr As Integer = 0 To GridView.RowCount - 1
                If (GridView.GetFocusedRowCellValue("Stcode")).ToString.Length > 0 Then
                    '--
                    mSQL = "Insert Into Opendetail(Docno,Stcode,Stdes,Stitem,Stcount,Stcut,Cuttype,Costtype,Quan,Cutquan,Cost,Amount)"
                    mSQL = mSQL & " Values (?,"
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
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stcode")).ToString)
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stdes")).ToString)
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Stitem")).ToString))
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stcount")).ToString)
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Stcut")).ToString))
                        .Parameters.AddWithValue("?", Mid((GridView.GetFocusedRowCellValue("Cuttype")).ToString, 1, 1))
                        .Parameters.AddWithValue("?", Mid((GridView.GetFocusedRowCellValue("Costtype")).ToString, 1, 1))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Quan")).ToString))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Cutquan")).ToString))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Cost")).ToString))
                        .Parameters.AddWithValue("?", CDec((GridView.GetFocusedRowCellValue("Amount")).ToString))
                        .ExecuteNonQuery()
                    End With
                    '--
                    mSQL = "Select * From View_stcode Where Stcode=?"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", (GridView.GetFocusedRowCellValue("Stcode")).ToString)
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows = True Then
                        ' Stock is lowered by the row's new Cutquan, with the same subtraction as
                        ' in AddData. For example, Totalstquan 40 with Cutquan 8 becomes 32.
                        If myReader("Cuttype") = "Y" Then
                            mStcode = myReader("Stcode")
                            mStquan = myReader("Stquan")
                            mTotalstquan = myReader("Totalstquan")
                            mCutquan = (GridView.GetFocusedRowCellValue("Cutquan")).ToString
                            mAddquan = mStquan - mCutquan
                            mAddtotalstquan = mTotalstquan - mCutquan
                            mSQL = "Update View_stcode Set Stquan=" & mAddquan & ",Totalstquan=" & mAddtotalstquan & ""
                            mSQL = mSQL & " Where Stcode=?"
                            ' The reader is closed before the update command runs on the same
                            ' connection.
                            myReader.Close()
                            With myCommand
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTransaction
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", mStcode)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    myReader.Close()
                    '--
                End If
                GridView.MoveNext()
            Next intCtr
            '-------------------------------------------
            myTransaction.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' As in AddData, the rollback cannot hide the original error, which has already
                ' been shown.
                myTransaction.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' The form is left in Add mode whether the update committed or failed.
            Me.Text = SetMode(Me.mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' Deletes the document's header and detail rows in one transaction. Their Cutquan goes back to
    ''' stock for items with Cuttype "Y".
    ''' </summary>
    Private Sub DeleteData()
        ' Delete permission is checked here as well as on the toolbar, so F3 is refused in the
        ' same way.
        If Me.mCandelete = False Then Exit Sub
        Dim myCommand As New OleDb.OleDbCommand
        Dim myTransaction As OleDbTransaction
        Dim mSQL As String
        Dim myReader As OleDb.OleDbDataReader, myReaderst As OleDb.OleDbDataReader
        Dim myCommandstcode As New OleDb.OleDbCommand
        If Me.TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If
        '-------------------
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The header delete, the stock restore and the detail delete run in this one
            ' transaction.
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQL = "Select * From Openhead Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' A missing document ends the delete here. Finally closes the connection and nothing
            ' is committed.
            If Not myReader.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            myReader.Close()
            '-------------------------------------------
            mSQL = "Delete From  Openhead "
            mSQL = mSQL & "Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            '-------------------------------------------------
            '--
            mSQL = "Select * From Opendetail Where Docno =? Order By Stcode"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Me.TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            ' These are the same 501-row buffers as in EditData, and a larger document fails and
            ' rolls back in the same way.
            Dim mLpstcode(500) As String, mLpCutquan(500) As Decimal, mLpcount As Integer, mLoop As Integer
            Dim mStcode As String
            Dim mStquan As Decimal, mTotalstquan As Decimal, mCutquan As Decimal, mAddquan As Decimal, mAddtotalstquan As Decimal
            '---
            mLpcount = 0 : mLoop = 0
            ' Detail rows are buffered for the same reason as in EditData, before any stock update
            ' runs on this connection.
            While myReader.Read
                mLpstcode(mLpcount) = myReader("Stcode")
                mLpCutquan(mLpcount) = myReader("Cutquan")
                mLpcount = mLpcount + 1
                mLoop = mLoop + 1
            End While
            myReader.Close()
            ' Each buffered row adds its Cutquan back to its item. An item that appears in two
            ' rows gets both amounts, because each pass rereads the current stock. For example,
            ' Stquan 10 with rows of 2 and 3 ends at 15.
            If mLoop > 0 Then
                For mLpcount = 0 To mLoop - 1
                    mStcode = mLpstcode(mLpcount)
                    mCutquan = mLpCutquan(mLpcount)
                    mSQL = "Select * From View_stcode Where Stcode=?"
                    With myCommandstcode
                        .CommandType = CommandType.Text
                        .CommandText = mSQL
                        .Connection = myConn
                        .Transaction = myTransaction
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", mStcode)
                        myReaderst = .ExecuteReader
                    End With
                    myReaderst.Read()
                    If myReaderst.HasRows = True Then
                        If myReaderst("Cuttype") = "Y" Then
                            mStquan = myReaderst("Stquan")
                            mTotalstquan = myReaderst("Totalstquan")
                            mAddquan = mStquan + mCutquan
                            mAddtotalstquan = mTotalstquan + mCutquan
                            myReaderst.Close()
                            mSQL = "Update Stcodehead Set Stquan=" & mAddquan & ",Totalstquan=" & mAddtotalstquan & ""
                            mSQL = mSQL & " Where Stcode=?"
                            With myCommandstcode
                                .CommandType = CommandType.Text
                                .CommandText = mSQL
                                .Connection = myConn
                                .Transaction = myTransaction
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", mStcode)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    myReaderst.Close()
                Next
            End If
            myReader.Close()
            If myReaderst IsNot Nothing Then myReaderst.Close()
            '---
            mSQL = "Delete From Opendetail "
            mSQL = mSQL & "Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            myTransaction.Commit()
            ' The form is reset whatever myClearText says, because the document no longer exists.
            ClearText()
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
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    Private Sub PrintData()
        ' Builds the withdrawal report from View_open for the number in TxtDocno and opens its
        ' preview.
        If Me.mCanprint = False Then Exit Sub
        Dim mSQL As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mReportfile As String
        Dim mReport As New StiReport
        Dim mTotal As Decimal = 0.0
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The data comes from the database by TxtDocno. The last saved version is printed, not
            ' unsaved edits in the grid.
            mSQL = "Select * From View_open Where Docno=?"
            mAdapter = New OleDbDataAdapter(mSQL, myConn)
            mAdapter.SelectCommand.Parameters.AddWithValue("?", TxtDocno.Text)
            mDataSet = New DataSet
            mAdapter.Fill(mDataSet, "View_open")
            ' Printing stops for a document with no rows. DesignReport has no such check, so the
            ' layout can still be edited with an empty data set.
            If mDataSet.Tables("View_open").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' Totalall is read from the first returned row only.
            mTotal = mDataSet.Tables("View_open").Rows(0).Item("Totalall")
            ' The layout file is loaded from myReportPath. A missing or unreadable file throws,
            ' and the Catch reports it.
            mReportfile = myReportPath & "\Rep_open.mrt"
            mReport.ScriptLanguage = StiReportLanguageType.Vb
            mReport.Load(mReportfile)
            ' The StiReport indexer sets variables on the compiled report, so Compile has to come
            ' before these assignments.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            mReport("CompanyTel") = myCompanyTel
            mReport("CompanyFax") = myCompanyFax
            mReport("CompanyMail") = myCompanyEmail
            mReport("CompanyWeb") = myCompanyWeb
            ' Thaibaht gets the text that ThaiBaht returns for the document total taken from the
            ' first row.
            mReport("Thaibaht") = ThaiBaht(mTotal)
            mReport("Printname") = myUserName
            ' RegData registers the filled data set, so the report's View_open data source reads
            ' the rows loaded above.
            mReport.RegData(mDataSet)
            mReport.Show()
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
    ''' Loads the same layout, data and variables as PrintData, but opens the report designer
    ''' instead of the preview.
    ''' </summary>
    Private Sub DesignReport()
        If Me.mCandesign = False Then Exit Sub
        Dim mSQL As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mReportfile As String
        Dim mReport As New StiReport
        Dim mTotal As Decimal = 0.0
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From View_open Where Docno=?"
            mAdapter = New OleDbDataAdapter(mSQL, myConn)
            mAdapter.SelectCommand.Parameters.AddWithValue("?", TxtDocno.Text)
            mDataSet = New DataSet
            mAdapter.Fill(mDataSet, "View_open")
            mReportfile = myReportPath & "\Rep_open.mrt"
            mReport.ScriptLanguage = StiReportLanguageType.Vb
            mReport.Load(mReportfile)
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            mReport("CompanyTel") = myCompanyTel
            mReport("CompanyFax") = myCompanyFax
            mReport("CompanyMail") = myCompanyEmail
            mReport("CompanyWeb") = myCompanyWeb
            ' mTotal stays 0 here, so Thaibaht is filled from a total of 0.
            mReport("Thaibaht") = ThaiBaht(mTotal)
            mReport("Printname") = myUserName
            mReport.RegData(mDataSet)
            ' Changes made in the designer go to the layout file Rep_open.mrt, which PrintData
            ' loads the next time.
            mReport.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the form's function keys, because KeyPreview is off while the grid has focus.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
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
            ' F12 toggles between Add and Edit in the title, as it does in the form's own KeyDown
            ' handler.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

End Class
