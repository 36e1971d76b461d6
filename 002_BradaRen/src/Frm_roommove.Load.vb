' Sets up and runs the room-move form. On load it sets button tooltips, reads the current user's
' rights for this form, and resets the entry fields and grid. Each database step sets the shared
' connection myConn from myStrConn, opens it, and closes it again. ClearText is the common reset
' path, used by load, the Clear button and F4, and it rebuilds the grid through SetTemp.
' Form-level shortcut keys depend on KeyPreview, which the grid's focus handlers turn off while
' the grid has focus and back on when it leaves.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_roommove
    Inherits System.Windows.Forms.Form

#Region "Control Key "
    ''' <summary>
    ''' Permissions are read before ClearText, so ToolStripAdd is already disabled for users without
    ''' add rights when the blank form first appears.
    ''' </summary>
    Private Sub Frm_roommove_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekSale, "ค้นหาเลขที่เอกสารการขายห้องพัก")
        ToolTip.SetToolTip(BtnAddroom, "เลือกรหัสห้องพักที่ต้องการแยก")
        ToolTip.SetToolTip(BtnRuntax, "รันเลขที่ใบเสร็จ")
        ToolTip.SetToolTip(BtnAutorun, "รันเลขที่เอกสาร")
        CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Runs only while KeyPreview is True. Enter and Down move to the next control, Up moves to the
    ''' previous one, F2 saves through AddData, F4 clears and F9 closes the form.
    ''' </summary>
    Private Sub Frm_roommove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        If e.KeyCode = Keys.F2 Then
            Call AddData()
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_roommove_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has already turned the key into Tab, so the
        ' focused control does not also act on it.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Permission"
    ''' <summary>
    ''' Looks up a Permission row for the current user code and this form's Name. With no matching
    ''' row, the rights flags and the toolbar keep their present state.
    ''' </summary>
    Private Sub CleckPermission()
        Dim myCmd As New OleDb.OleDbCommand
        Dim mySql As String = Me.Name
        Dim mySqlP As String
        Dim myDr As OleDb.OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '------------------------------------------------------
            mySqlP = "Select * From Permission Where Personcode=? "
            mySqlP = mySqlP & "And Formname=?"
            '-----------------------------------------------------
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySqlP
                .Connection = myConn
                ' OleDb binds ? placeholders by position, so these two AddWithValue calls must
                ' stay in the same order as Personcode and Formname in the SQL.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mySql)
                myDr = .ExecuteReader()
            End With
            '-----------------------------------------------------
            myDr.Read()
            If myDr.HasRows = True Then
                ' CType to Boolean fails on a DBNull value, which sends control to the Catch,
                ' where the connection is closed.
                mCanopen = CType(myDr.Item("Canopen"), Boolean)
                mCanadd = CType(myDr.Item("Canadd"), Boolean)
                If mCanadd = False Then ToolStripAdd.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Main System"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        TxtDocno.Text = ""
        TxtDocrun.Text = ""
        TxtTaxdoc.Text = ""
        TxtRoomcode.Text = ""
        TxtRoomtypedes.Text = ""
        ' SetTemp rebinds the grid to a new data set, so any rows typed before the clear are
        ' dropped.
        Call SetTemp()
        TxtDocno.Focus()
    End Sub
    Private Sub SetTemp()
        Dim myDa As OleDb.OleDbDataAdapter
        Dim myDs As DataSet
        ' The Docno filter is used to give the grid the Saledetail column layout, and a new data
        ' set is built on each call.
        Dim mySql As String = "Select * From Saledetail Where Docno='Blank'"
        Dim X As Integer
        Try
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            myDa = New OleDb.OleDbDataAdapter(mySql, myConn)
            myDs = New DataSet
            myDs.Clear()
            myDa.Fill(myDs, "Saledetail")
            GridControl.DataSource = myDs.Tables("Saledetail")
            myConn.Close()
            ' 0 To 16 is inclusive, so 17 blank rows are added. Each gets price type A, ABF N and
            ' zero amounts, so later code reads numbers rather than empty cells.
            For X = 0 To 16
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roompricetype"), "A")
                GridView.SetFocusedRowCellValue(GridView.Columns("ABF"), "N")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Night"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stamount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcostamount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Saleamount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Totalpax"), 0.0)
            Next X
            ' Leaves the first blank row focused, ready for entry.
            GridView.MoveFirst()
            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Turning KeyPreview off lets Enter and the arrow keys reach the grid's own editor instead of
    ''' being turned into Tab by the form.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Returns True when the focused row of GridView1 has a non-empty Roomcode and
    ''' LocateRowByMultipleValues, searching the Roomcode column from row 0, returns a handle of 0
    ''' or more. An empty code or a negative handle gives False. For example, code 101 found at
    ''' handle 3 gives True.
    ''' </summary>
    Private Function CheckDupRoom() As Boolean
        Dim rowidx As Integer = Me.GridView1.FocusedRowHandle
        Try
            Dim cols() As GridColumn = New GridColumn() {Roomcode}
            Dim vals() As Object = New Object() {CStr(Me.GridView1.GetFocusedRowCellValue("Roomcode"))}
            Dim rowHandle As Integer, a As Integer
            a = GridView1.RowCount
            rowHandle = LocateRowByMultipleValues(GridView1, cols, vals, 0)
            If Me.GridView1.GetFocusedRowCellValue("Roomcode") <> "" Then
                If (rowHandle < 0) Then
                    Dim strMsg As String = rowidx
                    Return False
                Else
                    Dim strMsg As String = rowidx
                    Return True
                End If
            Else
                Return False
            End If
        Finally
            ' Restores the row focus the search may have moved, and leaves KeyPreview off because
            ' the grid is still being edited.
            Me.GridView1.FocusedRowHandle = rowidx
            KeyPreview = False
        End Try
    End Function
#End Region

End Class
