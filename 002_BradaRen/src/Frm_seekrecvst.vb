' Lets the user search Recvsthead records by a date range, by a prefix of Apname or by a prefix of
' Docno, and shows the results in a grid. On load it clears the shared result variable, resets the
' controls to date mode and searches at once when MySeekauto is "Y". Double-clicking a row stores
' its Docno in MyFormParameterStrA and closes the form, so the caller can read the chosen document
' number.
Imports System.Data.OleDb
Public Class Frm_seekrecvst
    Private Sub Frm_seekrecv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move to the next control through a simulated Tab, and Up moves back
        ' through Shift+Tab. F4 resets the form, F7 searches and F9 closes it.
        Dim _Key As Integer = e.KeyCode
        If _Key = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf _Key = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf _Key = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf _Key = Keys.F4 Then
            ClearText()
        ElseIf _Key = Keys.F7 Then
            SeekData()
        ElseIf _Key = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekrecv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled
        ' and is not also processed as typed input.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_seekrecv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Cleared first, so closing the form without a double-click hands back an empty string.
        MyFormParameterStrA = ""
        ClearText()
        ' After ClearText, an automatic search covers only today, because both dates are set to
        ' now.
        If MySeekauto = "Y" Then
            SeekData()
        End If

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Resets to date-range mode with today as both ends and hides the text search box.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' ClearText sets Checked in code, so it repeats these visibility settings itself.
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    Private Sub SeekData()
        Dim myAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet = Nothing
        Dim MySeekText As String
        Dim MySeekValue As String = Nothing
        ' The checked radio button picks the query. In date mode the dates go into the SQL text
        ' through SeekDate and no parameter is used.
        If RadioButton1.Checked = True Then
            MySeekText = "Select * From Recvsthead " & _
            " Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton2.Checked = True Then
            MySeekText = "Select * From Recvsthead " & _
            " Where Apname Like ? Order By Days,Docno"
            ' Prefix match: typing "AB" sends "AB%", which matches values that start with AB.
            MySeekValue = TxtSeek.Text & "%"
        End If
        If RadioButton3.Checked = True Then
            MySeekText = "Select * From Recvsthead " & _
            " Where Docno Like ? Order By Days,Docno"
            MySeekValue = TxtSeek.Text & "%"
        End If

        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myDataSet.Clear()
                myConn.Close()
            End If
            myConn.Open()
            myAdapter = New OleDbDataAdapter(MySeekText, myConn)
            ' Only the Apname and Docno modes set MySeekValue. OleDb binds the single ? by
            ' position, so "@Seek" is only a label.
            If MySeekValue IsNot Nothing Then
                myAdapter.SelectCommand.Parameters.AddWithValue("@Seek", MySeekValue)
            End If
            myDataSet = New DataSet()
            myAdapter.Fill(myDataSet, "Recvsthead")
            ' The grid is bound to the table named in Fill, so both names must stay the same.
            GridControl.DataSource = myDataSet.Tables("Recvsthead")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Does nothing when no row is focused or its Docno value is Nothing.
        If GridView.GetFocusedRowCellValue("Docno") Is Nothing Then
            Exit Sub
        End If
        MyFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString
        Me.Close()
    End Sub
End Class
