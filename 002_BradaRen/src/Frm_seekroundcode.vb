' A lookup form that searches the Roundcode table and hands the chosen code back to the caller. It
' filters on one of three columns, picked by a radio button, using a substring match and shows the
' rows in a grid. Loading the form empties the shared result myFormParameterStrA and searches at
' once when mySeekauto is "Y". Double-clicking a row stores its Roundcode in that field and closes
' the form. Each search closes and reopens the shared connection held in myModule.
Imports System.Data.OleDb
Public Class Frm_seekroundcode

    Private Sub Frm_seekroundcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both send Tab, so the keyboard moves forward through fields, and Up sends
        ' Shift+Tab to move back.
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

    Private Sub Frm_seekroundcode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character that KeyDown already turned into a Tab, so the focused
        ' control does not also act on it.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seekroundcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Closing without picking a row leaves the caller an empty result.
        myFormParameterStrA = ""
        If mySeekauto = "Y" Then
            Call SeekData()
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Dim myAdapter As OleDbDataAdapter
        Dim myDataset As DataSet
        Dim mySQLstr As String
        Dim myConn As OleDbConnection

        ' The checked radio button decides which column the positional OleDb parameter ? is
        ' compared against.
        If RadioButton1.Checked = True Then
            mySQLstr = "Select * From Roundcode Where Roundcode Like ? Order By Roundcode"
        End If

        If RadioButton2.Checked = True Then
            mySQLstr = "Select * From Roundcode  Where Roundbegin Like ? Order By Roundcode"
        End If

        If RadioButton3.Checked = True Then
            mySQLstr = "Select * From Roundcode  Where Roundend Like ? Order By Roundcode"
        End If

        Try
            myConn = myModule.myConn
            ' The shared connection is reset with the module's connection string before each
            ' query.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myModule.myStrConn
            myConn.Open()
            myConn = Nothing

            myAdapter = New OleDbDataAdapter(mySQLstr, myModule.myConn)
            ' Wrapping the text in % makes it match anywhere, so "12" finds "A123", and empty text
            ' becomes "%%", which matches every row.
            myAdapter.SelectCommand.Parameters.AddWithValue("?", "%" & TxtSeek.Text & "%")
            myDataset = New DataSet()
            myAdapter.Fill(myDataset, "Roundcode")
            Me.GridControl.DataSource = myDataset.Tables("Roundcode")

            myModule.myConn.Close()

        Catch myerror As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myerror.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()

        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        RadioButton1.Checked = True
        TxtSeek.Text = ""
        TxtSeek.Visible = True
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' A double-click with no focused row, or no Roundcode value, does nothing.
        If GridView.GetFocusedRowCellValue("Roundcode") Is Nothing Then Exit Sub
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Roundcode").ToString
        Me.Close()
    End Sub
End Class
