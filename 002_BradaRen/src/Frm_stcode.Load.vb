' Maintains stock code records in a form whose inputs, two grids and toolbar are driven by
' permissions and function keys. On load it sets tooltips, stores the base caption, applies the
' current user's rights from the Permission table and resets the form. ClearText empties every
' field, then calls SetTemp, which binds the item grid and the room stock grid to empty result
' sets and seeds eight rows in each. The routines that query the database share the module-level
' connection myConn, opening it and closing it again within each routine. While a grid has focus,
' form-level key preview is turned off and the grids handle the function keys themselves.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    Private Sub Frm_stcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekgroupcode, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnOpenfile, "เลือกแฟ้ม")
        ToolTip.SetToolTip(BtnAddItem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveItem, "ลบรายการ")
        ToolTip.SetToolTip(BtnSortItem, "เรียงรายการ")
        ' Keeps the caption as designed; ClearText and BtnAutorun rebuild the title from it with
        ' SetMode, so it must be set before ClearText runs.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Runs before the focused control sees the key whenever KeyPreview is True; Enter and Down
    ''' both move to the next control, and Up sends Shift+Tab ("+" means Shift in SendKeys).
    ''' </summary>
    Private Sub Frm_stcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then
            PrintData()
            ' After printing, the current record is reloaded if a code is entered.
            If TxtStcode.Text.Length > 0 Then ShowStcode(TxtStcode.Text)
        End If
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' F12 replaces the caption with whatever SwitchMode returns for the current caption.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub

    Private Sub Frm_stcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into Tab, so the Enter character is swallowed here
        ' rather than passed to the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Looks up the row for the current user code and this form's Name in Permission, and disables
    ''' toolbar items for denied rights; if no row exists, the flags keep their previous values and
    ''' nothing is disabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySQL, myFormName As String
        Dim da As New OleDbCommand
        Dim dr As OleDbDataReader
        myFormName = Me.Name()
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds "?" placeholders by position, not by name, so the two AddWithValue calls
            ' must stay in this order.
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname=?"
            With da
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormName)
                dr = .ExecuteReader()
            End With
            ' HasRows reports whether the query returned any rows at all, independent of Read's
            ' result; only the first row's values are used.
            dr.Read()
            If dr.HasRows Then
                mCanopen = dr("Canopen")
                mCanadd = dr("Canadd")
                mCanedit = dr("Canedit")
                mCandelete = dr("Candelete")
                mCanprint = dr("Canprint")
                mCandesign = dr("Candesign")
                ' Save stays enabled if either adding or editing is allowed.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("มีความผิดพลาด เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Error)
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
        ' mChkLoop is False for the whole reset and is set back to True only at the end.
        mChkLoop = False
        ' Disposing the old image releases its bitmap resources before the reference is dropped.
        If Picture.Image IsNot Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        TxtStcode.Text = ""
        TxtStdes.Text = ""
        TxtStname.Text = ""
        TxtMinquan.Value = 0
        TxtMaxquan.Value = 0
        TxtStgroupcode.Text = ""
        ' SelectedIndex 0 throws if the combo box has no items, so both lists need at least one
        ' entry.
        ComboCuttype.SelectedIndex = 0
        ComboCosttype.SelectedIndex = 0
        TxtStdcost.Value = 0
        TxtStquan.Value = 0
        TxtStcount.Text = ""
        TxtExpdate.Value = 0
        TxtStcomments.Text = ""
        TxtStpictpath.Text = ""
        TxtTotalstquan.Value = 0
        TxtIncomecode.Text = ""
        TabControl.SelectedTab = TabPage1
        SetTemp()
        ' "N" marks the code as typed by hand; BtnAutorun sets "Y" when the code was generated.
        mChkrundoc = "N"
        Me.Text = SetMode(mFormtext, "Add")
        TxtStcode.Focus()
        mChkLoop = True
    End Sub

    Private Sub SetTemp()
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim mySQL As String
        Dim i As Integer

        Try
            ' Replaces the shared connection object with a fresh one built from myStrConn.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            ' Filtering on Stcode 'Blank' yields the table's column layout, so the grid gets the
            ' right columns, plus any rows that happen to have that code.
            mySQL = "Select * From Stcodedetail Where Stcode='Blank'"
            da = New OleDbDataAdapter(mySQL, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Stcodedetail")
            GridControl.DataSource = ds.Tables("Stcodedetail")
            myConn.Close()
            ' Seeds eight item rows numbered "1" to "8", with an empty Usecount and zero for Stcut
            ' and PriceA through PriceE.
            For i = 1 To 8
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), CStr(i))
                GridView.SetFocusedRowCellValue(GridView.Columns("Usecount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("PriceA"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("PriceB"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("PriceC"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("PriceD"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("PriceE"), 0)
            Next
            GridView.MoveFirst()

            mySQL = "Select * From Stcoderoom Where Stcode='Blank'"
            da = New OleDbDataAdapter(mySQL, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Stcoderoom")
            GridControlRoomstock.DataSource = ds.Tables("Stcoderoom")
            myConn.Close()
            ' The room grid is seeded the same way: eight rows with an empty Roomcode and a
            ' quantity of 0.
            For i = 1 To 8
                GridViewRoomstock.AddNewRow()
                GridViewRoomstock.SetFocusedRowCellValue(GridViewRoomstock.Columns("Roomcode"), "")
                GridViewRoomstock.SetFocusedRowCellValue(GridViewRoomstock.Columns("Roomstquan"), 0)
            Next
            GridViewRoomstock.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Turns off form key preview so the form's Enter-to-Tab handling doesn't act while the
        ' grid is being edited; the grid KeyDown handlers take over the function keys.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        ' Restores form-level key handling once the grid is left.
        KeyPreview = True

    End Sub

    ''' <summary>
    ''' Mirrors the form's function keys while preview is off, except that F5 doesn't reload the
    ''' record; Escape moves focus back to TxtStcode.
    ''' </summary>
    Private Sub GridControl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridControl.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.Escape Then TxtStcode.Focus()

    End Sub

    Private Sub GridViewRoomstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRoomstock.KeyDown
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.Escape Then TxtStcode.Focus()
    End Sub

    ''' <summary>
    ''' Every pass writes to the same focused row, so the new row ends up with the values from the
    ''' last pass, where Stitem is GridView.RowCount.
    ''' </summary>
    Private Sub BtnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItem.Click
        Dim i As Integer
        GridView.AddNewRow()
        For i = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), CStr(i))
            GridView.SetFocusedRowCellValue(GridView.Columns("Usecount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("PriceA"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("PriceB"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("PriceC"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("PriceD"), 0)
            GridView.SetFocusedRowCellValue(GridView.Columns("PriceE"), 0)
        Next

    End Sub

    Private Sub BtnRemoveItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveItem.Click
        ' The Stitem text is converted to Integer; the row numbered 1 can't be removed.
        Dim myItem As Integer = GridView.GetFocusedRowCellValue("Stitem").ToString
        If myItem = 1 Then Exit Sub
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    ''' <summary>
    ''' Renumbers the rows in display order, so items 1, 2, 4 after a removal become 1, 2, 3.
    ''' </summary>
    Private Sub BtnSortItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSortItem.Click
        Dim i As Integer
        GridView.MoveFirst()
        For i = 1 To GridView.RowCount
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), CStr(i))
            GridView.MoveNext()
        Next

    End Sub


    Private Sub BtnOpenfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfile.Click

        ' Description and pattern come in pairs separated by "|"; FilterIndex is 1-based, so 1
        ' selects the jpg filter.
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|" & _
                                "Gif files(*.gif)|*.gif|All files (*.*)|*.*"

        OpenFileDialog.FilterIndex = 1

        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub
        TxtStpictpath.Text = OpenFileDialog.FileName
        If TxtStpictpath.TextLength > 0 Then
            ' ShowImageFile is given the picture box and the chosen path.
            ShowImageFile(Picture, TxtStpictpath.Text)
        End If

    End Sub

    ''' <summary>
    ''' Switches to Add mode and marks the code as generated before Rundoc fills TxtStcode.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
        TxtStcode.Focus()
    End Sub

    Private Sub Rundoc()
        Dim mySQL As String
        Dim da As New OleDbCommand
        Dim dr As OleDbDataReader
        ' Numbering is skipped entirely when the myRunDoc setting is "N", and TxtStcode keeps its
        ' text.
        If myRunDoc = "N" Then Exit Sub
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Docno"
            With da
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                dr = .ExecuteReader()
            End With
            dr.Read()
            If dr.HasRows Then
                ' The new code is the Stcoderef prefix followed by RunDigit applied to the stored
                ' Stcoderun plus one; with a stored run of 41, RunDigit receives 42. Docno is only
                ' read here, not updated.
                TxtStcode.Text = dr("Stcoderef") & RunDigit(dr("Stcoderun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtStcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtStcode.Leave
        ' Leaving a non-empty code box loads that stock code through ShowStcode.
        If TxtStcode.Text.Length > 0 Then ShowStcode(TxtStcode.Text)
    End Sub

End Class
