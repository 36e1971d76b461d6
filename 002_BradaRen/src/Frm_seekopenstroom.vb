' Provides a search dialog over the Openstroomhead header records. The user searches by a date
' range, by document number or by person name, and the matches are bound to the grid.
' Double-clicking a row writes its Docno into the shared myFormParameterStrA and closes the
' dialog. Load first empties that value, so the caller receives an empty string when nothing is
' picked. When mySeekauto is "Y", the search runs as soon as the dialog opens.
Imports System.Data.OleDb
Public Class Frm_seekopenstroom

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Date.Now : TxtEndday.DateTime = Date.Now
        ' If RadioButton1 was already checked, setting it again raises no CheckedChanged, so the
        ' date-mode visibility is applied here directly.
        LabelBegin.Visible = True : LabelEnd.Visible = True : TxtBeginday.Visible = True : TxtEndday.Visible = True : TxtSeek.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        LabelBegin.Visible = True : LabelEnd.Visible = True : TxtBeginday.Visible = True : TxtEndday.Visible = True : TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = False : LabelEnd.Visible = False : TxtBeginday.Visible = False : TxtEndday.Visible = False : TxtSeek.Visible = True
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False : LabelEnd.Visible = False : TxtBeginday.Visible = False : TxtEndday.Visible = False : TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub

    Private Sub SeekData()
        Dim myDs As DataSet = Nothing
        Dim myDatas As String = Nothing
        Dim mySeekText As String = Nothing
        If RadioButton1.Checked Then : myDatas = "Select * From Openstroomhead  Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        ' The raw text is used as the Like pattern, so the user must type any wildcards; "A1"
        ' matches only the exact Docno "A1".
        If RadioButton2.Checked Then : myDatas = "Select * From Openstroomhead  Where Docno Like ? Order By Days,Docno" : mySeekText = TxtSeek.Text
        End If
        ' The name is wrapped in wildcards, so "som" matches any Personname containing "som".
        If RadioButton3.Checked Then : myDatas = "Select * From Openstroomhead  Where Personname Like ? Order By Days,Docno" : mySeekText = "%" & TxtSeek.Text & "%"
        End If
        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then : myDs.Clear() : myConn.Close()
            End If
            myConn.Open()
            Dim myDa As New OleDbDataAdapter(myDatas, myConn)
            ' OleDb parameters are positional, so this single value fills the one ? placeholder
            ' and the name "@Seek" has no effect on matching.
            If mySeekText IsNot Nothing Then myDa.SelectCommand.Parameters.AddWithValue("@Seek", mySeekText)
            myDs = New DataSet
            myDa.Fill(myDs, "Openstroomhead")
            ' Each search builds a new DataSet, so the grid shows only the latest results.
            GridControl.DataSource = myDs.Tables("Openstroomhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Dim myDocno As Object = GridView.GetFocusedRowCellValue("Docno")
        ' If no Docno value is returned, the dialog stays open and the shared value stays empty.
        If myDocno Is Nothing Then Exit Sub
        myFormParameterStrA = myDocno.ToString()
        Me.Close()
    End Sub

    Private Sub Frm_seekopenstroom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then
            SeekData()
        End If
    End Sub

    Private Sub Frm_seekopenstroom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back. F4, F7 and F9 mirror the clear,
        ' search and exit actions.
        If e.KeyCode = Keys.Enter Then : SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then : SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then : SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then : ClearText()
        ElseIf e.KeyCode = Keys.F7 Then : SeekData()
        ElseIf e.KeyCode = Keys.F9 Then : Me.Close()
        End If
    End Sub

    Private Sub Frm_seekopenstroom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking carriage return as handled stops the Enter character from being processed
        ' further once KeyDown has already turned it into a Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

End Class
