' Lets the user search the Stcodehead table and pick one Stcode, which is handed back through the
' shared variable myFormParameterStrA. Enter, Down and Up move focus like Tab and Shift+Tab, while
' F4, F7 and F9 clear the criteria, run the search and close the form. SeekData builds a query
' from the condition combo and the two radio buttons, reopens the shared connection myConn and
' binds the results to the grid. Load clears the return value and may search at once when
' mySeekauto is "Y". A double-click on a grid row stores that row's Stcode and closes the form.
Imports System.Data.OleDb
Public Class Frm_seekstcode

    Private Sub Frm_seekstcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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

    Private Sub Frm_seekstcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already become a Tab in KeyDown, so its character is marked handled and never
        ' reaches the focused control.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtSeek.Text = ""
        ' Index 0 restores the condition whose leading "1" makes SeekData search Stdes.
        ComboCond.SelectedIndex = 0
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim strSql As String
        Try
            ' Only the first character of the combo text matters: "1" with RadioButton1 searches
            ' Stdes, any other with RadioButton1 searches Stname, and RadioButton2 always searches
            ' Stcode.
            If Mid(ComboCond.Text, 1, 1) = "1" Then
                If RadioButton1.Checked = True Then
                    strSql = "Select * From Stcodehead Where Stdes Like ? Order By Stcode"
                End If
                If RadioButton2.Checked = True Then
                    strSql = "Select * From Stcodehead Where Stcode Like ? Order By Stcode"
                End If
            Else
                If RadioButton1.Checked = True Then
                    strSql = "Select * From Stcodehead Where Stname Like ? Order By Stcode"
                End If
                If RadioButton2.Checked = True Then
                    strSql = "Select * From Stcodehead Where Stcode Like ? Order By Stcode"

                End If
            End If

            With myConn
                ' The connection must be closed before its connection string can be reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim daStcodehead As New OleDbDataAdapter(strSql, myConn)
            ' OleDb binds the ? placeholder by position, so the name is not used; "AB" becomes
            ' "%AB%" and matches any value containing AB.
            daStcodehead.SelectCommand.Parameters.AddWithValue("@Seek", "%" & TxtSeek.Text & "%")
            Dim DsStcodehead As New DataSet()

            daStcodehead.Fill(DsStcodehead, "Stcodehead")
            GridControl.DataSource = DsStcodehead.Tables("Stcodehead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub Frm_seekstcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared first so a caller sees an empty string if the form closes without a row being
        ' picked.
        myFormParameterStrA = ""
        ComboCond.SelectedIndex = 0
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim focusedCode As Object = GridView.GetFocusedRowCellValue("Stcode")
        ' No focused row gives Nothing, which leaves the return value empty.
        If focusedCode IsNot Nothing Then
            myFormParameterStrA = focusedCode.ToString
        End If
        Me.Close()
    End Sub

    Private Sub ComboStgroupcode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SeekData()

    End Sub

End Class
