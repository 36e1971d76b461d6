' Works as a lookup dialog that searches the Apcode table by name or by code and hands back the
' chosen code. The result goes in the shared myFormParameterStrA. Load resets it to empty, so it
' stays empty unless a grid row is double-clicked. SeekData fills the grid through the shared
' connection myConn and also runs at load when mySeekauto is "Y".
Imports System.Data.OleDb

Public Class Frm_seekapcode

    Private Sub Frm_seekapcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down step forward through the controls like Tab, and Up steps back with
        ' Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekapcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled
        ' and does not also reach the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtSeek.Text = ""
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Dim myDateAdap As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim mySearch As String
        If RadioButton1.Checked = True Then
            mySearch = "Select * From Apcode Where Apname Like ? Order By Apcode"
        End If
        If RadioButton2.Checked = True Then
            mySearch = "Select * From Apcode Where Apcode Like ? Order By Apcode"
        End If
        ' The shared connection is closed and reopened with myStrConn so each search starts from a
        ' fresh open state.
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myDateAdap = New OleDbDataAdapter(mySearch, myConn)
            ' OleDb binds the ? by position, not by name. The text is wrapped for a substring
            ' match, so "AB" becomes "%AB%", and empty text becomes "%%".
            myDateAdap.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            myDataSet = New DataSet
            myDateAdap.Fill(myDataSet, "Apcode")
            GridControl.DataSource = myDataSet.Tables("Apcode")
            myConn.Close()
        Catch myExcept As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + myExcept.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' A double-click with no Apcode value leaves the result empty and keeps the dialog open.
        If GridView.GetFocusedRowCellValue("Apcode") Is Nothing Then Exit Sub
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Apcode").ToString
        Me.Close()
    End Sub

    Private Sub Frm_seekapcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then SeekData()
    End Sub

End Class
