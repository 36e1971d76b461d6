' Code-behind for a goods-receipt entry form. On load it saves the title, sets button tooltips,
' reads the user's rights for this form and resets the screen. ClearText clears the header fields
' and calls SetTemp, which binds the detail grid to an empty Recvstdetail table and fills it with
' blank rows. The shared connection myConn is reopened and closed by each database routine.
' mChkLoop is False while rows are rebuilt, and mChkrundoc records whether the document number
' came from the auto-run button ("Y") or was typed ("N").
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_recvst
    Inherits System.Windows.Forms.Form

    Private Sub Frm_recvst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The original title is kept because SetMode and SwitchMode build the shown title from it,
        ' so the mode suffix is never stacked onto an earlier one.
        mFormtext = Text
        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูลใบรับสินค้า")
        ToolTip.SetToolTip(BtnSeekAp, "ค้นหาข้อมูลผู้จำหน่าย")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnAdditem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveitem, "ลบรายการ")
        ' Permissions are read before ClearText so the toolbar state is already set when the blank
        ' form first appears.
        CleckPermission()
        ClearText()
    End Sub
    Private Sub Frm_recvst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with a Tab and Up moves back with Shift+Tab, so the
        ' keyboard walks the header fields in tab order; F-keys run the toolbar actions.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Windows.Forms.Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        End If
    End Sub
    Private Sub Frm_recvst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallowing the carriage-return character stops the Enter that KeyDown already turned
        ' into a Tab from also reaching the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub CleckPermission()
        Dim mySqlC As New OleDbCommand
        Dim mySqlR As OleDbDataReader
        Dim mySqlA As String
        Dim myFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" placeholders by position, so the Personcode parameter must be added
            ' before Formname; the "@" names are ignored.
            mySqlA = "Select * From Permission Where Personcode=? "
            mySqlA = mySqlA & "And Formname=?"
            With mySqlC
                .CommandType = CommandType.Text
                .CommandText = mySqlA
                ' Appending "" turns a Nothing value into an empty string, so the parameter always
                ' has a value.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormname & "")
                .Connection = myConn
                mySqlR = .ExecuteReader
            End With
            mySqlR.Read()
            ' If no Permission row exists for this user and form, the m* flags keep their previous
            ' values and no toolbar button is disabled.
            If mySqlR.HasRows Then
                mCanopen = mySqlR.Item("Canopen")
                mCanadd = mySqlR.Item("Canadd")
                mCanedit = mySqlR.Item("Canedit")
                mCandelete = mySqlR.Item("Candelete")
                mCanprint = mySqlR.Item("Canprint")
                mCandesign = mySqlR.Item("Candesign")
                ' Save stays enabled while either add or edit is allowed, because the same button
                ' both inserts and updates.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Resets the title to add mode from the saved original title.
        Text = SetMode(mFormtext, "Add")
        ' mChkLoop is False while the fields and grid are reset and becomes True only at the end,
        ' so code that checks it can tell a reset is in progress.
        mChkLoop = False
        TxtDocno.Text = ""
        TxtRefdoc.Text = ""
        TxtTimes.Text = Timenow()
        TxtDays.DateTime = DateTime.Now
        TxtApcode.Text = ""
        TxtApname.Text = ""
        TxtApaddr1.Text = ""
        TxtApaddr2.Text = ""
        TxtAptel.Text = ""
        TxtApfax.Text = ""
        ComboRecvtype.SelectedIndex = 0
        ' mySetTax is one-based and the combo index zero-based, e.g. a setting of "2" selects
        ' index 1.
        ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        TxtTaxrate.Value = myTaxrate
        TxtTotalamount.Value = 0D
        TxtReducepercent.Value = 0D
        TxtTotalreduce.Value = 0D
        TxtTotalall.Value = 0D
        TxtTotaltrade.Value = 0D
        TxtTotaltax.Value = 0D
        TxtComments.Text = ""
        SetTemp()
        ' Marks the document number as typed by hand until the auto-run button sets "Y".
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub
    Private Sub SetTemp()
        ' Loads only the rows whose Docno is 'Blank'. This gives a DataTable with the Recvstdetail
        ' columns, so the grid can be bound and edited without loading any real document.
        Dim mySql As String = "Select * From Recvstdetail Where Docno='Blank'"
        Try
            ' A new connection object replaces myConn here, so later routines reuse this object.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            Dim myAdapter As New OleDbDataAdapter(mySql, myConn)
            Dim mydataset As New DataSet
            mydataset.Clear()
            myAdapter.Fill(mydataset, "Recvstdetail")
            GridControl.DataSource = mydataset.Tables("Recvstdetail")
            myConn.Close()
            ' Adds 14 blank entry rows. Text columns start as "" and numeric columns as 0, so the
            ' totals never meet a DBNull cell.
            For mC As Integer = 1 To 14
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            Next
            ' Moves focus back to the first row, since each AddNewRow leaves focus on the row just
            ' added.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' KeyPreview is off while the grid has focus, so Enter and the arrow keys work inside the
        ' grid instead of being turned into Tab by the form's KeyDown.
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Repeats the form's function-key shortcuts because form-level preview is off while the grid
    ''' has focus; Enter and arrows are left to the grid.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Windows.Forms.Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        End If
    End Sub
    Private Sub BtnAdditem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditem.Click
        mChkLoop = False
        ' Two AddNewRow calls followed by deleting the focused row: the first new row is committed
        ' when the second starts, and the still-pending second row is then removed.
        For mC As Integer = 0 To 1
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitempercent"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
        Next
        GridView.DeleteRow(GridView.FocusedRowHandle)
        ' Totals and tax are recomputed after the row change so the footer fields match the grid.
        CalAmount()
        CalTax()
        mChkLoop = True
    End Sub
    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveitem.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
        CalAmount()
        CalTax()
    End Sub
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Text = SetMode(mFormtext, "Add")
        Rundoc()
    End Sub
    Private Sub Rundoc()
        Dim mySqlC As New OleDbCommand
        Dim mySqlR As OleDbDataReader
        Dim mySqlA As String
        ' When the global myRunDoc setting is "N", automatic numbering is off and TxtDocno is left
        ' untouched.
        If myRunDoc = "N" Then Return
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySqlA = "Select * From Docno"
            With mySqlC
                .CommandType = CommandType.Text
                .CommandText = mySqlA
                .Connection = myConn
                mySqlR = .ExecuteReader
            End With
            mySqlR.Read()
            If mySqlR.HasRows Then
                ' The new number is the stored prefix followed by RunDigit of the last run value
                ' plus one; with run value 41, RunDigit receives 42. Only the first Docno row is
                ' read, and the counter is not updated here.
                TxtDocno.Text = mySqlR.Item("Recvstdocref") & RunDigit(mySqlR.Item("Recvstdocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Leaving the number box with any text loads that receipt; an empty box is skipped.
        If TxtDocno.Text.Length > 0 Then ShowRecvst(TxtDocno.Text)
    End Sub
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim myFrmseek As New Frm_seekrecvst
        ' The search dialog opens at a fixed screen position and blocks until closed. Its choice
        ' is then read from the shared myFormParameterStrA and loaded with ShowRecvst.
        myFrmseek.Location = New Point(159, 101)
        myFrmseek.ShowDialog(Me)
        ShowRecvst(myFormParameterStrA)
    End Sub
End Class
