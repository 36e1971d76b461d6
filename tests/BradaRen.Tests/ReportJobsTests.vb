Imports System.IO

''' <summary>
''' The report screens, each opened from its item in the main window's menu and run as a user runs
''' it on rows in the shapes the front-office and stock screens write: an option printed (F5) shows
''' the rows its dates and codes select, with the names it looks up in its condition line, and
''' Design (F6) opens its template over the data it registers. Then the options whose SQL differs
''' in kind: Month()/Year() in the yearly analysis, the reservation plan built on an empty-template
''' query, the night audit's division and the day's money totals over sums with fractions.
''' </summary>
Public Class ReportJobsTests

    ''' <summary>
    ''' Shared by the watcher in Open, which adds to it, and by Print and Design, which assert it
    ''' stays empty after each click.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' Replaced on each Print by the preview's Variables band, keyed by each row's first cell with
    ''' its second cell as value.
    ''' </summary>
    Private variables As Dictionary(Of String, String)
    ''' <summary>
    ''' Set by the watcher when a designer window opens; Design clears it first, so it stays Nothing
    ''' if no designer opened.
    ''' </summary>
    Private designed As String

    ''' <summary>
    ''' Opens the screen from its item in the main window's menu and runs the job on it, noting each
    ''' message box (answered OK) and each designer that opens (its template and the tables it was
    ''' given), which is then closed; any other window that opens goes to other.
    ''' </summary>
    Private Sub Open(Of T As Form)(ByVal menu As Func(Of Frm_main, Object), ByVal job As Action(Of T), Optional ByVal other As Action(Of Form) = Nothing)
        ' The callback gets each window that opens while the timer runs, and the checks go in
        ' order: message box, then designer, then any other window.
        Dim watching As Timer = Answer(
            Sub(window)
                If MessageText(window) IsNot Nothing Then
                    messages.Add(MessageText(window))
                    ' Setting DialogResult closes the box as if OK were pressed, so the screen's
                    ' code goes on past it.
                    window.DialogResult = DialogResult.OK
                ElseIf window.GetType().Name = "StiDesignerForm" Then
                    ' Backslashes become slashes before GetFileName, so only the template's file
                    ' name is kept, for example "Rep_rsvbystatus.mrt : RSVhead" with its tables
                    ' joined by commas.
                    designed = Path.GetFileName(window.Text.Replace("\", "/")) & " : " & String.Join(",", DesignerTables(window))
                    ' Closing the designer lets the click that opened it return to the job.
                    window.Close()
                ElseIf other IsNot Nothing Then
                    ' The stock test's seek dialog is handled here.
                    other(window)
                End If
            End Sub)
        Try
            ' The screen is opened from its menu item and the job runs on it while the watcher is
            ' active.
            job(OpenScreen(Of T)(menu))
        Finally
            ' These run even when an assertion inside the job fails, so the watcher stops and
            ' CloseMain is called before the next test.
            watching.Dispose()
            CloseMain()
        End Try
    End Sub

    Private Shared Function Tool(ByVal form As Form, ByVal name As String) As ToolStripItem
        ' Items(name) gives Nothing for an unknown name, so a wrong tool name fails at
        ' PerformClick.
        Return Find(Of ToolStrip)(form, "ToolStrip").Items(name)
    End Function

    ''' <summary>Clicks Print: the rows of the preview's band over the table (cell texts); its variables go to variables.</summary>
    Private Function Print(ByVal form As Form, ByVal table As String) As String()()
        Tool(form, "ToolStripPrint").PerformClick()
        ' Checked right after the click, so an error box raised while printing fails here instead
        ' of at the preview lookup.
        Assert.Empty(messages)
        Dim preview As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.GetType().Name = "StiPreviewForm")
        Try
            ' ToDictionary throws if two variable rows share a name.
            variables = Cells(preview, "Variables").ToDictionary(Function(r) r(0), Function(r) r(1))
            Return Cells(preview, table)
        Finally
            preview.Close()
        End Try
    End Function

    ''' <summary>The first cell of each row printed.</summary>
    Private Function Printed(ByVal form As Form, ByVal table As String) As String()
        ' For most reports the first cell is the document or code number, so the result can be
        ' compared with a plain list of keys.
        Return Print(form, table).Select(Function(r) r(0)).ToArray()
    End Function

    ''' <summary>Clicks Design: "template file : registered tables" of the designer that opened.</summary>
    Private Function Design(ByVal form As Form) As String
        ' Cleared so that a value left from an earlier Design can't pass for this one.
        designed = Nothing
        Tool(form, "ToolStripDesign").PerformClick()
        Assert.Empty(messages)
        Return designed
    End Function

    <Fact>
    Public Sub StockReportPrintsTheGroupPickedInItsSeekDialog()
        NewDatabase()
        Execute("Insert Into Stgroupcode Values ('G1', 'Drinks'), ('G2', 'Snacks')")
        ' A003 is also in G1 but has Cuttype N and a quantity of 0, so only A001 is printed for
        ' the group.
        Execute("Insert Into Stcodehead (Stcode, Stdes, Stgroupcode, Cuttype, Stquan) Values ('A001', 'Water', 'G1', 'Y', 3), ('A002', 'Chips', 'G2', 'Y', 5), ('A003', 'Ice', 'G1', 'N', 0)")
        Open(Of Frm_repstinfo)(Function(main) main.mnuRepstock,
            Sub(form)
                ' The group option is chosen, then the seek button opens the dialog handled by the
                ' third argument, which types "Dri" and picks the match; the end box then shows
                ' the group's name.
                form.RadioButton2.PerformClick()
                form.BtnSeekbegin.PerformClick()
                Assert.Equal("Drinks", form.TxtCodeend.Text)
                Assert.Equal({"A001"}, Printed(form, "Stcodehead"))      ' the group's stocked items
                Assert.Equal("กลุ่มสินค้า   G1 : Drinks", variables("ShowCondition"))
                Assert.Equal("Rep_stremainbygroup.mrt : Stcodehead", Design(form))
            End Sub,
            Sub(seek)
                ' Runs inside the watcher when the seek dialog opens, before BtnSeekbegin's click
                ' returns.
                Find(Of TextBox)(seek, "TxtSeek").Text = "Dri"
                Pick(seek)
            End Sub)
    End Sub

    <Fact>
    Public Sub GoodsReceivedReportPrintsTheSuppliersDocumentsOfTheDays()
        NewDatabase()
        Execute("Insert Into Apcode (Apcode, Apname) Values ('AP1', 'Fresh Foods'), ('AP2', 'Other')")
        Execute("Insert Into Recvsthead (Docno, Days, Apcode, Apname, Recvtype, Taxtype, Totalall, Usercode) Values " &
                "('RC1', ?, 'AP1', 'Fresh Foods', '1', '1', 100, '001'), ('RC2', ?, 'AP2', 'Other', '1', '1', 50, '001'), ('RC3', ?, 'AP1', 'Fresh Foods', '1', '1', 70, '001')", Day(0), Day(0), Day(-3))
        Open(Of Frm_reprecvst)(Function(main) main.mnuReprecv,
            Sub(form)
                form.RadioButton6.PerformClick()
                form.TxtCode.Text = "AP1"
                Assert.Equal({"RC1"}, Printed(form, "Recvsthead"))
                Assert.EndsWith("รหัสผู้จำหน่าย : AP1  ชื่อผู้จำหน่าย :  Fresh Foods", variables("ShowCondition"))
                Assert.Equal("Rep_recvstbyap.mrt : Recvsthead", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub IssuesReportPrintsTheLinesOfTheIssueType()
        NewDatabase()
        Execute("Insert Into Opencode Values ('O1', 'Kitchen'), ('O2', 'Bar')")
        Execute("Insert Into Openhead (Docno, Days, Personcode, Personname, Opencode, Jobno, Usercode) Values ('OP1', ?, '001', 'Admin', 'O1', 'J1', '001'), ('OP2', ?, '001', 'Admin', 'O2', 'J1', '001')", Day(0), Day(0))
        Execute("Insert Into Opendetail (Docno, Stcode, Stdes, Quan, Cost, Amount) Values ('OP1', 'A001', 'Water', 2, 10, 20), ('OP1', 'A002', 'Chips', 1, 15, 15), ('OP2', 'A001', 'Water', 1, 10, 10)")
        Open(Of Frm_repopenst)(Function(main) main.mnuRepopen,
            Sub(form)
                form.RadioButton3.PerformClick()
                form.TxtCode.Text = "O1"
                ' Columns 0, 5 and 10 are the document, item code and amount; only OP1's two lines
                ' are of type O1, and OP2 (type O2) is left out.
                Assert.Equal({"OP1 A001 20.00", "OP1 A002 15.00"}, Print(form, "View_open").Select(Function(r) r(0) & " " & r(5) & " " & r(10)))
                Assert.EndsWith("รหัสประเภทการเบิก : O1  รายละเอียด : Kitchen", variables("ShowCondition"))
                Assert.Equal("Rep_openstbyopen.mrt : View_open", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReservationReportPrintsTheStaysOfTheStatusBeginningOnTheDays()
        NewDatabase()
        Execute("Insert Into RSVhead (Docno, Days, Beginday, Endday, Rsvcode, Rsvname, Rsvstatus) Values " &
                "('RS1', ?, ?, ?, 'C1', 'John', 'R'), ('RS2', ?, ?, ?, 'C1', 'John', 'C'), ('RS3', ?, ?, ?, 'C2', 'Jane', 'R')", Day(0), Day(0), Day(2), Day(0), Day(0), Day(1), Day(0), Day(5), Day(6))
        Open(Of Frm_reprsv)(Function(main) main.mnuReprsv,
            Sub(form)
                form.RadioButton2.PerformClick()
                Assert.Equal("R = Reservation", form.ComboRsvstatus.Text)
                Assert.Equal({"RS1"}, Printed(form, "RSVhead"))
                Assert.Equal("Rep_rsvbystatus.mrt : RSVhead", Design(form))
            End Sub)
    End Sub

    ''' <summary>Rows as Frm_sale.Add.vb AddData writes them: a folio, its room line and its money received.</summary>
    Private Shared Sub Folio(ByVal docno As String, ByVal status As String, ByVal begin As Integer, ByVal nights As Integer)
        ' Days and Beginday are both the begin day and Endday is begin + nights; for example,
        ' Folio("S1", "I", -1, 3) runs from Day(-1) to Day(2).
        Execute("Insert Into Salehead (Docno, Days, Beginday, Endday, Totalnight, Artitle, Arname, Salestatus) Values (?, ?, ?, ?, ?, 'Mr.', 'John', ?)",
                docno, Day(begin), Day(begin), Day(begin + nights), nights, status)
    End Sub

    <Fact>
    Public Sub MoneyReportPrintsTheDaysReceiptsWithTheTotalOfEachPayType()
        NewDatabase()
        Folio("S1", "I", 0, 2)
        Folio("S2", "C", 0, 1)                                              ' cancelled: left out
        Execute("Insert Into Receivemoney (Docno, Receivetype, Item, Daypay, Paytype, Paymoney, Userpay, Roundcode, Transdays) Values " &
                "('S1', '2', 1, ?, '1', 500, '001', 'R1', ?), ('S1', '3', 1, ?, '3', 300, '001', 'R1', ?), ('S2', '3', 1, ?, '1', 999, '001', 'R1', ?), ('S1', '2', 2, ?, '1', 70, '001', 'R1', ?)",
                Day(0), Day(0), Day(0), Day(0), Day(0), Day(0), Day(-2), Day(-2))
        Open(Of Frm_repreceive)(Function(main) main.mnuRepreceive,
            Sub(form)
                Assert.Equal({"500.00", "300.00"}, Print(form, "View_receivemoney").Select(Function(r) r(9)))
                ' One total per pay type from 1 to 5: 500 of type 1 and 300 of type 3, with 0.00
                ' for the types with no receipt.
                Assert.Equal({"500.00", "0.00", "300.00", "0.00", "0.00"}, Enumerable.Range(1, 5).Select(Function(i) variables("Paymoneytype" & i)))
                Assert.Equal("Rep_moneybytransday.mrt : View_receivemoney", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub NightAuditDividesTheRoomAmountByTheNightsOfTheStay()
        NewDatabase()
        Folio("S1", "I", -1, 3)
        Execute("Insert Into Saledetail (Docno, Roomcode, Roomtypecode, Roombfprice, Night, Roomamount, Saleamount, Totalpax) Values ('S1', '101', 'STD', 100, 3, 3500, 3550, 2)")
        Execute("Insert Into Salestlink (Docno, Roomcode, Item, Stcode, Sumstprice, Saleday) Values ('S1', '101', 1, 'A001', 50, ?)", Day(0))
        Execute("Insert Into Receivemoney (Docno, Receivetype, Item, Paytype, Paymoney, Transdays) Values ('S1', '2', 1, '1', 1000, ?), ('S1', '3', 1, '1', 500, ?)", Day(-1), Day(0))
        Open(Of Frm_repreceive)(Function(main) main.mnuRepreceive,
            Sub(form)
                form.RadioButton8.PerformClick()
                ' A single row comes from S1's one room line; Paymoneyold is the 1000 with
                ' yesterday's Transdays, Paymoney is today's 500, and Totalmoney is 3550 − 1000 −
                ' 500 = 2050.
                Dim row As String() = Assert.Single(Print(form, "View_sale"))
                ' Roomprice (3500 / 3 nights - breakfast), Roombfprice, Sumstprice, Amount, Paymoneyold, Paymoney, Totalmoney
                Assert.Equal({"S1", "101", "1,066.67", "100.00", "50.00", "3,550.00", "1,000.00", "500.00", "2,050.00"}, {row(1), row(2)}.Concat(row.Skip(6)))
                Assert.Equal("Rep_nightauditbydetail.mrt : View_sale", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub NightAuditSummaryAddsUpTheEarlierPaymentsOfEveryStay()
        NewDatabase()
        Folio("S1", "I", -1, 3)
        Folio("S2", "I", -2, 3)
        Execute("Insert Into Saledetail (Docno, Roomcode, Roomtypecode, Saleamount) Values ('S1', '101', 'STD', 3550), ('S2', '102', 'STD', 2000)")
        Execute("Insert Into Receivemoney (Docno, Receivetype, Item, Paytype, Paymoney, Transdays) Values ('S1', '2', 1, '1', 1000, ?), ('S2', '2', 1, '1', 400, ?), ('S1', '3', 1, '1', 500, ?)", Day(-1), Day(-2), Day(0))
        Open(Of Frm_repreceive)(Function(main) main.mnuRepreceive,
            Sub(form)
                form.RadioButton9.PerformClick()
                ' Across both stays: 2 rooms, Saleamount 3550 + 2000 = 5550, earlier payments 1000
                ' + 400 = 1400, today's 500, and Totalmoney 5550 − 1400 − 500 = 3650.
                Dim row As String() = Print(form, "View_sale")(0)
                ' NightDes, Roomcount, Saleamount, Paymoneyold, Paymoney, Totalmoney
                Assert.Equal({"Room Revenue [Room-Sale]", "2.00", "5,550.00", "1,400.00", "500.00", "3,650.00"}, {row(0), row(1)}.Concat(row.Skip(5)))
            End Sub)
    End Sub

    <Fact>
    Public Sub DayMoneyTotalsKeepTheSatangOfEachRound()
        NewDatabase()
        Folio("S1", "I", 0, 1)
        Execute("Insert Into Receivemoney (Docno, Receivetype, Item, Paytype, Paymoney, Userpay, Roundcode, Transdays) Values " &
                "('S1', '2', 1, '1', 1000, '001', 'A1', ?), ('S1', '3', 1, '1', 250.75, '001', 'B1', ?), ('S1', '3', 2, '2', 0.5, '001', 'B1', ?)", Day(0), Day(0), Day(0))
        Open(Of Frm_repreceive)(Function(main) main.mnuRepreceive,
            Sub(form)
                form.RadioButton7.PerformClick()
                ' Round A1's whole sum comes first; round B1's cash and card keep their fractions.
                Assert.Equal({"A1 1,000.00 0.00", "B1 250.75 0.50"}, Print(form, "Receivemoney").Select(Function(r) r(1) & " " & r(4) & " " & r(5)))
            End Sub)
    End Sub

    <Fact>
    Public Sub RepairReportPrintsTheRoomsGivenToThePerson()
        NewDatabase()
        Execute("Insert Into Roomrepairhead (Docno, Days, Personcode, Personname, Usercode) Values ('RP1', ?, '002', 'Somchai', '001'), ('RP2', ?, '003', 'Somsri', '001')", Day(0), Day(0))
        ' Both of RP1's rooms are printed whatever their Repairstatus; RP2 belongs to person 003.
        Execute("Insert Into Roomrepairdetail (Docno, Roomcode, Roomtypecode, Repairpart, Repairstatus) Values ('RP1', '101', 'STD', 'Tap', 'N'), ('RP1', '102', 'STD', 'Lamp', 'Y'), ('RP2', '103', 'STD', 'Door', 'N')")
        Open(Of Frm_reprepairhouse)(Function(main) main.mnuRephouseroomrepair,
            Sub(form)
                form.RadioButton2.PerformClick()
                form.TxtCode.Text = "002"
                Assert.Equal({"RP1 101 Tap", "RP1 102 Lamp"}, Print(form, "View_roomrepair").Select(Function(r) r(0) & " " & r(4) & " " & r(6)))
                Assert.Equal("Rep_roomrepairbyperson.mrt : View_roomrepair", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub RoomStockReportPrintsTheIssuesToTheRoomWithItsName()
        NewDatabase()
        Execute("Insert Into Roomcode (Roomcode, Roomname, Roomtypecode) Values ('101', 'Garden 101', 'STD'), ('102', 'Garden 102', 'STD')")
        Execute("Insert Into Openstroomhead (Docno, Days, Personcode, Personname, Usercode) Values ('OR1', ?, '002', 'Somchai', '001'), ('OR2', ?, '002', 'Somchai', '001')", Day(0), Day(0))
        ' The detail rows carry no room name, so "Garden 101" in the condition line comes from
        ' Roomcode.
        Execute("Insert Into Openstroomdetail (Docno, Roomcode, Stcode, Stdes, Quan, Complementary) Values ('OR1', '101', 'A001', 'Water', 2, 'Y'), ('OR2', '102', 'A001', 'Water', 1, 'N')")
        Open(Of Frm_repopenstroom)(Function(main) main.mnuRepopenstroom,
            Sub(form)
                form.RadioButton5.PerformClick()
                form.TxtCode.Text = "101"
                Assert.Equal({"OR1"}, Printed(form, "View_openstroom"))
                Assert.Contains("รหัสห้อง : 101 ชื่อห้อง : Garden 101", variables("ShowCondition"))
                Assert.Equal("Rep_openstroombyroomcode.mrt : View_openstroom", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub LogbookReportPrintsThePersonsMessagesOfTheDays()
        NewDatabase()
        Execute("Insert Into Personcode (Personcode, Personname, Prguser) Values ('002', 'Somchai', 'N')")
        Execute("Insert Into Logbook (Logday, Logtime, Usercode, Personcode, Personname, Logmsg1, Logstatus) Values " &
                "(?, '09:00', '001', '002', 'Somchai', 'Call the plumber', 'N'), (?, '10:00', '001', '001', 'Admin', 'Other', 'N'), (?, '11:00', '001', '002', 'Somchai', 'Old', 'Y')", Day(0), Day(0), Day(-4))
        Open(Of Frm_repmsg)(Function(main) main.mnuRepguestmsg,
            Sub(form)
                form.RadioButton5.PerformClick()
                form.TxtCode.Text = "002"
                Assert.Equal({"Call the plumber"}, Print(form, "Logbook").Select(Function(r) r(6)))
                Assert.Contains("รหัสผู้รับเรื่อง : 002 ชื่อ : Somchai", variables("ShowCondition"))
                Assert.Equal("Rep_logbookbyperson.mrt : Logbook", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub CustomerReportPrintsTheCustomersOfTheGroup()
        NewDatabase()
        Execute("Insert Into Argroupcode Values ('AG', 'Walk in'), ('CO', 'Company')")
        Execute("Insert Into Arcode (Arcode, Arname, Argroupcode) Values ('C1', 'John', 'AG'), ('C2', 'Acme', 'CO'), ('C3', 'Jane', 'AG')")
        Open(Of Frm_reparcode)(Function(main) main.mnuRepArcode,
            Sub(form)
                form.RadioButton3.PerformClick()
                form.TxtCodeBegin.Text = "AG"
                ' C2 is in group CO, so the group AG gives C1 and C3.
                Assert.Equal({"C1", "C3"}, Printed(form, "Arcode"))
                Assert.Equal(" กลุ่มลูกค้า : AG -Walk in", variables("ShowCondition"))
                Assert.Equal("Rep_arcodebyargroupcode.mrt : Arcode", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplierReportPrintsTheBirthdaysOfTheMonth()
        NewDatabase()
        ' Birthdays as Frm_apcode keeps them: the text of its dd/MM/yyyy box.
        Execute("Insert Into Apcode (Apcode, Apname, Apbirthday) Values ('AP1', 'Fresh Foods', '20/03/1975'), ('AP2', 'Other', '03/11/1980'), ('AP3', 'More', '01/03/1990')")
        Open(Of Frm_repapcode)(Function(main) main.mnuRepApcode,
            Sub(form)
                form.RadioButton5.PerformClick()
                form.ComboMonth.SelectedIndex = 2                      ' 03 = March
                Assert.Equal({"AP1", "AP3"}, Printed(form, "Apcode"))
                Assert.Equal("Rep_apcodebyapbirthday.mrt : Apcode", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub GuestReportPrintsTheGuestsArrivingOrLeavingOnTheDays()
        NewDatabase()
        ' S1 ends today, S2 begins in five days, S3 begins today with two guests, and S4 spans
        ' today.
        Folio("S1", "O", -3, 3)                                             ' leaves today
        Folio("S2", "I", 5, 1)                                              ' comes later
        Folio("S3", "I", 0, 2)
        Folio("S4", "I", -2, 4)                                             ' stays through today
        Execute("Insert Into Saledetail (Docno, Roomcode) Values ('S1', '101'), ('S2', '102'), ('S3', '103'), ('S4', '104')")
        Execute("Insert Into Saleguestname (Docno, Roomcode, Item, Guestcode, Guestname) Values ('S1', '101', 1, 'C1', 'John'), ('S2', '102', 1, 'C2', 'Jane'), ('S3', '103', 1, 'C3', 'Ann'), ('S3', '103', 2, 'C4', 'Bob'), ('S4', '104', 1, 'C5', 'Eve')")
        Open(Of Frm_repguestinhouse)(Function(main) main.mnuRepGuestinhouse,
            Sub(form)
                ' S2 is the only stay left out; the rows are sorted because their print order is
                ' not checked, and column 8 is the guest's name.
                Assert.Equal({"S1 John", "S3 Ann", "S3 Bob", "S4 Eve"}, Print(form, "View_saleguest").Select(Function(r) r(0) & " " & r(8)).OrderBy(Function(s) s))
                Assert.Equal("Rep_guestinhousebyday.mrt : View_saleguest", Design(form))
            End Sub)
    End Sub

    <Fact>
    Public Sub YearlyAnalysisSumsEachMonthOfTheBuddhistYear()
        NewDatabase()
        ' RS2 and its 9000 fall in 2011, so they must not reach the 2010 months.
        Execute("Insert Into RSVhead (Docno, Beginday, Endday, Rsvstatus) Values ('RS1', '2010-03-10 00:00:00', '2010-03-12 00:00:00', 'R'), ('RS2', '2011-03-10 00:00:00', '2011-03-12 00:00:00', 'R')")
        Execute("Insert Into RSVdetail (Docno, Roomtypecode, Roomquan, Price) Values ('RS1', 'STD', 1, 1000), ('RS2', 'STD', 1, 9000)")
        Execute("Insert Into Salehead (Docno, Days, Beginday, Endday, Totalnight, Salestatus) Values ('S1', '2010-03-10 00:00:00', '2010-03-10 00:00:00', '2010-03-12 00:00:00', 2, 'I')")
        Execute("Insert Into Saledetail (Docno, Roomcode, Price) Values ('S1', '101', 1100)")
        Execute("Insert Into Salestlink (Docno, Roomcode, Item, Sumstprice, Saleday) Values ('S1', '101', 1, 50, '2010-03-11 00:00:00')")
        ' Stays that run into the next month and into the next year count once, in the month they begin.
        Execute("Insert Into RSVhead (Docno, Beginday, Endday, Rsvstatus) Values ('RS3', '2010-01-30 00:00:00', '2010-02-02 00:00:00', 'R')")
        Execute("Insert Into RSVdetail (Docno, Roomtypecode, Roomquan, Price) Values ('RS3', 'STD', 1, 200)")
        Execute("Insert Into Salehead (Docno, Days, Beginday, Endday, Totalnight, Salestatus, Totalremain) Values ('S2', '2010-12-30 00:00:00', '2010-12-30 00:00:00', '2011-01-02 00:00:00', 3, 'I', 700)")
        Execute("Insert Into Saledetail (Docno, Roomcode, Price) Values ('S2', '102', 700)")
        Open(Of Frm_repanalysis)(Function(main) main.mnuRepAnalysis,
            Sub(form)
                form.RadioButton3.PerformClick()
                ' 2553 − 543 = 2010, the Buddhist-era offset.
                form.TxtCode.Text = "2553"                             ' 2010
                Dim months As String()() = Print(form, "Salehead")
                Assert.Equal(12, months.Length)
                Assert.Equal({"01:มกราคม", "1.00", "200.00", "0.00", "0.00", "0.00", "200.00"}, months(0))
                Assert.Equal({"02:กุมภาพันธ์", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}, months(1))
                ' March: RS1 gives 1 reservation of 1000, S1 gives 1 sale of 1100, and its stock
                ' link adds 50, for a total of 1000 + 1100 + 50 = 2150.
                Assert.Equal({"03:มีนาคม", "1.00", "1,000.00", "1.00", "1,100.00", "50.00", "2,150.00"}, months(2))
                Assert.Equal({"04:เมษายน", "0.00", "0.00", "0.00", "0.00", "0.00", "0.00"}, months(3))
                ' December counts S2 alone: its 700 stays in the month it begins, although it ends
                ' in January 2011.
                Assert.Equal({"12:ธันวาคม", "0.00", "0.00", "1.00", "700.00", "0.00", "700.00"}, months(11))
                Assert.Equal("Rep_analysisbyyear.mrt : Salehead", Design(form))

                ' The sales of the year have no salesperson code: one group without a name.
                form.RadioButton6.PerformClick()
                form.TxtCode.Text = "2553"
                ' The one group's amount is 700, which is S2's Totalremain; S1 has no Totalremain.
                Assert.Equal({"", "", "700.00"}, Assert.Single(Print(form, "Salehead")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReservationPlanPutsTheRoomsOnTheDaysOfTheMonth()
        NewDatabase()
        ' Moves today to the 20th of the same month; on the 7th, for example, it adds 13 days.
        Dim twentieth As Date = Now.Date.AddDays(20 - Now.Day)
        Execute("Insert Into Roomtypecode Values ('STD', 'Standard')")
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode) Values ('101', 'STD'), ('102', 'STD'), ('201', 'DLX')")
        ' The 20th to the 22nd of this month, a stay of a later month and a cancelled one.
        Execute("Insert Into RSVhead (Docno, Beginday, Endday, Rsvstatus) Values ('RS1', ?, ?, 'R'), ('RS2', ?, ?, 'R'), ('RS3', ?, ?, 'C')",
                Day(20 - Now.Day), Day(22 - Now.Day), Day(45), Day(46), Day(5 - Now.Day), Day(6 - Now.Day))
        ' RS2 begins 45 days ahead, which is always past the end of this month, and RS3 is
        ' cancelled, so only RS1 is left for this month.
        Execute("Insert Into RSVdetail (Docno, Roomtypecode, Roomquan, Night) Values ('RS1', 'STD', 2, 2), ('RS2', 'STD', 1, 1), ('RS3', 'STD', 1, 1)")
        Open(Of Frm_reprsv)(Function(main) main.mnuReprsv,
            Sub(form)
                form.RadioButton10.PerformClick()
                ' Room 201 is DLX, so the STD type covers the 2 rooms that the condition line
                ' reports.
                form.TxtCode.Text = "STD"
                ' Printed for the month the box opens with: this one.
                Dim row As String() = Assert.Single(Print(form, "View_rsv"))
                Assert.Equal({"RS1", "2", twentieth.ToString("dd/MM/yyyy"), twentieth.AddDays(2).ToString("dd/MM/yyyy")}, row.Take(4))
                ' Columns D19 to D22: none on the 19th, RS1's 2 rooms on the 20th and 21st, and
                ' none on the 22nd, its Endday.
                Assert.Equal({"", "2", "2", ""}, row.Skip(4 + 18).Take(4))      ' D19 to D22
                ' The month is printed as MM/yyyy of the 20th, which is the month the box opens
                ' with.
                Assert.Equal(" รหัสประเภทห้องพัก : STD Standard  จน.ห้องทั้งหมด : 2 ประจำเดือน : " & twentieth.ToString("MM/yyyy") & " ", variables("ShowCondition"))
                Assert.Equal("Rep_rsvplan.mrt : View_rsv", Design(form))
            End Sub)
    End Sub

End Class
