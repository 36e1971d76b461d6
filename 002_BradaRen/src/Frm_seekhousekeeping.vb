''' <summary>
''' Lets the user search housekeeping header records by date range, by person-name prefix or by
''' document-number prefix, then pick one record. The radio buttons switch which inputs are visible,
''' and SeekData builds a query for the checked mode, fills a DataSet and binds its table to the
''' grid. Double-clicking a row stores that row's Docno in the shared myFormParameterStrA and closes
''' the form. Load empties that value first, so an empty value afterwards means no row was chosen.
''' </summary>
Public Class Frm_seekhousekeeping

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to date-range mode with both bounds set to today. Load and F4 use it as well
    ''' as the toolbar button.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True : RadioButton1.Focus()
        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Call Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the date inputs and hides the text box, the same visibility that ClearText sets.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False
    End Sub

    ''' <summary>
    ''' The person-name mode and the document-number mode share the single TxtSeek box.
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
        Call SeekData()
    End Sub

    Private Sub SeekData()
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim strseek As String
        Dim seekParam As String = Nothing
        Dim ex As Exception

        '//1
        If RadioButton1.Checked = True Then
            ' SeekData's date bounds go into the SQL text, and Between includes both ends, so
            ' equal begin and end dates return that one day's records.
            strseek = "Select * From Housekeepinghead " & _
                      " Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & _
                      " Order By Docno"
        End If
        '//2
        If RadioButton2.Checked = True Then
            ' OleDb placeholders are positional, and this "?" gets its value where seekParam is
            ' added below.
            strseek = "Select * From Housekeepinghead " & _
                      " Where Personname Like ? Order By Days,Docno"
            ' The trailing % makes a prefix match: "A1" matches "A1" and "A105", and empty text
            ' matches every row.
            seekParam = TxtSeek.Text & "%"
        End If
        '//3
        If RadioButton3.Checked = True Then
            strseek = "Select * From Housekeepinghead " & _
                      " Where Docno Like ? Order By Days,Docno"
            seekParam = TxtSeek.Text & "%"
        End If
        Try
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                ds.Clear()
                myConn.Close()
            End If
            myConn.Open()
            da = New OleDb.OleDbDataAdapter(strseek, myConn)
            ' Only the two text modes set seekParam, so the date query gets no parameter.
            If seekParam IsNot Nothing Then
                da.SelectCommand.Parameters.AddWithValue("?", seekParam)
            End If
            ds = New DataSet
            ' The table name here must match the name used to read it back for the grid.
            da.Fill(ds, "Housekeepinghead")
            GridControl.DataSource = ds.Tables("Housekeepinghead")
            myConn.Close()
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' This is Nothing when no row is focused, and then the form stays open with nothing
        ' selected.
        Dim docnoValue As Object = GridView.GetFocusedRowCellValue("Docno")
        If docnoValue Is Nothing Then Exit Sub
        myFormParameterStrA = docnoValue.ToString
        Call Me.Close()
    End Sub

    Private Sub Frm_seekhousekeeping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myFormParameterStrA = ""
        Call ClearText()
        ' When mySeekauto is "Y", a search runs at once using today's date range.
        If mySeekauto = "Y" Then : Call SeekData() : End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with Tab, and Up moves it back with Shift+Tab. F7 and F9
    ''' are tested in separate Ifs after this chain.
    ''' </summary>
    Private Sub Frm_seekhousekeeping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F7 Then : Call SeekData() : End If
        If e.KeyCode = Keys.F9 Then : Call Me.Close() : End If
    End Sub

    Private Sub Frm_seekhousekeeping_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks Enter as handled so the carriage return does not reach the focused control after
        ' KeyDown has turned it into Tab.
        If e.KeyChar = ControlChars.Cr Then : e.Handled = True : End If
    End Sub
End Class
