' Code-behind for the room transfer form's load, keyboard handling, permission check and grid
' reset. Loading sets tooltips, reads the user's permission row, then clears the inputs, which
' rebinds the grid to a fresh blank detail table. Form-level keys drive navigation and actions,
' but only while KeyPreview is on, so the grid's focus events switch it off and on. The shared
' connection myConn is reopened and closed inside each database routine, so no open connection is
' carried between calls.
Imports Stimulsoft.Report
Imports Stimulsoft.Base.Drawing
Imports Stimulsoft.Report.Dictionary
Imports System.Windows.Forms.DialogResult
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_roomtrans
    Inherits System.Windows.Forms.Form

    Private Sub Frm_roomtrans_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekSale, "ค้นหาเลขที่เอกสารการขายห้องพัก")
        ToolTip.SetToolTip(BtnAddroom, "เลือกรหัสห้องพักต้นทาง")
        ToolTip.SetToolTip(BtnSeekroom, "เลือกรหัสห้องพักปลายทาง")
        ' The permission check runs before ClearText, so the add button is already set when the
        ' blank grid appears.
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub Frm_roomtrans_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both send Tab and Up sends Shift+Tab, giving field-to-field movement. F2
        ' adds, F4 clears and F9 closes.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call AddData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_roomtrans_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the Enter character handled stops it reaching the focused control after KeyDown
        ' has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True 'ปิดการใช้ค่าเดิม Enter จะเท่ากับ Tab
    End Sub

    Private Sub CleckPermission()
        Dim myCmd As OleDbCommand = New OleDbCommand
        Dim mName As String = Me.Name
        Dim myStr As String
        Dim myRead As OleDb.OleDbDataReader

        Try
            ' An already open connection is closed before the connection string is reassigned,
            ' since it cannot be changed while open.
            With myConn
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds ? placeholders by position, so the parameters must be added in this
            ' order: person code first, then form name.
            myStr = "Select * From Permission Where Personcode=? "
            myStr = myStr & "And Formname=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                ' Appending an empty string turns a Nothing user code into an empty string.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mName)
                .Connection = myConn
                myRead = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is no match, mCanopen and mCanadd keep
            ' their earlier values.
            myRead.Read()
            If myRead.HasRows Then
                mCanopen = CBool(myRead("Canopen"))
                mCanadd = CBool(myRead("Canadd"))
                If mCanadd = False Then ToolStripAdd.Enabled = False
                If mCanopen = False Then Call myConn.Close()
            End If
            Call myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Call myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        TxtDocno.Text = ""
        TxtRoomAfter.Text = ""
        TxtRoomAfterdes.Text = ""
        TxtRoomBefore.Text = ""
        TxtRoomBeforedes.Text = ""
        Call SetTemp()
        TxtDocno.Focus()

    End Sub

    ''' <summary>
    ''' Rebinds the grid to the Saledetail rows whose Docno is 'Blank', then appends blank rows with
    ''' default values so the grid opens with editable lines.
    ''' </summary>
    Private Sub SetTemp()
        Dim adapter As OleDbDataAdapter
        Dim ds As DataSet
        Dim i As Integer
        Dim mStr As String = "Select * From Saledetail Where Docno='Blank'"
        Try
            ' A new connection object replaces the shared one here, so later routines use this
            ' instance.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            adapter = New OleDbDataAdapter(mStr, myConn)
            ds = New DataSet
            With ds
                .Clear()
                adapter.Fill(ds, "Saledetail")
            End With
            GridControl.DataSource = ds.Tables("Saledetail")
            myConn.Close()
            ' The loop runs from 0 to 16 inclusive, which adds 17 rows. Each new row gets its
            ' focused cells set: empty codes, price type "A", ABF "N" and zero amounts.
            For i = 0 To 16
                With GridView
                    .AddNewRow()
                    .SetFocusedRowCellValue(.Columns("Roomcode"), "")
                    .SetFocusedRowCellValue(.Columns("Roomtypecode"), "")
                    .SetFocusedRowCellValue(.Columns("Roomtypedes"), "")
                    .SetFocusedRowCellValue(.Columns("Roompricetype"), "A")
                    .SetFocusedRowCellValue(.Columns("ABF"), "N")
                    .SetFocusedRowCellValue(.Columns("Roomprice"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Roombfprice"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Price"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Night"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Roomamount"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Stamount"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Stcostamount"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Saleamount"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Roomcost"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Bfcost"), 0.0)
                    .SetFocusedRowCellValue(.Columns("Totalpax"), 0.0)
                End With
            Next
            ' Moving to the first row leaves the cursor on the top blank line after the rows are
            ' added.
            With GridView
                .MoveFirst()
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Call myConn.Close()
        End Try

    End Sub

    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridView.GotFocus
        ' Turning KeyPreview off while the grid has focus lets Enter and the arrow keys reach the
        ' grid instead of being turned into Tab by the form.
        Me.KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles GridView.LostFocus
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' Searches GridView1 for the focused row's room code and returns True when the helper gives a
    ''' row index of zero or more, and False when it gives a negative one. If the room code is
    ''' empty, no Return runs and the function yields Boolean's default, False.
    ''' </summary>
    Private Function CheckDupRoom() As Boolean
        Dim myRowhandle As Integer = GridView1.FocusedRowHandle
        Dim myColumns As GridColumn()
        Dim myRowStr As String
        Dim myStr As String
        Dim myrow As Integer
        Dim myFind As Object()
        Try
            Dim i As Integer = GridView1.RowCount
            myColumns = New GridColumn() {Roomcode}
            myStr = GridView1.GetFocusedRowCellValue("Roomcode")
            myFind = New Object() {myStr}
            myrow = LocateRowByMultipleValues(GridView1, myColumns, myFind, 0)

            If GridView1.GetFocusedRowCellValue("Roomcode") <> "" Then
                If myrow < 0 Then
                    myRowStr = CStr(myRowhandle)
                    Return False
                Else
                    myRowStr = CStr(myRowhandle)
                    Return True
                End If
            End If
        Finally
            ' The Finally block puts focus back on the original row after the search and leaves
            ' KeyPreview off, because focus stays within the grid.
            GridView1.FocusedRowHandle = myRowhandle
            Me.KeyPreview = False
        End Try
    End Function

    ''' <summary>
    ''' The toolbar button and F2 both call the same AddData routine.
    ''' </summary>
    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        Call AddData()

    End Sub

End Class
