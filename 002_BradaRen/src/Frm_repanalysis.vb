' Builds one of six analysis reports from an OLE DB database and shows it in the Stimulsoft
' viewer, or opens the report designer, depending on which of six radio buttons is checked.
' PrintData and DesignReport each reopen the shared connection myConn. Each then fills a DataSet
' whose single "Salehead" table is shaped by column aliases, registers it with a report template
' loaded from myReportPath, and closes the connection in Finally. The daily and per-room modes
' walk the date range one day at a time and issue several queries per day. The year modes turn
' TxtCode into a year and either aggregate by month or keep the ten largest totals.
' CleckPermission runs first on Load and sets the flags that PrintData and DesignReport test
' before doing anything.
Imports Stimulsoft.Report
Imports System.Drawing.Printing
Imports System.Data.OleDb
''' <summary>
''' The only form-level state is the three permission flags. All report data lives in locals of
''' PrintData and DesignReport and in the shared myConn, so each run starts from a fresh DataSet.
''' </summary>
Public Class Frm_repanalysis
    ''' <summary>
    ''' Permission flags for opening, printing and designing. They start True and change only when
    ''' CleckPermission reads a matching Permission row.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Permissions are read before ClearText, so the toolbar buttons are already enabled or
    ''' disabled when the default inputs are set.
    ''' </summary>
    Private Sub Frm_repanalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Keyboard map for the form. Enter and Down move focus forward by sending Tab, and Up sends
    ''' Shift+Tab ("+" is the Shift prefix in SendKeys). F4, F5, F6 and F9 mirror the Clear, Print,
    ''' Design and Exit toolbar actions. SendWait waits for the keystroke to be processed, so focus
    ''' has moved before the handler returns.
    ''' </summary>
    Private Sub Frm_repanalysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            Call SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            Call SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Call Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Marks the carriage return as handled after KeyDown has already turned Enter into Tab, so the
    ''' focused control does not also act on the character.
    ''' </summary>
    Private Sub Frm_repanalysis_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Resets the inputs: both date pickers to the current moment, the year box to the current
    ''' year, and the first mode selected. Checking RadioButton1 raises its CheckedChanged only if
    ''' it was not already checked, so the visibility lines here give the date-mode layout even when
    ''' that handler does not run.
    ''' </summary>
    Private Sub ClearText()
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.TxtDaybegin.Visible = True
        Me.TxtDaybegin.DateTime = Now()
        Me.TxtDayend.Visible = True
        Me.TxtDayend.DateTime = Now()
        ' Year(Now()) is an Integer; assigning it to Text stores its digits, which the year modes
        ' later parse back with CDbl and CInt.
        Me.TxtCode.Text = Year(Now())
        Me.TxtCode.Visible = False
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        Me.TxtCode.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Produces the report for the checked mode. Each mode builds its own table in a fresh DataSet,
    ''' then follows the same tail: a caption for ShowCondition, an empty-table check that shows a
    ''' message and returns, then Load, Compile, variables, RegData and Show. Any exception from
    ''' parsing, SQL or report loading is caught and shown as a message, and Finally restores the
    ''' cursor and closes myConn on every exit path, including the early Exit Sub branches.
    ''' </summary>
    Private Sub PrintData()
        Try
            ' Exit Sub inside Try still runs Finally, which resets the cursor and closes myConn
            ' even on this early return.
            If mCanprint = False Then Exit Sub
            ' Cursor.Current holds only until the message loop next updates the cursor, so it
            ' covers the synchronous query work below; Finally sets it back.
            Cursor.Current = Cursors.WaitCursor
            Dim report As New StiReport
            Dim cmd As New OleDbCommand
            Dim Strcaption As String
            Dim StrSqlMsg As String
            Dim StrSql As String
            Dim myDataAdapter As OleDbDataAdapter
            Dim myDataAdapters As OleDbDataAdapter
            Dim mydataset As DataSet
            Dim mydatasets As DataSet
            Dim Strreportfile As String
            Dim StrReportpath As String
            Dim Str_dr As OleDbDataReader
            Dim Strtable1 As String
            Dim myTable As DataTable
            Dim myTables As DataTable
            Dim i As Integer

            ' myConn is shared with the rest of the program, so it is closed first if it was left
            ' open. ConnectionString can only be assigned to a closed connection, and reassigning
            ' it from myStrConn before Open makes every run use the current connection string.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Each mode is a separate If rather than an ElseIf chain; a block runs when its radio
            ' button is checked.
            If RadioButton1.Checked Then
                ' Daily mode: one report row per day between the two pickers on which any rooms
                ' were reserved or sold.
                Strreportfile = myReportPath & "\" & "Rep_analysisbyday.mrt"
                '-----สร้าง TableReportview--------------------------------------------------
                Dim IDay As Integer = 0
                Dim Dtday_begin As Date = Me.TxtDaybegin.DateTime
                Dim Dtday_end As Date = Me.TxtDayend.DateTime
                Dim SumRoom_rsv As Decimal
                Dim Sumrsv_money As Decimal
                Dim SumRsvRoom As Decimal
                Dim Sum_saleroom As Decimal
                Dim Sum_salemoney As Decimal
                Dim Sum_roomstmoney As Decimal
                Dim Sum_total As Decimal

                ' Every numeric column is an alias of Salehead.Totalall, so all of them take
                ' Totalall's data type in the filled table, while Days keeps its own column type.
                ' Rows built in the loop below are added to this table, so these aliases are the
                ' field names the .mrt template receives.
                StrSql = "SELECT Days,Totalall As Rsvroom,Totalall As Rsvmoney,Totalall As Saleroom,Totalall As Salemoney,"
                StrSql = StrSql & " Totalall As Salestmoney,Totalall As Totalmoney "
                StrSql = StrSql & " From Salehead  Where Docno ='Blank' "

                myDataAdapter = New OleDbDataAdapter(StrSql, myConn)
                mydataset = New DataSet()
                myDataAdapter.Fill(mydataset, "Salehead")
                myTable = mydataset.Tables("Salehead")
                ' Walks day by day, including the end date. If the begin date is after the end
                ' date, the body never runs and the empty check below can end the run. The per-day
                ' totals are reset at the top of each pass.
                Do While Dtday_begin <= Dtday_end
                    Strcaption = ""
                    Sum_roomstmoney = 0
                    Sumrsv_money = 0
                    SumRsvRoom = 0
                    Sum_saleroom = 0
                    Sum_salemoney = 0
                    Sum_total = 0
                    ' A copy of the current day, taken before the loop advances Dtday_begin, and
                    ' written to the Days column of that day's row.
                    Dim sday As Date = Dtday_begin
                    ' Reservations with Rsvstatus 'R' whose stay overlaps the current day, grouped
                    ' so that each distinct Beginday/Endday/Totalnight combination yields one row
                    ' of summed rooms and price. SeekDate's result is spliced into the SQL text as
                    ' the date operand, and Between includes both Beginday and Endday.
                    StrSql = "SELECT Beginday,Endday,Totalnight,Sum(Roomquan) As Roomquans,Sum(Price) As Prices "
                    StrSql = StrSql & " From View_rsv  Where (" & SeekDate(Dtday_begin) & " Between Beginday And Endday) And Rsvstatus='R' "
                    StrSql = StrSql & " Group by Beginday,Endday,Totalnight "
                    StrSql = StrSql & " Order by Beginday "
                    myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                    mydatasets = New DataSet()
                    myDataAdapters.Fill(mydatasets, "View_rsv")
                    myTables = mydatasets.Tables("View_rsv")
                    For IDay = 0 To myTables.Rows.Count - 1
                        ' A stay counts on a day only when that day is one of its nights. If
                        ' Totalnight equals the day count from Beginday to Endday, Endday is
                        ' skipped. For example, Beginday on day 10, Endday on day 12 and
                        ' Totalnight 2 give DateDiff 2, so the stay counts on days 10 and 11 but
                        ' not on day 12. If Totalnight differs from that count, every day from
                        ' Beginday through Endday counts, Endday included.
                        If myTables.Rows(IDay)("Totalnight") = DateDiff(DateInterval.Day, CDate(myTables.Rows(IDay)("Beginday")), CDate(myTables.Rows(IDay)("Endday")), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) Then
                            If Dtday_begin.Date <> myTables.Rows(IDay)("Endday") Then
                                If Not IsDBNull(myTables.Rows(IDay)("Roomquans")) Then
                                    ' Sums accumulate across all stay groups that overlap this
                                    ' day; a DBNull sum is skipped rather than added.
                                    SumRsvRoom = SumRsvRoom + myTables.Rows(IDay)("Roomquans")
                                End If
                                If Not IsDBNull(myTables.Rows(IDay)("Prices")) Then
                                    Sumrsv_money = Sumrsv_money + myTables.Rows(IDay)("Prices")
                                End If
                            End If
                        Else
                            If Not IsDBNull(myTables.Rows(IDay)("Roomquans")) Then
                                SumRsvRoom = SumRsvRoom + myTables.Rows(IDay)("Roomquans")
                            End If
                            If Not IsDBNull(myTables.Rows(IDay)("Prices")) Then
                                Sumrsv_money = Sumrsv_money + myTables.Rows(IDay)("Prices")
                            End If
                        End If
                    Next
                    ' Sales whose stay overlaps the day, excluding Salestatus 'C', grouped per
                    ' document and stay. Count(Roomcode) counts room lines in each group rather
                    ' than summing a quantity field.
                    StrSql = "SELECT Docno,Beginday,Endday,Totalnight,Count(Roomcode) As Roomquans,Sum(Price) As Prices "
                    StrSql = StrSql & " From View_sale  Where (" & SeekDate(Dtday_begin) & " Between Beginday And Endday) And Salestatus<>'C' "
                    StrSql = StrSql & " Group by Docno,Beginday,Endday,Totalnight "
                    StrSql = StrSql & " Order by Beginday "
                    myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                    mydatasets = New DataSet()
                    myDataAdapters.Fill(mydatasets, "View_sale")
                    myTables = mydatasets.Tables("View_sale")
                    For IDay = 0 To myTables.Rows.Count - 1
                        ' Same night rule as the reservation loop, feeding Sum_saleroom and
                        ' Sum_salemoney instead of the reservation totals.
                        If myTables.Rows(IDay)("Totalnight") = DateDiff(DateInterval.Day, CDate(myTables.Rows(IDay)("Beginday")), CDate(myTables.Rows(IDay)("Endday")), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) Then
                            If Dtday_begin.Date <> myTables.Rows(IDay)("Endday") Then
                                If Not IsDBNull(myTables.Rows(IDay)("Roomquans")) Then
                                    Sum_saleroom = Sum_saleroom + myTables.Rows(IDay)("Roomquans")
                                End If
                                If Not IsDBNull(myTables.Rows(IDay)("Prices")) Then
                                    Sum_salemoney = Sum_salemoney + myTables.Rows(IDay)("Prices")
                                End If
                            End If
                        Else
                            If Not IsDBNull(myTables.Rows(IDay)("Roomquans")) Then
                                Sum_saleroom = Sum_saleroom + myTables.Rows(IDay)("Roomquans")
                            End If
                            If Not IsDBNull(myTables.Rows(IDay)("Prices")) Then
                                Sum_salemoney = Sum_salemoney + myTables.Rows(IDay)("Prices")
                            End If
                        End If
                    Next
                    ' The Salestlink amount is taken by exact match on Saleday rather than by stay
                    ' range, so the night rule does not affect it. The daily mode never adds
                    ' parameters to cmd, so this command runs with none.
                    StrSql = "Select Sum(Sumstprice) As Sumstprices "
                    StrSql = StrSql & " From Salestlink Where Saleday=" & SeekDate(Dtday_begin) & " "
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        Str_dr = .ExecuteReader
                    End With
                    ' An aggregate without GROUP BY returns one row even when nothing matches, so
                    ' HasRows is true and the sum arrives as DBNull. The DBNull test then leaves
                    ' Sum_total at the zero set earlier in the pass.
                    Str_dr.Read()
                    If Str_dr.HasRows = True Then
                        If Not IsDBNull(Str_dr("Sumstprices")) Then
                            Sum_total = CDec(Str_dr("Sumstprices"))
                        End If
                    End If
                    ' The reader is closed before the next query reuses cmd on the same
                    ' connection, which cannot run another command while a reader is still open.
                    Str_dr.Close()
                    ' A day is written only if rooms were reserved or sold. A day whose only
                    ' amount comes from Salestlink produces no row, so that amount does not reach
                    ' the report.
                    If SumRsvRoom > 0 Or Sum_saleroom > 0 Then
                        Dim DRow As DataRow
                        DRow = myTable.NewRow
                        DRow("Days") = sday
                        DRow("Rsvroom") = SumRsvRoom
                        DRow("Rsvmoney") = Sumrsv_money
                        DRow("Saleroom") = Sum_saleroom
                        DRow("Salemoney") = Sum_salemoney
                        DRow("Salestmoney") = Sum_total
                        ' Totalmoney adds reservation money, sale money and the day's Salestlink
                        ' sum. For example, reservations of 1,000, sales of 3,000 and Salestlink
                        ' of 500 give 4,500.
                        DRow("Totalmoney") = Sumrsv_money + Sum_salemoney + Sum_total
                        myTable.Rows.Add(DRow)
                    End If
                    '-------------------------------------------
                    Dtday_begin = DateAdd(DateInterval.Day, 1, Dtday_begin)
                Loop
                ' The caption uses the pickers' displayed Text, so it follows the pickers' display
                ' format rather than the Date values used in the queries.
                Strtable1 = " ตั้งแต่วันที่ : " & TxtDaybegin.Text & "  ถึงวันที่ : " & TxtDayend.Text & " "
                ' An empty table ends the run with a message. The connection is closed here and
                ' again in Finally; closing an already closed OleDbConnection has no effect.
                If mydataset.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                ' The script language is set before Load and Compile. The three variables are
                ' assigned by name on the compiled report, then the filled DataSet is registered
                ' as the data source before Show opens the viewer.
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(Strreportfile)
                report.Compile()
                report("Companyname") = myCompanyName               '-- ชื่อบริษัท
                report("Printname") = myUserName                    '-- ชื่อผู้พิมพ์
                report("ShowCondition") = Strtable1                  '-- เงื่อนไขการเลือกข้อมูล
                report.RegData(mydataset)
                report.Show()
            End If

            If Me.RadioButton2.Checked Then
                ' Per-room mode: for each day in the range, one row per sale document and room
                ' that earned sale or Salestlink money on that day.
                Strreportfile = myReportPath & "\" & "Rep_analysisbyroom.mrt"
                '-----สร้าง TableReportview--------------------------------------------------
                Dim IDay As Integer = 0
                Dim Dtday_begin As Date = Me.TxtDaybegin.DateTime
                Dim Dtday_end As Date = Me.TxtDayend.DateTime
                Dim Sum_roomstmoney As Decimal
                Dim Saleroom_money As Decimal
                Dim SumPax As Decimal

                ' Same schema approach as the daily mode. Arcode and Arname are renamed Roomcode
                ' and Roomtypedes, and Totalall is aliased for every money column and for
                ' Guestroom.
                StrSql = "SELECT Docno,Days,Arcode As Roomcode,Arname As Roomtypedes,Totalall As Salemoney,"
                StrSql = StrSql & " Totalall As Salestmoney,Totalall As Guestroom,Totalall As Totalmoney "
                StrSql = StrSql & " From Salehead  Where Docno ='Blank' "

                myDataAdapter = New OleDbDataAdapter(StrSql, myConn)
                mydataset = New DataSet()
                myDataAdapter.Fill(mydataset, "Salehead")
                myTable = mydataset.Tables("Salehead")
                Do While Dtday_begin <= Dtday_end

                    Dim sday As Date = Dtday_begin
                    ' Grouping adds Roomcode and Roomtypedes, so each row is one room within one
                    ' sale document whose stay overlaps the current day.
                    StrSql = "SELECT Docno,Beginday,Endday,Totalnight,Roomcode,Roomtypedes,Sum(Price) As Prices "
                    StrSql = StrSql & " From View_sale  Where (" & SeekDate(Dtday_begin) & " Between Beginday And Endday) And Salestatus<>'C' "
                    StrSql = StrSql & " Group by Docno,Beginday,Endday,Totalnight,Roomcode,Roomtypedes "
                    StrSql = StrSql & " Order by Beginday "
                    myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                    mydatasets = New DataSet()
                    myDataAdapters.Fill(mydatasets, "View_sale")
                    myTables = mydatasets.Tables("View_sale")
                    For IDay = 0 To myTables.Rows.Count - 1
                        ' Totals are reset for every sale row rather than once per day, because
                        ' each row becomes its own report line.
                        Saleroom_money = 0
                        Sum_roomstmoney = 0
                        SumPax = 0
                        ' Same night rule as the daily mode. When Totalnight matches the
                        ' Beginday-to-Endday span, Endday brings no room money, but the row can
                        ' still be written if Salestlink has an amount for that room on that day.
                        If myTables.Rows(IDay)("Totalnight") = DateDiff(DateInterval.Day, CDate(myTables.Rows(IDay)("Beginday")), CDate(myTables.Rows(IDay)("Endday")), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) Then
                            If Dtday_begin.Date <> myTables.Rows(IDay)("Endday") Then
                                If Not IsDBNull(myTables.Rows(IDay)("Prices")) Then
                                    Saleroom_money = myTables.Rows(IDay)("Prices")
                                End If
                            End If
                        Else
                            If Not IsDBNull(myTables.Rows(IDay)("Prices")) Then
                                Saleroom_money = myTables.Rows(IDay)("Prices")
                            End If
                        End If
                        ' OLE DB binds ? placeholders by position, not by name. The two
                        ' AddWithValue calls must therefore stay in the same order as Docno and
                        ' Roomcode in the SQL, and the "@" names play no part in binding.
                        ' Parameters.Clear is needed because cmd is reused for every row and every
                        ' query.
                        StrSql = "Select Sum(Sumstprice) As Sumstprices "
                        StrSql = StrSql & " From Salestlink Where Docno =? "
                        StrSql = StrSql & " And Roomcode =? "
                        StrSql = StrSql & " And Saleday=" & SeekDate(Dtday_begin) & " "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = StrSql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", myTables.Rows(IDay)("Docno"))
                            .Parameters.AddWithValue("@Roomcode", myTables.Rows(IDay)("Roomcode"))
                            Str_dr = .ExecuteReader
                        End With
                        Str_dr.Read()
                        If Str_dr.HasRows = True Then
                            If Not IsDBNull(Str_dr("Sumstprices")) Then
                                Sum_roomstmoney = CDec(Str_dr("Sumstprices"))
                            End If
                        End If
                        Str_dr.Close()
                        ' Totalpax comes from the first Saledetail row the reader returns for the
                        ' document and room. If no row matches, or the value is DBNull, SumPax
                        ' stays at 0.
                        StrSql = "Select * "
                        StrSql = StrSql & " From Saledetail Where Docno =? "
                        StrSql = StrSql & " And Roomcode =? "
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = StrSql
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", myTables.Rows(IDay)("Docno"))
                            .Parameters.AddWithValue("@Roomcode", myTables.Rows(IDay)("Roomcode"))
                            Str_dr = .ExecuteReader
                        End With
                        Str_dr.Read()
                        If Str_dr.HasRows = True Then
                            If Not IsDBNull(Str_dr("Totalpax")) Then
                                SumPax = CDec(Str_dr("Totalpax"))
                            End If
                        End If
                        Str_dr.Close()
                        ' A room row is added only when its sale money or its Salestlink amount is
                        ' positive. Guestroom carries SumPax, and Totalmoney is the sum of the two
                        ' amounts.
                        If Saleroom_money > 0 Or Sum_roomstmoney > 0 Then
                            Dim DRow As DataRow
                            DRow = myTable.NewRow
                            DRow("Days") = sday
                            DRow("Docno") = myTables.Rows(IDay)("Docno")
                            DRow("Roomcode") = myTables.Rows(IDay)("Roomcode")
                            DRow("Roomtypedes") = myTables.Rows(IDay)("Roomtypedes")
                            DRow("Salemoney") = Saleroom_money
                            DRow("Salestmoney") = Sum_roomstmoney
                            DRow("Guestroom") = SumPax
                            DRow("Totalmoney") = Saleroom_money + Sum_roomstmoney
                            myTable.Rows.Add(DRow)
                        End If
                    Next
                    '-------------------------------------------
                    Dtday_begin = DateAdd(DateInterval.Day, 1, Dtday_begin)
                Loop
                Strtable1 = " ตั้งแต่วันที่ : " & TxtDaybegin.Text & "  ถึงวันที่ : " & TxtDayend.Text & " "
                If mydataset.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(Strreportfile)
                report.Compile()
                report("Companyname") = myCompanyName               '-- ชื่อบริษัท
                report("Printname") = myUserName                    '-- ชื่อผู้พิมพ์
                report("ShowCondition") = Strtable1                  '-- เงื่อนไขการเลือกข้อมูล
                report.RegData(mydataset)
                report.Show()
            End If
            If Me.RadioButton3.Checked Then
                ' Yearly mode: twelve rows, one per month of the chosen year. Every month's row is
                ' added even when all its totals are zero.
                Strreportfile = myReportPath & "\" & "Rep_analysisbyyear.mrt"
                Dim myyear As Date
                Dim Imonth As Integer = 0
                Dim Iyear As Integer = 1
                Dim Smonth As String
                Dim Sumrsvroom As Decimal
                Dim Sumrsvmoney As Decimal
                Dim Sumroom As Decimal
                Dim Summoney As Decimal
                Dim SumStmoney As Decimal
                Dim Sumtotalmoney As Decimal
                Dim Ayear As Integer
                ' TxtCode values of 2500 or more have 543 subtracted before they are used in the
                ' queries; smaller values are used as typed. For example, 2566 becomes 2023 and
                ' 2023 stays 2023. Non-numeric text makes CDbl throw, and the Catch turns that
                ' into a message.
                If CDbl(TxtCode.Text) < 2500 Then
                    Ayear = CInt(TxtCode.Text)
                Else
                    Ayear = CInt(TxtCode.Text) - 543
                End If
                StrSql = " SELECT Arname As Monthdes ,Totalall As Rsvroom,Totalall As Rsvmoney,Totalall As Saleroom,Totalall As Salemoney,"
                StrSql = StrSql & " Totalall As Salestmoney,Totalall As Totalmoney "
                StrSql = StrSql & " From Salehead  Where Docno ='Blank' "
                myDataAdapter = New OleDbDataAdapter(StrSql, myConn)
                mydataset = New DataSet()
                myDataAdapter.Fill(mydataset, "Salehead")
                myTable = mydataset.Tables("Salehead")

                ' Iyear holds the month number, 1 through 12. It feeds Month(...) in every query
                ' and selects the month label below.
                Do While Iyear <= 12
                    Sumrsvroom = 0
                    Sumrsvmoney = 0
                    Sumroom = 0
                    Summoney = 0
                    SumStmoney = 0
                    Sumtotalmoney = 0
                    Smonth = ""
                    ' Each label starts with a two-digit month number and a colon, so the labels
                    ' also sort in month order as text.
                    If Iyear = 1 Then Smonth = "01:มกราคม"
                    If Iyear = 2 Then Smonth = "02:กุมภาพันธ์"
                    If Iyear = 3 Then Smonth = "03:มีนาคม"
                    If Iyear = 4 Then Smonth = "04:เมษายน"
                    If Iyear = 5 Then Smonth = "05:พฤษภาคม"
                    If Iyear = 6 Then Smonth = "06:มิถุนายน"
                    If Iyear = 7 Then Smonth = "07:กรกฏาคม"
                    If Iyear = 8 Then Smonth = "08:สิงหาคม"
                    If Iyear = 9 Then Smonth = "09:กันยายน"
                    If Iyear = 10 Then Smonth = "10:ตุลาคม"
                    If Iyear = 11 Then Smonth = "11:พฤศจิกายน"
                    If Iyear = 12 Then Smonth = "12:ธันวาคม"
                    StrSql = "SELECT Sum(Roomquan) As Roomquans,Sum(Price) As Prices "
                    ' A stay is counted once, in the month and year of its Beginday, so a stay
                    ' that runs into the next month or year adds its rooms and price only once.
                    StrSql = StrSql & " From View_rsv  Where Month(Beginday)=" & Iyear & " "
                    StrSql = StrSql & " And Year(Beginday)=" & Ayear & " "
                    StrSql = StrSql & " And Rsvstatus='R' "
                    myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                    mydatasets = New DataSet()
                    myDataAdapters.Fill(mydatasets, "View_rsv")
                    myTables = mydatasets.Tables("View_rsv")
                    ' An aggregate query without GROUP BY returns exactly one row, so
                    ' Rows(Imonth), with Imonth left at 0, exists even for a month with no
                    ' reservations. The sums are then DBNull, and the totals stay at zero.
                    If Not IsDBNull(myTables.Rows(Imonth)("Roomquans")) Then
                        Sumrsvroom = Sumrsvroom + myTables.Rows(Imonth)("Roomquans")
                    End If
                    If Not IsDBNull(myTables.Rows(Imonth)("Prices")) Then
                        Sumrsvmoney = Sumrsvmoney + myTables.Rows(Imonth)("Prices")
                    End If
                    ' The sales side of the month, also bucketed by the month and year of
                    ' Beginday, with Salestatus 'C' excluded. Count(Roomcode) counts room lines.
                    StrSql = "SELECT Count(Roomcode) As Roomquans,Sum(Price) As Prices "
                    StrSql = StrSql & " From View_sale  Where Month(Beginday)=" & Iyear & " "
                    StrSql = StrSql & " And Year(Beginday)=" & Ayear & " "
                    StrSql = StrSql & " And Salestatus<>'C' "
                    myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                    mydatasets = New DataSet()
                    myDataAdapters.Fill(mydatasets, "View_sale")
                    myTables = mydatasets.Tables("View_sale")
                    If Not IsDBNull(myTables.Rows(Imonth)("Roomquans")) Then
                        Sumroom = myTables.Rows(Imonth)("Roomquans")
                    End If
                    If Not IsDBNull(myTables.Rows(Imonth)("Prices")) Then
                        Summoney = myTables.Rows(Imonth)("Prices")
                    End If
                    ' Salestlink is bucketed by Saleday rather than Beginday, so this amount
                    ' follows the date of each line while the room figures follow the start of
                    ' each stay.
                    StrSql = "Select Sum(Sumstprice) As Sumstprices  From Salestlink "
                    StrSql = StrSql & " Where Month(Saleday)=" & Iyear & " "
                    StrSql = StrSql & " And Year(Saleday)=" & Ayear & " "
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = StrSql
                        .Connection = myConn
                        Str_dr = .ExecuteReader
                    End With
                    Str_dr.Read()
                    If Str_dr.HasRows = True Then
                        If Not IsDBNull(Str_dr("Sumstprices")) Then
                            SumStmoney = CDec(Str_dr("Sumstprices"))
                        End If
                    End If
                    Str_dr.Close()
                    Dim DRow As DataRow
                    DRow = myTable.NewRow
                    DRow("Monthdes") = Smonth
                    DRow("Rsvroom") = Sumrsvroom
                    DRow("Rsvmoney") = Sumrsvmoney
                    DRow("Saleroom") = Sumroom
                    DRow("Salemoney") = Summoney
                    DRow("Salestmoney") = SumStmoney
                    ' Same combination as the daily Totalmoney: reservation money, sale money and
                    ' Salestlink money for the month.
                    DRow("Totalmoney") = Sumrsvmoney + Summoney + SumStmoney
                    myTable.Rows.Add(DRow)
                    Iyear = Iyear + 1
                Loop
                ' The caption shows TxtCode as typed, so a value of 2500 or more appears
                ' unconverted while the queries use the converted year.
                Strtable1 = "ประจำปี: " & TxtCode.Text
                If mydataset.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(Strreportfile)
                report.Compile()
                report("Companyname") = myCompanyName               '-- ชื่อบริษัท
                report("Printname") = myUserName                    '-- ชื่อผู้พิมพ์
                report("ShowCondition") = Strtable1                  '-- เงื่อนไขการเลือกข้อมูล
                report.RegData(mydataset)
                report.Show()
            End If

            If Me.RadioButton4.Checked Then
                ' Ranking mode: the ten Stcode/Stdes groups in View_salest with the largest
                ' Sum(Sumstprice) for the year, excluding Salestatus 'C'.
                Strreportfile = myReportPath & "\" & "Rep_analysisbystcodeyear.mrt"
                Dim myyear As Date
                Dim Imonth As Integer = 0
                Dim Iyear As Integer = 1
                Dim Ayear As Integer
                Dim SumStmoney As Decimal
                Dim SumCutquan As Decimal
                Dim Caption As String
                If CDbl(TxtCode.Text) < 2500 Then
                    Ayear = CInt(TxtCode.Text)
                Else
                    Ayear = CInt(TxtCode.Text) - 543
                End If
                StrSql = " SELECT Arcode As Stcode ,Arname As Stdes ,Totalall As Stquan,Totalall As Salemoney "
                StrSql = StrSql & " From Salehead  Where Docno ='Blank' "
                myDataAdapter = New OleDbDataAdapter(StrSql, myConn)
                mydataset = New DataSet()
                myDataAdapter.Fill(mydataset, "Salehead")
                myTable = mydataset.Tables("Salehead")
                SumCutquan = 0
                SumStmoney = 0
                Caption = ""
                ' Rows arrive sorted by the summed price in descending order, so the first ten are
                ' the largest. Ties at the cut-off follow whatever order the database returns.
                StrSql = "Select Stcode,Stdes,Sum(Cutquan) As Cutquans,Sum(Sumstprice) As Sumstprices  From View_salest "
                StrSql = StrSql & " Where  Year(Saleday)=" & Ayear & " "
                StrSql = StrSql & " And Salestatus<>'C' "
                StrSql = StrSql & " Group By Stcode,Stdes "
                StrSql = StrSql & " Order by Sumstprices DESC"
                myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                mydatasets = New DataSet()
                myDataAdapters.Fill(mydatasets, "View_salest")
                myTables = mydatasets.Tables("View_salest")
                For Imonth = 0 To myTables.Rows.Count - 1
                    ' Indexes 0 through 9 keep at most ten rows; the loop still runs over the
                    ' remaining rows without adding them. With fewer than ten groups, all of them
                    ' are written.
                    If Imonth <= 9 Then
                        Dim DRow As DataRow
                        DRow = myTable.NewRow
                        DRow("Stcode") = myTables.Rows(Imonth)("Stcode")
                        DRow("Stdes") = myTables.Rows(Imonth)("Stdes")
                        ' A DBNull sum becomes 0.0, so every row carries a number in both value
                        ' columns.
                        If Not IsDBNull(myTables.Rows(Imonth)("Cutquans")) Then
                            DRow("Stquan") = myTables.Rows(Imonth)("Cutquans")
                        Else
                            DRow("Stquan") = 0.0
                        End If
                        If Not IsDBNull(myTables.Rows(Imonth)("Sumstprices")) Then
                            DRow("Salemoney") = myTables.Rows(Imonth)("Sumstprices")
                        Else
                            DRow("Salemoney") = 0.0
                        End If
                        myTable.Rows.Add(DRow)
                    End If
                Next
                Strtable1 = "ประจำปี: " & TxtCode.Text
                If mydataset.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(Strreportfile)
                report.Compile()
                report("Companyname") = myCompanyName               '-- ชื่อบริษัท
                report("Printname") = myUserName                    '-- ชื่อผู้พิมพ์
                report("ShowCondition") = Strtable1                  '-- เงื่อนไขการเลือกข้อมูล
                report.RegData(mydataset)
                report.Show()
            End If
            If Me.RadioButton5.Checked Then
                ' Ranking mode: the ten Arcode/Arname groups with the largest summed Totalremain
                ' among Salehead rows whose Days falls in the year, excluding Salestatus 'C'.
                Strreportfile = myReportPath & "\" & "Rep_analysisbyarcodeyear.mrt"
                Dim myyear As Date
                Dim Imonth As Integer = 0
                Dim Iyear As Integer = 1
                Dim Ayear As Integer
                Dim SumStmoney As Decimal
                Dim SumCutquan As Decimal
                Dim Caption As String
                If CDbl(TxtCode.Text) < 2500 Then
                    Ayear = CInt(TxtCode.Text)
                Else
                    Ayear = CInt(TxtCode.Text) - 543
                End If
                StrSql = " SELECT Arcode,Arname,Totalall As Salemoney "
                StrSql = StrSql & " From Salehead  Where Docno ='Blank' "
                myDataAdapter = New OleDbDataAdapter(StrSql, myConn)
                mydataset = New DataSet()
                myDataAdapter.Fill(mydataset, "Salehead")
                myTable = mydataset.Tables("Salehead")
                SumCutquan = 0
                SumStmoney = 0
                Caption = ""
                ' Grouping by both Arcode and Arname means one Arcode stored with two different
                ' names yields two groups, which can take two of the ten places.
                StrSql = "Select Arcode,Arname,Sum(Totalremain) As Totalremains  From Salehead "
                StrSql = StrSql & " Where  Year(Days)=" & Ayear & " "
                StrSql = StrSql & " And Salestatus<>'C' "
                StrSql = StrSql & " Group By Arcode,Arname "
                StrSql = StrSql & " Order by Totalremains DESC "
                myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                mydatasets = New DataSet()
                myDataAdapters.Fill(mydatasets, "Salehead")
                myTables = mydatasets.Tables("Salehead")
                For Imonth = 0 To myTables.Rows.Count - 1
                    If Imonth <= 9 Then
                        Dim DRow As DataRow
                        DRow = myTable.NewRow
                        DRow("Arcode") = myTables.Rows(Imonth)("Arcode")
                        DRow("Arname") = myTables.Rows(Imonth)("Arname")
                        If Not IsDBNull(myTables.Rows(Imonth)("Totalremains")) Then
                            DRow("Salemoney") = myTables.Rows(Imonth)("Totalremains")
                        Else
                            DRow("Salemoney") = 0.0
                        End If
                        myTable.Rows.Add(DRow)
                    End If
                Next
                Strtable1 = "ประจำปี: " & TxtCode.Text
                If mydataset.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(Strreportfile)
                report.Compile()
                report("Companyname") = myCompanyName               '-- ชื่อบริษัท
                report("Printname") = myUserName                    '-- ชื่อผู้พิมพ์
                report("ShowCondition") = Strtable1                  '-- เงื่อนไขการเลือกข้อมูล
                report.RegData(mydataset)
                report.Show()
            End If
            If Me.RadioButton6.Checked Then
                ' Ranking mode by Salecode, using the same top-ten rule, with each name looked up
                ' from Personcode.
                Strreportfile = myReportPath & "\" & "Rep_analysisbysalecodeyear.mrt"
                Dim myyear As Date
                Dim Imonth As Integer = 0
                Dim Iyear As Integer = 1
                Dim Ayear As Integer
                Dim SumStmoney As Decimal
                Dim SumCutquan As Decimal
                Dim Caption As String
                If CDbl(TxtCode.Text) < 2500 Then
                    Ayear = CInt(TxtCode.Text)
                Else
                    Ayear = CInt(TxtCode.Text) - 543
                End If
                StrSql = " SELECT Salecode,Arname As Salename,Totalall As Salemoney "
                StrSql = StrSql & " From Salehead  Where Docno ='Blank' "
                myDataAdapter = New OleDbDataAdapter(StrSql, myConn)
                mydataset = New DataSet()
                myDataAdapter.Fill(mydataset, "Salehead")
                myTable = mydataset.Tables("Salehead")
                SumCutquan = 0
                SumStmoney = 0
                Caption = ""
                ' Grouped by Salecode alone. SQL puts all headers without a Salecode into one
                ' group with a null key, and that group competes for a top-ten place like any
                ' other.
                StrSql = "Select Salecode,Sum(Totalremain) As Totalremains  From Salehead "
                StrSql = StrSql & " Where  Year(Days)=" & Ayear & " "
                StrSql = StrSql & " And Salestatus<>'C' "
                StrSql = StrSql & " Group By Salecode "
                StrSql = StrSql & " Order by Totalremains DESC "
                myDataAdapters = New OleDbDataAdapter(StrSql, myConn)
                mydatasets = New DataSet()
                myDataAdapters.Fill(mydatasets, "Salehead")
                myTables = mydatasets.Tables("Salehead")
                For Imonth = 0 To myTables.Rows.Count - 1
                    If Imonth <= 9 Then
                        Dim DRow As DataRow
                        DRow = myTable.NewRow
                        DRow("Salecode") = myTables.Rows(Imonth)("Salecode")
                        ' AndAlso stops before the comparison when Salecode is DBNull. For a null
                        ' or empty code the lookup is skipped, and Salename keeps the new row's
                        ' default of DBNull.
                        If Not IsDBNull(myTables.Rows(Imonth)("Salecode")) AndAlso myTables.Rows(Imonth)("Salecode") <> "" Then
                            StrSql = "Select * From Personcode Where Personcode=? "
                            With cmd
                                .CommandType = CommandType.Text
                                .CommandText = StrSql
                                .Connection = myConn
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Personcode", myTables.Rows(Imonth)("Salecode"))
                                Str_dr = .ExecuteReader
                            End With
                            ' When no Personcode row matches, Salename is set to an empty string
                            ' rather than left DBNull.
                            Str_dr.Read()
                            If Str_dr.HasRows = True Then
                                DRow("Salename") = Str_dr("Personname")
                            Else
                                DRow("Salename") = ""
                            End If
                            Str_dr.Close()
                        End If
                        If Not IsDBNull(myTables.Rows(Imonth)("Totalremains")) Then
                            DRow("Salemoney") = myTables.Rows(Imonth)("Totalremains")
                        Else
                            DRow("Salemoney") = 0.0
                        End If
                        myTable.Rows.Add(DRow)
                    End If
                Next
                Strtable1 = "ประจำปี: " & TxtCode.Text
                If mydataset.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(Strreportfile)
                report.Compile()
                report("Companyname") = myCompanyName               '-- ชื่อบริษัท
                report("Printname") = myUserName                    '-- ชื่อผู้พิมพ์
                report("ShowCondition") = Strtable1                  '-- เงื่อนไขการเลือกข้อมูล
                report.RegData(mydataset)
                report.Show()
            End If
        Catch ex As Exception
            ' Any failure in the mode blocks ends the whole run with one message that appends
            ' ex.Message; examples are an unparsable year, a failed query or a failed report load.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the Stimulsoft designer for the checked mode's template with data registered. Each
    ''' mode runs an aliased SELECT like the one PrintData uses, but over all of Salehead with no
    ''' filter, so the designer's data source carries column names like those the printed report
    ''' receives. The permission check, cursor handling and connection handling follow PrintData.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim Report As New StiReport
        Dim cmd As New System.Data.OleDb.OleDbCommand
        Dim StrSql As String
        Dim Strreport As String
        Dim Strtables As String
        Dim mDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim mDataset As System.Data.DataSet

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked Then
                Strreport = myReportPath & "\" & "Rep_analysisbyday.mrt"

                StrSql = "SELECT Days,Totalall As Rsvroom,Totalall As Rsvmoney,Totalall As Saleroom,Totalall As Salemoney,"
                StrSql = StrSql & " Totalall As Salestmoney,Totalall As Totalmoney "
                ' Without a WHERE clause, the fill reads every Salehead row into memory before the
                ' designer opens.
                StrSql = StrSql & " From Salehead  "
                Strtables = "Salehead"
                mDataAdapter = New OleDb.OleDbDataAdapter(StrSql, myConn)
                mDataset = New DataSet
                mDataAdapter.Fill(mDataset, Strtables)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(Strreport)
                Report.RegData(mDataset)

                ' Design shows the designer for the loaded template with mDataset registered as
                ' its data.
                Report.Design()
            End If

            If RadioButton2.Checked Then
                Strreport = myReportPath & "\" & "Rep_analysisbyroom.mrt"

                StrSql = "SELECT Docno,Days,Arcode As Roomcode,Arname As Roomtypedes ,Totalall As Saleroom,Totalall As Salemoney,"
                StrSql = StrSql & " Totalall As Salestmoney,Totalall As Guestroom,Totalall As Totalmoney "
                StrSql = StrSql & " From Salehead  "
                Strtables = "Salehead"
                mDataAdapter = New OleDb.OleDbDataAdapter(StrSql, myConn)
                mDataset = New DataSet
                mDataAdapter.Fill(mDataset, Strtables)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(Strreport)
                Report.RegData(mDataset)

                Report.Design()
            End If
            If RadioButton3.Checked Then
                Strreport = myReportPath & "\" & "Rep_analysisbyyear.mrt"
                StrSql = " SELECT Arname As Monthdes ,Totalall As Rsvroom,Totalall As Rsvmoney,Totalall As Saleroom,Totalall As Salemoney,"
                StrSql = StrSql & " Totalall As Salestmoney,Totalall As Totalmoney "
                StrSql = StrSql & " From Salehead  "
                Strtables = "Salehead"
                mDataAdapter = New OleDb.OleDbDataAdapter(StrSql, myConn)
                mDataset = New DataSet
                mDataAdapter.Fill(mDataset, Strtables)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(Strreport)
                Report.RegData(mDataset)

                Report.Design()
            End If

            If RadioButton4.Checked Then
                Strreport = myReportPath & "\" & "Rep_analysisbystcodeyear.mrt"
                StrSql = " SELECT Arcode As Stcode ,Arname As Stdes ,Totalall As Stquan,Totalall As Salemoney "
                StrSql = StrSql & " From Salehead  "
                Strtables = "Salehead"
                mDataAdapter = New OleDb.OleDbDataAdapter(StrSql, myConn)
                mDataset = New DataSet
                mDataAdapter.Fill(mDataset, Strtables)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(Strreport)
                Report.RegData(mDataset)

                Report.Design()
            End If
            If RadioButton5.Checked Then
                Strreport = myReportPath & "\" & "Rep_analysisbyarcodeyear.mrt"
                StrSql = "Select Arcode,Arname,Totalall As Salemoney  From Salehead "
                Strtables = "Salehead"
                mDataAdapter = New OleDb.OleDbDataAdapter(StrSql, myConn)
                mDataset = New DataSet
                mDataAdapter.Fill(mDataset, Strtables)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(Strreport)
                Report.RegData(mDataset)

                Report.Design()
            End If
            If RadioButton6.Checked Then
                Strreport = myReportPath & "\" & "Rep_analysisbysalecodeyear.mrt"
                StrSql = " SELECT Salecode,Arname As Salename,Totalall As Salemoney From Salehead  "
                Strtables = "Salehead"
                mDataAdapter = New OleDb.OleDbDataAdapter(StrSql, myConn)
                mDataset = New DataSet
                mDataAdapter.Fill(mDataset, Strtables)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(Strreport)
                Report.RegData(mDataset)

                Report.Design()
            End If


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Permission row for myUserCode and this form's Name. The three flag columns are
    ''' assigned to Boolean fields by implicit conversion. On any error the message is shown and the
    ''' flags keep their previous values.
    ''' </summary>
    Private Sub CleckPermission()
        Dim cmd As New OleDbCommand
        Dim Strform As String
        Dim StrSql As String
        Strform = Me.Name
        Dim Str_dr As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The parameters are added in placeholder order, Personcode first and then Formname,
            ' because OLE DB binds them by position.
            StrSql = "Select * From Permission Where Personcode=? "
            StrSql = StrSql & "And Formname=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Strform)
                Str_dr = .ExecuteReader
            End With
            Str_dr.Read()
            ' Only the first matching row is read. With no row, nothing changes and all three
            ' flags stay True. A DBNull in any flag column fails the Boolean conversion, and the
            ' Catch reports it.
            If Str_dr.HasRows = True Then
                mCanopen = Str_dr("Canopen")
                mCanprint = Str_dr("Canprint")
                mCandesign = Str_dr("Candesign")
                ' Disabling the toolbar buttons only affects clicks. F5 and F6 call PrintData and
                ' DesignReport directly, and those methods check the flags themselves.
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCanopen = False Then myConn.Close()
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The two date modes share one layout: both pickers and both labels visible, TxtCode hidden.
    ''' The handler does not test Checked, so it also runs when the button is unchecked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.TxtDaybegin.Visible = True
        Me.TxtDayend.Visible = True
        Me.TxtCode.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.TxtDaybegin.Visible = True
        Me.TxtDayend.Visible = True
        Me.TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' The year modes show only Label1 and TxtCode. Each selection resets TxtCode to the current
    ''' year, so a year typed before switching between year modes is replaced. Label2's text is set
    ''' even though the label is hidden.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "ประจำปี"
        Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.TxtCode.Text = Year(Now())
        Me.TxtCode.Visible = True
        Me.TxtDaybegin.Visible = False
        Me.TxtDayend.Visible = False
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "ประจำปี"
        Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.TxtCode.Text = Year(Now())
        Me.TxtCode.Visible = True
        Me.TxtDaybegin.Visible = False
        Me.TxtDayend.Visible = False
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "ประจำปี"
        Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.TxtCode.Text = Year(Now())
        Me.TxtCode.Visible = True
        Me.TxtDaybegin.Visible = False
        Me.TxtDayend.Visible = False
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ประจำปี"
        Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.TxtCode.Text = Year(Now())
        Me.TxtCode.Visible = True
        Me.TxtDaybegin.Visible = False
        Me.TxtDayend.Visible = False
    End Sub
End Class
