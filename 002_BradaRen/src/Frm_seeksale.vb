' Runs a search dialog over sale documents. The checked radio button picks a search mode, and
' together with a date range and the status combo it builds OleDb queries that fill three grids:
' one from Salehead, one from View_sale and one from View_saleguest. SeekData runs the three
' queries in turn, each on a fresh connection, and binds each grid to the table of its own new
' DataSet. Clicking a row in any grid reloads the other two for that row's Docno. Double-clicking
' stores the Docno in myFormParameterStrA and closes the form. Search text and status are passed
' as positional parameters, while date bounds are spliced into the SQL text through SeekDate.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Columns

Public Class Frm_seeksale
    ''' <summary>
    ''' The toolbar Clear resets only the filters; the grids keep their rows until the next search.
    ''' </summary>
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the Beginday-range mode, with both date pairs set to now and the first
    ''' status item. The layout is set here as well as in RadioButton1_Click because assigning
    ''' Checked in code does not raise Click.
    ''' </summary>
    Private Sub ClearText()
        RadioButton1.Checked = True
        RadioButton1.Focus()

        TxtBeginday.DateTime = DateTime.Now
        TxtEndday.DateTime = DateTime.Now
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False

        TxtBeginday2.DateTime = DateTime.Now
        TxtEndday2.DateTime = DateTime.Now
        LabelBegin2.Visible = False
        LabelEnd2.Visible = False
        TxtBeginday2.Visible = False
        TxtEndday2.Visible = False

        ' Index 0 picks the first combo item; SeekData reads only its first character.
        ComboSalestatus.SelectedIndex = 0
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles Click, not CheckedChanged, so it runs only when the user clicks this button. It
    ''' shows the first date pair, which modes 1 and 2 use, and hides the search box and the second
    ''' date pair.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False

        LabelBegin2.Visible = False
        LabelEnd2.Visible = False
        TxtBeginday2.Visible = False
        TxtEndday2.Visible = False
    End Sub

    ''' <summary>
    ''' Same layout as mode 1, because RadioButton2 also reads TxtBeginday/TxtEndday, but it filters
    ''' on Days. CheckedChanged also fires when this button is unchecked, and the handler does not
    ''' test Checked.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LabelBegin.Visible = True
        LabelEnd.Visible = True
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        TxtSeek.Visible = False

        LabelBegin2.Visible = False
        LabelEnd2.Visible = False
        TxtBeginday2.Visible = False
        TxtEndday2.Visible = False
    End Sub

    ''' <summary>
    ''' Modes 3 to 6 need search text plus a separate date pair (TxtBeginday2/TxtEndday2), which
    ''' SeekData always applies to Beginday.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True

        LabelBegin2.Visible = True
        LabelEnd2.Visible = True
        TxtBeginday2.Visible = True
        TxtEndday2.Visible = True
    End Sub
    ''' <summary>
    ''' Same layout as mode 3; TxtSeek is matched as a prefix of Arname, and also of Guestname in
    ''' the guest grid.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True

        LabelBegin2.Visible = True
        LabelEnd2.Visible = True
        TxtBeginday2.Visible = True
        TxtEndday2.Visible = True
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub
    ''' <summary>
    ''' Binds the values to the ? placeholders strictly in list order, because OleDb ignores the "?"
    ''' name and matches by position. Each caller must add to Pars in the same order its
    ''' placeholders appear in myCmd.
    ''' </summary>
    Private Sub AddSeekParams(ByVal Da As OleDbDataAdapter, ByVal Pars As List(Of String))
        For Each P As String In Pars
            Da.SelectCommand.Parameters.AddWithValue("?", P)
        Next
    End Sub
    ''' <summary>
    ''' Fills the head, room and guest grids in that order from three queries built for the checked
    ''' mode and status, reusing Pars after clearing it. All three run in one Try: if the second or
    ''' third Fill throws, grids already filled keep their new rows and the rest keep their old rows
    ''' while a warning shows ex.Message.
    ''' </summary>
    Private Sub SeekData()
        Try

            Dim myCmd As String
            Dim Da As System.Data.OleDb.OleDbDataAdapter
            Dim DS As System.Data.DataSet
            Dim Pars As New List(Of String)

            ' Only the first character of the status text counts. For the head query, a leading
            ' "A" selects separate branches that never add a status condition. Any other first
            ' character X adds Salestatus=? with value "X"; empty text gives "" and still keeps
            ' the condition.
            If Mid(ComboSalestatus.Text, 1, 1) = "A" Then
                If RadioButton1.Checked = True Then
                    ' SeekDate output is concatenated into the SQL, so the date bounds take no
                    ' slot in Pars.
                    myCmd = "Select * From  Salehead " & " Where Beginday Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
                End If
                If RadioButton2.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " Order By Docno"
                End If
                If RadioButton3.Checked = True Then
                    ' GROUP BY on all five selected columns collapses View_sale rows that share
                    ' those five values into one row.
                    myCmd = "Select  Days,Docno,Beginday,Arname,Salestatus  From  View_sale  " & " Where Roomcode=? "
                    Pars.Add(TxtSeek.Text)
                    ' In modes 3 to 6 the date filter is always on Beginday and always uses the
                    ' second date pair.
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Group by Days,Docno,Beginday,Arname,Salestatus Order By Docno "
                End If
                If RadioButton4.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Arname Like ? "
                    ' Prefix match: TxtSeek "AB" gives "AB%", which matches "ABC" but not "XAB".
                    Pars.Add(TxtSeek.Text & "%")
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Order By Docno"
                End If
                If RadioButton5.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Arcode Like ? "
                    Pars.Add(TxtSeek.Text & "%")
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Order By Docno"
                End If
                If RadioButton6.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Docno Like ? "
                    ' Substring match: "AB" gives "%AB%", which matches "XAB1" as well.
                    Pars.Add("%" & TxtSeek.Text & "%")
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Order By Docno"
                End If

            Else

                ' These branches mirror the ones above with a status condition added. Its value is
                ' added after any search value so that it lines up with the later ? in the text.
                If RadioButton1.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Beginday Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " And Salestatus=? Order By Docno"
                    Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                End If
                If RadioButton2.Checked = True Then
                    ' Mode 2 filters Days, not Beginday, with the first date pair.
                    myCmd = "Select * From  Salehead " & " Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " And Salestatus=? Order By Docno"
                    Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                End If
                If RadioButton3.Checked = True Then
                    myCmd = "Select  Days,Docno,Beginday,Arname,Salestatus  From  View_sale  " & " Where Roomcode=? "
                    Pars.Add(TxtSeek.Text)
                    ' Roomcode=? comes before Salestatus=?, so Pars must get TxtSeek first and the
                    ' status second.
                    myCmd = myCmd & " And Salestatus=? "
                    Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Group by Days,Docno,Beginday,Arname,Salestatus Order By Docno "
                End If
                If RadioButton4.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Arname Like ? "
                    Pars.Add(TxtSeek.Text & "%")
                    myCmd = myCmd & " And Salestatus=? "
                    Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Order By Docno"
                End If
                If RadioButton5.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Arcode Like ? "
                    Pars.Add(TxtSeek.Text & "%")
                    myCmd = myCmd & " And Salestatus=? "
                    Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Order By Docno"
                End If
                If RadioButton6.Checked = True Then
                    myCmd = "Select * From  Salehead " & " Where Docno Like ? "
                    Pars.Add("%" & TxtSeek.Text & "%")
                    myCmd = myCmd & " And Salestatus=? "
                    Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                    myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                    myCmd = myCmd & " Order By Docno"
                End If
            End If

            ' Each query builds its own connection in myConn, opens it and closes it after Fill.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            AddSeekParams(Da, Pars)
            DS = New System.Data.DataSet
            ' Each query gets a new DataSet, and the grid is bound to its table, so reassigning DS
            ' for the later queries leaves this grid's rows in place.
            Da.Fill(DS, "Salehead")
            GridControl.DataSource = DS.Tables("Salehead")
            myConn.Close()

            ' Room query: every branch adds the status value last, and the "A" step below relies
            ' on that.
            Pars.Clear()
            If RadioButton1.Checked = True Then
                myCmd = "Select * From  View_sale  " & " Where Beginday Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " Order By Docno,Roomcode"
            End If
            If RadioButton2.Checked = True Then
                myCmd = "Select * From  View_sale  " & " Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " Order By Docno"
            End If
            If RadioButton3.Checked = True Then
                myCmd = "Select  *  From  View_sale  " & " Where Roomcode=? "
                Pars.Add(TxtSeek.Text)
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Docno,Roomcode"

            End If
            If RadioButton4.Checked = True Then
                myCmd = "Select * From  View_sale  " & " Where Arname Like ? "
                Pars.Add(TxtSeek.Text & "%")
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Docno,Roomcode"
            End If
            If RadioButton5.Checked = True Then
                myCmd = "Select * From  View_sale " & " Where Arcode Like ? "
                Pars.Add(TxtSeek.Text & "%")
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Days,Docno,Roomcode"
            End If
            If RadioButton6.Checked = True Then
                myCmd = "Select * From  View_sale " & " Where Docno Like ? "
                Pars.Add("%" & TxtSeek.Text & "%")
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Days,Docno,Roomcode"
            End If
            ' "A" means all statuses: the status condition and its value (always the last one) are dropped.
            If Mid(ComboSalestatus.Text, 1, 1) = "A" Then
                myCmd = myCmd.Replace(" And Salestatus=? ", " ")
                ' Example: mode 3 with status "A" gives Pars ["R1","A"], which becomes ["R1"], and
                ' the query keeps only Roomcode=? plus the date range. The text passed to Replace
                ' must match exactly, spaces included, as every branch writes it.
                Pars.RemoveAt(Pars.Count - 1)
            End If

            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            AddSeekParams(Da, Pars)
            DS = New System.Data.DataSet
            Da.Fill(DS, "View_sale")
            GridControlRoom.DataSource = DS.Tables("View_sale")
            myConn.Close()

            ' The guest query follows the same pattern against View_saleguest.
            Pars.Clear()
            If RadioButton1.Checked = True Then
                myCmd = "Select * From  View_saleguest  " & " Where Beginday Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " Order By Docno"
            End If
            If RadioButton2.Checked = True Then
                myCmd = "Select * From  View_saleguest " & " Where Days Between  " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " Order By Docno,Roomcode"
            End If
            If RadioButton3.Checked = True Then
                myCmd = "Select  *  From  View_saleguest  " & " Where Roomcode=? "
                Pars.Add(TxtSeek.Text)
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Docno,Roomcode"
            End If
            If RadioButton4.Checked = True Then
                ' Modes 4 and 5 match either the account column or the guest column. Each ? needs
                ' its own value, so TxtSeek is added twice, for example ["AB%","AB%",status]. The
                ' parentheses keep the OR grouped: without them AND binds tighter, and the status
                ' and date conditions would apply only to the guest column.
                myCmd = "Select * From  View_saleguest   Where (Arname Like ? "
                Pars.Add(TxtSeek.Text & "%")
                myCmd = myCmd & "Or  Guestname Like ?) "
                Pars.Add(TxtSeek.Text & "%")
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Days,Docno,Roomcode"
            End If
            If RadioButton5.Checked = True Then
                myCmd = "Select * From  View_saleguest " & " Where (Arcode Like ? "
                Pars.Add(TxtSeek.Text & "%")
                myCmd = myCmd & "Or  Guestcode  Like ? ) "
                Pars.Add(TxtSeek.Text & "%")
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Days,Docno,Roomcode"
            End If
            If RadioButton6.Checked = True Then
                myCmd = "Select * From  View_saleguest  Where Docno Like ? "
                Pars.Add("%" & TxtSeek.Text & "%")
                myCmd = myCmd & " And Salestatus=? "
                Pars.Add(Mid(ComboSalestatus.Text, 1, 1))
                myCmd = myCmd & " And Beginday Between  " & SeekDate(TxtBeginday2.DateTime) & " And " & SeekDate(TxtEndday2.DateTime)
                myCmd = myCmd & " Order By Days,Docno,Roomcode"
            End If
            ' Same "A" handling as in the room query; here too the status is the last value added
            ' in every branch.
            If Mid(ComboSalestatus.Text, 1, 1) = "A" Then
                myCmd = myCmd.Replace(" And Salestatus=? ", " ")
                Pars.RemoveAt(Pars.Count - 1)
            End If

            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            AddSeekParams(Da, Pars)
            DS = New System.Data.DataSet
            Da.Fill(DS, "View_saleguest")
            GridControlGuest.DataSource = DS.Tables("View_saleguest")
            myConn.Close()

        Catch ex As Exception
            ' myConn is closed in the handler as well, so a failed Fill after Open does not leave
            ' the connection open.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try


    End Sub
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' Double-clicking picks the focused head row: its Docno goes into myFormParameterStrA and
        ' the form closes. If the row gives no Docno value, nothing happens.
        If GridView.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        myFormParameterStrA = GridView.GetFocusedRowCellValue("Docno").ToString
        Me.Close()
    End Sub
    ''' <summary>
    ''' Clears myFormParameterStrA first, so closing without a pick leaves it empty. If mySeekauto
    ''' is "Y", a search runs at once with ClearText's defaults: today's date range and the first
    ''' status.
    ''' </summary>
    Private Sub Frm_seeksale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myFormParameterStrA = ""
        Call ClearText()

        If mySeekauto = "Y" Then
            Call SeekData()

        End If
    End Sub
    ''' <summary>
    ''' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab ("+" means Shift in
    ''' SendKeys) to move it back. F6 resets the filters, F7 searches and F9 closes the form.
    ''' </summary>
    Private Sub Frm_seeksale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F6 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekData()
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub

    Private Sub Frm_seeksale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the carriage return as handled so that Enter is not processed again as a character
        ' after KeyDown has turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True

        LabelBegin2.Visible = True
        LabelEnd2.Visible = True
        TxtBeginday2.Visible = True
        TxtEndday2.Visible = True
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        LabelBegin.Visible = False
        LabelEnd.Visible = False
        TxtBeginday.Visible = False
        TxtEndday.Visible = False
        TxtSeek.Visible = True

        LabelBegin2.Visible = True
        LabelEnd2.Visible = True
        TxtBeginday2.Visible = True
        TxtEndday2.Visible = True
    End Sub

    ''' <summary>
    ''' Clicking a head row narrows the room and guest grids to that Docno, replacing what SeekData
    ''' put there; the head grid is left as it is. The Docno is bound as the only ? parameter.
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        If GridView.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        Try
            Dim myCmd As String
            Dim Da As System.Data.OleDb.OleDbDataAdapter
            Dim DS As System.Data.DataSet

            myCmd = "Select * From  View_sale " & " Where Docno=? "
            myCmd = myCmd & " Order By Days,Docno,Roomcode"
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            Da.SelectCommand.Parameters.AddWithValue("?", GridView.GetFocusedRowCellValue("Docno").ToString)
            DS = New System.Data.DataSet
            Da.Fill(DS, "View_sale")
            GridControlRoom.DataSource = DS.Tables("View_sale")
            myConn.Close()

            myCmd = "Select * From  View_saleguest " & " Where Docno=? "
            myCmd = myCmd & " Order By Days,Docno,Roomcode"
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            Da.SelectCommand.Parameters.AddWithValue("?", GridView.GetFocusedRowCellValue("Docno").ToString)
            DS = New System.Data.DataSet
            Da.Fill(DS, "View_saleguest")
            GridControlGuest.DataSource = DS.Tables("View_saleguest")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors GridView_Click for the room grid: reloads the head and guest grids for the focused
    ''' room row's Docno and leaves the room grid unchanged.
    ''' </summary>
    Private Sub GridViewRoom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRoom.Click
        If GridViewRoom.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        Try
            Dim myCmd As String
            Dim Da As System.Data.OleDb.OleDbDataAdapter
            Dim DS As System.Data.DataSet

            myCmd = "Select * From  Salehead " & " Where Docno=? "
            myCmd = myCmd & " Order By Days,Docno"
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            Da.SelectCommand.Parameters.AddWithValue("?", GridViewRoom.GetFocusedRowCellValue("Docno").ToString)
            DS = New System.Data.DataSet
            Da.Fill(DS, "Salehead")
            GridControl.DataSource = DS.Tables("Salehead")
            myConn.Close()

            myCmd = "Select * From  View_saleguest " & " Where Docno=? "
            myCmd = myCmd & " Order By Days,Docno,Roomcode"
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            Da.SelectCommand.Parameters.AddWithValue("?", GridViewRoom.GetFocusedRowCellValue("Docno").ToString)
            DS = New System.Data.DataSet
            Da.Fill(DS, "View_saleguest")
            GridControlGuest.DataSource = DS.Tables("View_saleguest")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the head and room grids for the focused guest row's Docno; the guest grid is left
    ''' unchanged.
    ''' </summary>
    Private Sub GridViewGuest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewGuest.Click
        If GridViewGuest.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        Try
            Dim myCmd As String
            Dim Da As System.Data.OleDb.OleDbDataAdapter
            Dim DS As System.Data.DataSet

            myCmd = "Select * From  Salehead " & " Where Docno=? "
            myCmd = myCmd & " Order By Days,Docno"
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            Da.SelectCommand.Parameters.AddWithValue("?", GridViewGuest.GetFocusedRowCellValue("Docno").ToString)
            DS = New System.Data.DataSet
            Da.Fill(DS, "Salehead")
            GridControl.DataSource = DS.Tables("Salehead")
            myConn.Close()

            myCmd = "Select * From  View_sale " & " Where Docno=? "
            myCmd = myCmd & " Order By Days,Docno,Roomcode"

            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                DS.Clear()
                myConn.Close()
            End If
            myConn.Open()
            Da = New OleDbDataAdapter(myCmd, myConn)
            Da.SelectCommand.Parameters.AddWithValue("?", GridViewGuest.GetFocusedRowCellValue("Docno").ToString)
            DS = New System.Data.DataSet
            Da.Fill(DS, "View_sale")
            GridControlRoom.DataSource = DS.Tables("View_sale")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same pick-and-close as GridView_DoubleClick, using the room row's Docno.
    ''' </summary>
    Private Sub GridViewRoom_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewRoom.DoubleClick
        If GridViewRoom.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        myFormParameterStrA = GridViewRoom.GetFocusedRowCellValue("Docno").ToString
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same pick-and-close as GridView_DoubleClick, using the guest row's Docno.
    ''' </summary>
    Private Sub GridViewGuest_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewGuest.DoubleClick
        If GridViewGuest.GetFocusedRowCellValue("Docno") Is Nothing Then Exit Sub
        myFormParameterStrA = GridViewGuest.GetFocusedRowCellValue("Docno").ToString
        Me.Close()
    End Sub
End Class
