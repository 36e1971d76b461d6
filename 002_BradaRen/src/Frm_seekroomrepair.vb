' A lookup dialog that searches room repair header records in the Roomrepairhead table and hands
' one document number back to the rest of the program. A radio button picks the search mode: a
' date range, a name prefix or a document-number prefix. SeekData builds the matching query, fills
' a new DataSet and binds the table to the grid. Double-clicking a row stores its Docno in the
' shared myFormParameterStrA and closes the form. Load empties that variable first, so it stays
' empty unless a row is chosen.
Imports System.Data.OleDb

Public Class Frm_seekroomrepair

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default date-range mode with both dates set to today. The Clear button, F4 and
    ''' form load all use it.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtBeginday.DateTime = Now
        TxtEndday.DateTime = Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting Checked from code does not raise Click, which is why ClearText repeats this
    ''' visibility switch itself.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' Name and document-number modes share the single TxtSeek box and hide the date pickers.
    ''' </summary>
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
        Dim myDataadapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim myselect As String
        ' The date mode writes both dates into the SQL text through SeekDate and binds no
        ' parameter. The other two modes bind TxtSeek to the ? marker.
        If RadioButton1.Checked = True Then
            myselect = "Select * From Roomrepairhead  Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
        End If
        If RadioButton2.Checked = True Then
            myselect = "Select * From Roomrepairhead  Where Personname Like ? Order By Days,Docno"
        End If
        If RadioButton3.Checked = True Then
            myselect = "Select * From Roomrepairhead  Where Docno Like ? Order By Days,Docno"
        End If
        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myDataSet.Clear()
                myConn.Close()
            End If
            myConn.Open()
            myDataadapter = New OleDbDataAdapter(myselect, myConn)
            ' OleDb matches ? markers by position, so the "?" name carries no meaning. The
            ' appended % turns the search into a prefix match: typing "R01" finds "R0105". Empty
            ' text becomes "%", which matches every row with a value in that field.
            If RadioButton2.Checked = True Or RadioButton3.Checked = True Then
                myDataadapter.SelectCommand.Parameters.AddWithValue("?", TxtSeek.Text & "%")
            End If
            ' Each search gets a fresh DataSet, so the grid shows only rows from the latest query.
            myDataSet = New DataSet
            myDataadapter.Fill(myDataSet, "Roomrepairhead")
            GridControl.DataSource = myDataSet.Tables("Roomrepairhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With no focused row, for example an empty grid, this returns Nothing and the form stays
        ' open without a selection.
        If GridView.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString()
        Me.Close()
    End Sub

    Private Sub Frm_seekroomrepair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        myFormParameterStrA = ""
        ClearText()
        ' When mySeekauto is "Y", the results for today's date range load without a button press.
        If mySeekauto = "Y" Then SeekData()
    End Sub

    Private Sub Frm_seekroomrepair_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward with Tab, and Up moves it back with Shift+Tab.
        If e.KeyCode = Windows.Forms.Keys.Return Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Windows.Forms.Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Windows.Forms.Keys.F7 Then
                SeekData()
            End If
            If e.KeyCode = Windows.Forms.Keys.F9 Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Frm_seekroomrepair_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so the focused control does not also act on it after
        ' KeyDown has turned it into a Tab.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub
End Class
