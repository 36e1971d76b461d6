''' <summary>
''' The screens added for the log, the sales and room-status reports and the room plan, each as
''' Frm_main opens it (New, then Show runs its Load): a written log event listed, a report filled
''' and previewed, the plan counting rooms per day and room type.
''' </summary>
Public Class ReportFormsTests

    ''' <summary>The rows of the open report preview's band over the table, one cell text per column; the preview is closed.</summary>
    Private Shared Function PreviewRows(ByVal table As String) As String()()
        ' Single fails the test unless exactly one window of the preview's type name is open, so a
        ' Print that opened no preview, or one left open by an earlier click, is caught here.
        Dim preview As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "StiPreviewForm")
        Try
            Return Cells(preview, table)
        Finally
            ' Closing in Finally runs even when Cells throws, so no preview stays open to break
            ' the Single lookup of the next test.
            preview.Close()
        End Try
    End Function

    ''' <summary>The day is written as CheckDate's text and found by SeekDate's literal, on an Access and on a SQL Server database.</summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ProgramLogListsTheEventsWrittenOnTheDays(ByVal sqlServer As Boolean)
        ' The theory runs twice, once per kind of database, and both rows below go into the same
        ' Programlog table.
        NewDatabase(sqlServer)
        ' Written as Frm_roomtrans.LogLookups.vb SaveLog writes it: the day as CheckDate text, the time as Timenow.
        myConn.Open()
        ' Run goes through myConn, which is opened by hand around it; this is today's SA event,
        ' the one row the default seek lists.
        Run("Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode) Values (?,?,?,?,?,?)", "SA", "S0001", CheckDate(Date.Now), Timenow(), "T", "001")
        myConn.Close()
        ' This RE row is dated Day(-3), outside the range the log opens with, so it only appears
        ' once the begin day is moved back.
        Execute("Insert Into Programlog Values ('RE', 'R0001', ?, '09:00', 'A', '001')", Day(-3))
        Dim messages As New List(Of String)
        ' Message boxes shown while the form works are recorded in messages instead of blocking
        ' the test, and the test expects none.
        Dim closing As Timer = AnswerMessages(messages)
        Dim log As New Frm_programlog
        Try
            ' Show runs Load, which seeks the opening range: only the SA row of today is listed.
            log.Show()
            Assert.Equal(1, log.GridView.RowCount)
            Assert.Equal("S0001", log.GridView.GetRowCellValue(0, "Refdoc"))
            ' The grid shows a text for the event code SA, which the inserted row does not hold.
            Assert.Equal("ย้ายห้องพัก", log.GridView.GetRowCellValue(0, "Eventdes"))

            ' Moving the begin day back three days to the RE row's date and seeking again lists
            ' both rows.
            log.TxtBeginday.DateTime = Now.Date.AddDays(-3)
            log.BtnSeek.PerformClick()
            Assert.Equal(2, log.GridView.RowCount)
            ' Row 0 is now the RE row, as its system text shows, so the older row comes before
            ' today's SA row.
            Assert.Equal("การจองห้องพัก", log.GridView.GetRowCellValue(0, "Systemdes"))
            Assert.Empty(messages)
        Finally
            closing.Dispose()
            log.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Of the three sales, S0002 and S0003 both have status O, but S0003 lies ten days back, so
    ''' only S0002 fits both the status and the dates.
    ''' </summary>
    <Fact>
    Public Sub SaleReportPreviewsTheSalesOfTheStatusChosen()
        NewDatabase()
        Execute("Insert Into Salehead (Docno, Beginday, Endday, Arname, Salestatus, Totalall) Values " &
                "('S0001', ?, ?, 'John Smith', 'I', 1000), ('S0002', ?, ?, 'Jane Smith', 'O', 2000), ('S0003', ?, ?, 'Old Guest', 'O', 500)",
                Day(0), Day(1), Day(0), Day(2), Day(-10), Day(-9))
        Dim messages As New List(Of String)
        Dim closing As Timer = AnswerMessages(messages)
        Dim report As New Frm_repsale
        Try
            report.Show()
            ' Choosing the status option makes the status combo visible, and index 1 of its list
            ' is O.
            report.RadioButton2.Checked = True
            Assert.True(report.ComboSalestatus.Visible)
            report.ComboSalestatus.SelectedIndex = 1            ' O = Check OUT
            report.ToolStripPrint.PerformClick()

            ' Assert.Single proves that S0001 (status I) and the older S0003 are both left out.
            Dim row As String() = Assert.Single(PreviewRows("Salehead"))
            Assert.Equal("S0002", row(0))
            Assert.Empty(messages)
        Finally
            closing.Dispose()
            report.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RoomStatusReportPreviewsTheRoomsInUseOnTheDay()
        NewDatabase()
        ' Room 101 is occupied by the stay below, which runs from yesterday to tomorrow; room 102
        ' is vacant and has no sale.
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomstatus) Values ('101', 'STD', 'OCC'), ('102', 'STD', 'VAC')")
        Execute("Insert Into Salehead (Docno, Beginday, Endday, Salestatus, Totalall) Values ('S0001', ?, ?, 'I', 1000)", Day(-1), Day(1))
        Execute("Insert Into Saledetail (Docno, Roomcode, Roomtypecode, Totalpax) Values ('S0001', '101', 'STD', 2)")
        Execute("Insert Into Saleguestname (Docno, Roomcode, Item, Guestname) Values ('S0001', '101', 1, 'John Smith')")
        Dim messages As New List(Of String)
        Dim closing As Timer = AnswerMessages(messages)
        Dim report As New Frm_reproomstatus
        Try
            report.Show()
            ' The end-day box is hidden, so the report covers a single day.
            Assert.False(report.Txtdayend.Visible)              ' one day
            report.ToolStripPrint.PerformClick()

            Dim row As String() = Assert.Single(PreviewRows("View_saleguest"))
            ' Room 101 appears with its folio and its guest's name, while the vacant room 102
            ' gives no row.
            Assert.Equal({"101", "S0001", "", "John Smith"}, row.Take(4).ToArray())
            Assert.Empty(messages)
        Finally
            closing.Dispose()
            report.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PlanCountsRoomsPerDayAndRoomType()
        NewDatabase()
        Execute("Insert Into Roomtypecode Values ('DLX', 'Deluxe'), ('STD', 'Standard')")
        ' Four rooms: three STD and one DLX marked NOU, which the plan counts as not in use.
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomstatus) Values ('101', 'STD', 'VAC'), ('102', 'STD', 'OCC'), ('103', 'STD', 'VAC'), ('201', 'DLX', 'NOU')")
        Execute("Insert Into RSVhead (Docno, Beginday, Endday, Rsvstatus) Values ('R0001', ?, ?, 'R')", Day(0), Day(1))
        Execute("Insert Into RSVdetail (Docno, Roomtypecode, Roomquan) Values ('R0001', 'STD', 1)")
        Execute("Insert Into Salehead (Docno, Beginday, Endday, Salestatus) Values ('S0001', ?, ?, 'I')", Day(0), Day(2))
        Execute("Insert Into Saledetail (Docno, Roomcode, Roomtypecode) Values ('S0001', '102', 'STD')")
        Dim messages As New List(Of String)
        Dim closing As Timer = AnswerMessages(messages)
        Dim plan As New Frm_simplan
        Try
            plan.Show()                                         ' today's plan
            Dim counts As Func(Of DevExpress.XtraGrid.Views.Grid.GridView, Integer, String(), String) =
                Function(view, row, fields) String.Join(" ", fields.Select(Function(f) CStr(view.GetRowCellValue(row, f))))
            Dim whole As String() = {"Allroom", "AllNouse", "AllRSV", "AllIN", "Allremain"}
            Assert.Equal(1, plan.GridViewPlan.RowCount)
            ' Today gives 4 rooms, 1 not in use (201), 1 reserved (R0001), 1 in house (S0001 in
            ' 102), and 4 − 1 − 1 − 1 = 1 remaining.
            Assert.Equal("4 1 1 1 1", counts(plan.GridViewPlan, 0, whole))
            Dim perType As String() = {"Roomtypecode", "GAll", "GNouse", "GRSV", "GIN", "Gremain"}
            ' DLX holds only room 201, which is not in use, so nothing is left of it; STD gives 3
            ' − 1 reserved − 1 in house = 1.
            Assert.Equal("DLX 1 1 0 0 0", counts(plan.GridViewRoom, 0, perType))
            Assert.Equal("STD 3 0 1 1 1", counts(plan.GridViewRoom, 1, perType))

            ' The reservation leaves on its end day; the stay goes on.
            plan.TxtEndday.DateTime = Now.Date.AddDays(1)
            ' Seeking through tomorrow gives two day rows, and row 1 is tomorrow.
            plan.BtnSeek.PerformClick()
            Assert.Equal(2, plan.GridViewPlan.RowCount)
            ' Tomorrow is R0001's Endday, so it no longer counts, while S0001 runs to Day(2): 4 −
            ' 1 − 0 − 1 = 2 remaining.
            Assert.Equal("4 1 0 1 2", counts(plan.GridViewPlan, 1, whole))
            Assert.Empty(messages)
        Finally
            closing.Dispose()
            plan.Dispose()
        End Try
    End Sub

End Class
