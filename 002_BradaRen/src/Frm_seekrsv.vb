''' <summary>
''' Searches reservation header rows in the RSVhead table and lets the user pick one by its Docno.
''' The radio buttons choose the search mode. The first two search a date range on Days or Beginday,
''' and the last two do a prefix match on Docno or Rsvname. Each mode shows either the date pickers
''' or the text box, and SeekData builds the query and binds the result to the grid. Load blanks
''' myFormParameterStrA, and a double-clicked row writes its Docno there before closing, so the
''' caller reads an empty string when nothing was chosen. If mySeekauto is "Y", the form runs a
''' search as soon as it loads.
''' </summary>
Public Class Frm_seekrsv

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets to the Days date-range mode with both dates set to today; the toolbar Clear button,
    ''' F6 and Load all call this.
    ''' </summary>
    Private Sub ClearText()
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

    ''' <summary>
    ''' The two date-range modes show the date pickers and hide the text box; the handlers for
    ''' RadioButton3 and RadioButton4 do the reverse.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub
    ''' <summary>
    ''' The date modes put SeekDate's output straight into the SQL text, while the text modes use
    ''' one positional ? placeholder filled from seekText.
    ''' </summary>
    Private Sub SeekData()
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSelect As String
        Dim seekText As String = Nothing

        If RadioButton1.Checked = True Then
            strSelect = "Select * From RSVhead  Where Days Between  " & _
             SeekDate(TxtBeginday.DateTime) & " And " & _
             SeekDate(TxtEndday.DateTime) & _
             " Order By Docno"
        End If
        If RadioButton2.Checked = True Then
            strSelect = "Select * From RSVhead  Where Beginday Between  " & _
             SeekDate(TxtBeginday.DateTime) & " And " & _
             SeekDate(TxtEndday.DateTime) & _
             " Order By Docno"
        End If
        If RadioButton3.Checked = True Then
            strSelect = "Select * From RSVhead  Where Docno Like ?" & _
             " Order By Days,Docno"
            ' The trailing % makes a prefix match, so typing R01 finds R01 and R0150. In the date
            ' modes seekText stays Nothing, so no parameter is added.
            seekText = TxtSeek.Text & "%"
        End If

        If RadioButton4.Checked = True Then
            strSelect = "Select * From RSVhead  Where Rsvname Like ?" & _
             " Order By Days,Docno"
            seekText = TxtSeek.Text & "%"
        End If

        Try
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myDs.Clear()
                myConn.Close()
            End If
            myConn.Open()

            myAdapter = New OleDb.OleDbDataAdapter(strSelect, myConn)
            If seekText IsNot Nothing Then
                ' OleDb binds parameters by position, so the single ? receives seekText whatever
                ' name is given here.
                myAdapter.SelectCommand.Parameters.AddWithValue("@seek", seekText)
            End If
            ' A fresh DataSet for each search means the grid shows only the latest results.
            myDs = New DataSet

            myAdapter.Fill(myDs, "RSVhead")
            GridControl.DataSource = myDs.Tables("RSVhead")
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' With no focused row this returns Nothing, and the form stays open.
        Dim docnoValue As Object = GridView.GetFocusedRowCellValue("Docno")
        If docnoValue Is Nothing Then Exit Sub
        myFormParameterStrA = docnoValue.ToString
        Me.Close()
    End Sub

    Private Sub Frm_seekrsv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myFormParameterStrA = ""
        ClearText()
        If mySeekauto = "Y" Then SeekData()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up moves it back with Shift+Tab.
    ''' F6 clears, F7 searches and F9 closes the form.
    ''' </summary>
    Private Sub Frm_seekrsv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F6 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_seekrsv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled so its character goes no further after KeyDown has already turned
        ' it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
End Class
