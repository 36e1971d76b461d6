' Lets the user pick one Stitem from the Stcodedetail rows whose Stcode equals the text of
' LabelStcode, so that label must be set before the form loads. Load clears myFormParameterStrA
' and fills the grid through ShowSeekStcount, which uses the shared myConn and myStrConn. F2, a
' grid double-click or ToolStripLabel1 copies the focused row's Stitem into myFormParameterStrA
' and closes the form. F9 or Exit closes it with the value still empty.
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class Frm_seekstcount

    Private Sub Frm_seekstcount_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both send Tab to move focus forward, and Up sends Shift+Tab to move back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Return
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Return
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Return
        End If
        If e.KeyCode = Keys.F2 Then
            myFormParameterStrA = Convert.ToString(GridView.GetFocusedRowCellValue("Stitem"))
            Me.Close()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_seekstcount_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown already turns Enter into a Tab, so marking Enter's KeyPress as handled stops the
        ' character from being processed again.
        If e.KeyChar = ChrW(13) Then e.Handled = True
    End Sub
    Private Sub Frm_seekstcount_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        myFormParameterStrA = ""
        ShowSeekStcount(LabelStcode.Text)
    End Sub
    Private Sub ShowSeekStcount(ByVal SeekCode As String)
        Dim myComm As New System.Data.OleDb.OleDbCommand
        Dim myAdap As OleDb.OleDbDataAdapter
        Dim myDS As DataSet
        Dim mySQL As String
        Dim myReader As OleDbDataReader
        Try
            ' An empty code returns before any connection is opened, so the grid stays unbound.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            With myConn
                ' ConnectionString cannot be changed while the connection is open, so any earlier
                ' open state is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Stcodedetail Where Stcode=? Order by Stitem"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' OleDb binds ? placeholders by position, so the parameter name here is ignored.
                .Parameters.AddWithValue("?", SeekCode)
                myReader = .ExecuteReader
            End With
            ' The reader only checks whether any row matches. It must be closed before the adapter
            ' runs the same command again on this connection. With no match, the grid keeps
            ' whatever data source it had.
            myReader.Read()
            If myReader.HasRows Then
                myReader.Close()
                myAdap = New OleDb.OleDbDataAdapter(myComm)
                myDS = New DataSet
                myAdap.Fill(myDS, "Stcodedetail")
                GridControl.DataSource = myDS.Tables("Stcodedetail")
                myConn.Close()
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
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        myFormParameterStrA = Convert.ToString(GridView.GetFocusedRowCellValue("Stitem"))
        Me.Close()
    End Sub
    Private Sub ToolStripLabel1_Click(sender As Object, e As System.EventArgs) Handles ToolStripLabel1.Click
        myFormParameterStrA = Convert.ToString(GridView.GetFocusedRowCellValue("Stitem"))
        Me.Close()
    End Sub
End Class
