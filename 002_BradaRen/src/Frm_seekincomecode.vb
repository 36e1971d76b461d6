' Lookup form that searches the Incomecode table by description or by code and passes the chosen
' code back through the shared myFormParameterStrA. Load empties that shared value and runs the
' search at once when mySeekauto is "Y"; F7 or the Seek button also search. Double-clicking a grid
' row stores its Incomecode and closes the form, so a caller that reads myFormParameterStrA after
' the form closes sees an empty string if no row was picked. Enter and Down move focus forward, Up
' moves it back, F4 clears and F9 closes.
Imports System.Data.OleDb
Public Class Frm_seekincomecode

    Private Sub Frm_seekincomecode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myFormParameterStrA = ""

        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    Private Sub Frm_seekincomecode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    Private Sub Frm_seekincomecode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into a Tab in KeyDown, so it is marked handled here to keep it
        ' from also reaching the focused control as a character.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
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
        Dim mySqlStrA As String = Nothing
        If RadioButton1.Checked = True Then
            mySqlStrA = "Select * From Incomecode Where Incomedes Like ? Order By Incomecode"
        End If

        ' This check runs second, so the code search would win if both buttons were checked.
        If RadioButton2.Checked = True Then
            mySqlStrA = "Select * From Incomecode Where Incomecode Like ? Order By Incomecode"
        End If

        Try

            With myConn
                ' The shared connection is closed first because an OleDb connection's
                ' ConnectionString cannot be changed while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim dataAdapter = New OleDb.OleDbDataAdapter(mySqlStrA, myConn)
            ' OleDb binds ? placeholders by position, so the "@seek" name is not used for
            ' matching. Typing "ab" sends "%ab%", which matches any value containing ab. Empty
            ' text sends "%%", which matches every non-null value.
            dataAdapter.SelectCommand.Parameters.AddWithValue("@seek", "%" & TxtSeek.Text & "%")
            Dim Dscustomer As New DataSet
            dataAdapter.Fill(Dscustomer, "Incomecode")
            ' Each search binds a new table, replacing the previous results.
            GridControl.DataSource = Dscustomer.Tables("Incomecode")


            myConn.Close() 'ปิดการเชื่อมโยงกับฐานข้อมูล

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) 'แสดงข้อความ
            myConn.Close() 'ปิดการเชื่อมโยงกับฐานข้อมูล
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim myCellValue As Object = GridView.GetFocusedRowCellValue("Incomecode")
        ' With no value for the focused row, the form stays open and the shared value stays empty.
        If myCellValue Is Nothing Then Exit Sub
        myFormParameterStrA = myCellValue.ToString
        Me.Close()
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
