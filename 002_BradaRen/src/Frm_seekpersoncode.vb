Imports System.Data.OleDb

Public Class Frm_seekpersoncode

    ''' <summary>
    ''' Enter and Down move to the next control through a sent Tab, and Up moves back through
    ''' Shift+Tab. F4 clears, F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_seekpersoncode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Frm_seekpersoncode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Stops the Enter character after KeyDown has already turned the key into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Closing here keeps the return value empty as set in Load.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Used by F4 and the Clear menu item: empty text, first option checked and focused.
    ''' </summary>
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
        ' RadioButton1 searches Personname rather than a description column, and RadioButton2
        ' searches Personcode.
        If RadioButton1.Checked = True Then
            mySearch = "Select * From Personcode Where Personname Like ? Order By Personcode"
        End If
        If RadioButton2.Checked = True Then
            mySearch = "Select * From Personcode Where Personcode Like ? Order By Personcode"
        End If
        Try
            With myConn
                ' ConnectionString can only be set on a closed connection, so an open one is
                ' closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myDateAdap = New OleDbDataAdapter(mySearch, myConn)
            ' The text is placed between % wildcards and bound to the ? by position. "Som" becomes
            ' "%Som%" and matches any name containing it.
            myDateAdap.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            myDataSet = New DataSet
            myDateAdap.Fill(myDataSet, "Personcode")
            GridControl.DataSource = myDataSet.Tables("Personcode")
            ' The explicit Close is needed because Fill leaves an opened connection open.
            myConn.Close()
        Catch myExcept As Exception
            ' Shows the reason with an exclamation icon and closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " + myExcept.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Without a focused Personcode value nothing is returned and the form stays open.
        If GridView.GetFocusedRowCellValue("Personcode") Is Nothing Then Exit Sub
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Personcode").ToString
        Me.Close()
    End Sub

    Private Sub Frm_seekpersoncode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ล้างค่าที่ส่งกลับ ปิดหน้าจอโดยไม่เลือกจะได้ค่าว่าง
        myFormParameterStrA = ""
        ' Runs the search straight after clearing the return value when the shared flag is "Y".
        If mySeekauto = "Y" Then SeekData()
    End Sub

End Class
