Imports System.Data.OleDb
Public Class Frm_seekstgroupcode

    Private Sub Frm_seekstgroupcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ล้างค่าที่ส่งกลับ ปิดหน้าจอโดยไม่เลือกจะได้ค่าว่าง
        myFormParameterStrA = ""

        ' A shared flag of "Y" makes the form search as soon as it loads.
        If mySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    ''' <summary>
    ''' Enter and Down go forward and Up goes back through the controls. F4 clears, F7 searches and
    ''' F9 closes without a choice.
    ''' </summary>
    Private Sub Frm_seekstgroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
    Private Sub Frm_seekstgroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled because KeyDown already acted on the key.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Puts back an empty search on the description option, with focus on it.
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
        Dim mySqlStrA As String = Nothing
        If RadioButton1.Checked = True Then
            ' RadioButton1 tests Stgroupdes and RadioButton2 tests Stgroupcode. The order is
            ' always by Stgroupcode.
            mySqlStrA = "Select * From Stgroupcode Where Stgroupdes Like ? Order By Stgroupcode"
        End If

        If RadioButton2.Checked = True Then
            mySqlStrA = "Select * From Stgroupcode Where Stgroupcode Like ? Order By Stgroupcode"
        End If

        Try

            With myConn
                ' The shared connection has to be closed before ConnectionString can be
                ' reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim dataAdapter = New OleDb.OleDbDataAdapter(mySqlStrA, myConn)
            ' The % wildcards let the text match at any position: "1" becomes "%1%", matching "1",
            ' "10" and "21". An empty box gives "%%".
            dataAdapter.SelectCommand.Parameters.AddWithValue("@seek", "%" & TxtSeek.Text & "%")
            Dim Dscustomer As New DataSet
            dataAdapter.Fill(Dscustomer, "Stgroupcode")
            GridControl.DataSource = Dscustomer.Tables("Stgroupcode")


            ' Fill leaves a connection open if it was open before the call, so it is closed here.
            myConn.Close() 'ปิดการเชื่อมโยงกับฐานข้อมูล

        Catch ex As Exception
            ' The failure message is shown and the connection closed, so the next search reopens
            ' it.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) 'แสดงข้อความ
            myConn.Close() 'ปิดการเชื่อมโยงกับฐานข้อมูล
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Returns nothing and keeps the form open when the focused row has no Stgroupcode value.
        If GridView.GetFocusedRowCellValue("Stgroupcode") Is Nothing Then Exit Sub
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Stgroupcode").ToString
        Me.Close()
    End Sub


    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
