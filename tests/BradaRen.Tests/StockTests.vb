''' <summary>
''' The housekeeping and stock jobs of the main window: the cleaning sheet setting the rooms'
''' status, the repair sheet, goods received raising stock, stock issued lowering it at its cost,
''' stock put into rooms; each saved with its running number, found through its seek dialog,
''' edited, deleted, printed (F5) and its template designed (F6).
''' </summary>
Public Class StockTests

    ''' <summary>An item with two units (a bottle; a pack of 12), tracked in stock.</summary>
    Private Shared Sub AddItem(ByVal stquan As Decimal)
        ' The same quantity fills both Stquan and Totalstquan, so the two start equal. The
        ' room-stock test later makes them differ.
        Execute("Insert Into Stcodehead (Stcode, Stdes, Stname, Cuttype, Costtype, Stdcost, Stcount, Stquan, Totalstquan) " &
                "Values ('W01', 'น้ำดื่ม', 'Water', 'Y', '2', 4, 'ขวด', ?, ?)", stquan, stquan)
        ' Stcut is the number of bottles in one unit: 1 for the bottle (Stitem 1) and 12 for the
        ' pack (Stitem 2). The receipt test below turns 2 packs into Addquan 24.
        Execute("Insert Into Stcodedetail (Stcode, Stitem, Usecount, Stcut, PriceA) Values ('W01', 1, 'ขวด', 1, 10), ('W01', 2, 'แพ็ค', 12, 100)")
    End Sub

    <Fact>
    Public Sub HousekeepingSheetSetsRoomStatusAndIsFoundEditedAndDeleted()
        ' Every test builds its own database, so running numbers start again at 1 and the first
        ' sheet is HK00001.
        NewDatabase()
        ' Room 101 starts as VAC, so the two status saves below can show the change both ways.
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomtypedes, Roomstatus) Values ('101', 'STD', 'Standard', 'VAC')")
        Dim messages As New List(Of String)
        ' AnswerYes keeps the message texts and answers them. The extra callback picks a row in
        ' the housekeeping seek dialog, which is what lets BtnSeekcode load the saved sheet.
        Dim answering As Timer = AnswerYes(messages, Sub(w) If TypeOf w Is Frm_seekhousekeeping Then Pick(w))
        Try
            ' OpenScreen is given the ribbon tab and the button within it. The housekeeping and
            ' repair buttons sit on RibbonTabItem2, and the stock ones on RibbonTabItem3.
            Dim sheet As Frm_housekeeping = OpenScreen(Of Frm_housekeeping)(Function(main) main.RibbonTabItem2, Function(main) main.ToolsBtnHousekeeping)
            sheet.BtnAutorun.PerformClick()
            Assert.Equal("HK00001", sheet.TxtDocno.Text)
            sheet.TxtPersoncode.Text = "001"
            ' The person's name is only looked up when the box is left, so the leave is raised
            ' after the code is typed.
            LeaveBox(sheet.TxtPersoncode)
            Assert.Equal("Admin", sheet.TxtPersonname.Text)
            ' Entering a room code fills Roomtypedes from the Roomcode table, here "Standard".
            SetCell(sheet.GridView, 0, "Roomcode", "101")
            Assert.Equal("Standard", sheet.GridView.GetRowCellValue(0, "Roomtypedes"))
            sheet.ComboStatus.SelectedIndex = 1                     ' Y = done
            sheet.ToolStripSave.PerformClick()
            ' Saving moves the housekeeping run in Docno from 0 to 1, matching the HK00001 that
            ' autorun showed.
            Assert.Equal(1L, ReadValue("Select Housekeepingdocrun From Docno"))
            Assert.Equal("Y|101", ReadValue("Select Status || '|' || Roomcode From View_housekeeping Where Docno='HK00001'"))
            ' Saving with status Y turns room 101 from VAC to OCC. Saving the same sheet with
            ' status N further down turns it back to VAC.
            Assert.Equal("OCC", ReadValue("Select Roomstatus From Roomcode Where Roomcode='101'"))

            sheet.BtnSeekcode.PerformClick()
            ' ChkMode reads the mode from the window title; after a seek it is "E".
            Assert.Equal("E", ChkMode(sheet.Text))
            Assert.Equal("HK00001", sheet.TxtDocno.Text)
            Assert.Equal("101", sheet.GridView.GetRowCellValue(0, "Roomcode"))
            Assert.Equal(1, sheet.ComboStatus.SelectedIndex)        ' the saved status
            ' Print returns 1 for this one-line sheet; the two-line room slip further down returns
            ' 2.
            Assert.Equal(1, Print(sheet, "View_housekeeping"))
            ' Design returns the title of the sheet's report template.
            Assert.Equal("ใบสั่งทำความสะอาดห้องพัก", Design(sheet))
            sheet.ComboStatus.SelectedIndex = 0                     ' N = not done
            sheet.ToolStripSave.PerformClick()
            Assert.Equal("VAC", ReadValue("Select Roomstatus From Roomcode Where Roomcode='101'"))

            ' Typing the number and leaving the box loads that sheet, so the delete acts on it.
            sheet.TxtDocno.Text = "HK00001"
            LeaveBox(sheet.TxtDocno)
            sheet.ToolStripDel.PerformClick()
            ' Adding the two counts checks that both the head row and the detail rows are gone.
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Housekeepinghead) + (Select Count(*) From Housekeepingdetail)"))
            ' Every recorded message ends in "?", so only confirmation questions appeared and no
            ' error box.
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))    ' questions only, no error
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub RepairSheetIsSavedFoundPrintedEditedAndDeleted()
        NewDatabase()
        ' This room is inserted without a Roomstatus; the sheet only needs its type description.
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomtypedes) Values ('201', 'DLX', 'Deluxe')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages, Sub(w) If TypeOf w Is Frm_seekroomrepair Then Pick(w))
        Try
            Dim sheet As Frm_roomrepair = OpenScreen(Of Frm_roomrepair)(Function(main) main.RibbonTabItem2, Function(main) main.ToolsBtnRoomrepair)
            sheet.BtnAutorun.PerformClick()
            Assert.Equal("RP00001", sheet.TxtDocno.Text)
            sheet.TxtPersoncode.Text = "001"
            LeaveBox(sheet.TxtPersoncode)
            SetCell(sheet.GridView, 0, "Roomcode", "201")
            Assert.Equal("Deluxe", sheet.GridView.GetRowCellValue(0, "Roomtypedes"))
            SetCell(sheet.GridView, 0, "Repairpart", "แอร์")
            sheet.ToolStripSave.PerformClick()
            ' Repairstatus is saved as N although the test never set it, and the person name comes
            ' from the code entered.
            Assert.Equal("Admin|201|แอร์|N", ReadValue("Select Personname || '|' || Roomcode || '|' || Repairpart || '|' || Repairstatus From View_roomrepair Where Docno='RP00001'"))

            sheet.BtnSeekcode.PerformClick()
            Assert.Equal("E", ChkMode(sheet.Text))
            Assert.Equal("แอร์", sheet.GridView.GetRowCellValue(0, "Repairpart"))
            Assert.Equal(1, Print(sheet, "View_roomrepair"))
            Assert.Equal("ใบแจ้งซ่อมบำรุงห้องพัก", Design(sheet))
            ' The cell takes the display text "Y = …" but only the code "Y" is stored, as the next
            ' assertion shows.
            SetCell(sheet.GridView, 0, "Repairstatus", "Y = ซ่อมแล้ว")
            sheet.ToolStripSave.PerformClick()
            Assert.Equal("Y", ReadValue("Select Repairstatus From Roomrepairdetail Where Docno='RP00001'"))

            sheet.TxtDocno.Text = "RP00001"
            LeaveBox(sheet.TxtDocno)
            sheet.ToolStripDel.PerformClick()
            ' Deleting removes the repair head and all of its detail rows.
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Roomrepairhead) + (Select Count(*) From Roomrepairdetail)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub GoodsReceiptWithTaxAndDiscountRaisesStockAndIsFoundEditedAndDeleted()
        NewDatabase()
        ' The item starts with 5 bottles in stock, so every later stock figure is 5 plus what the
        ' receipt adds.
        AddItem(5D)
        Execute("Insert Into Apcode (Apcode, Apname, Apaddr1, Apaddr2) Values ('S01', 'ร้านน้ำดี', 'ถนนหนึ่ง', 'เมือง')")
        ' Of the two phone rows, the first ends up in TxtAptel and the second in TxtApfax, as the
        ' assertion below shows.
        Execute("Insert Into Apphone (Apcode, Apphonetype, Apphoneno, Apphoneext) Values ('S01', '3', '02-5551234', ''), ('S01', '4', '02-5551235', '')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages,
            Sub(w)
                ' Both the item seek and the receipt seek get a row picked; the unit list is
                ' handled separately by a row click.
                If TypeOf w Is Frm_seekstcode OrElse TypeOf w Is Frm_seekrecvst Then Pick(w)
                If TypeOf w Is Frm_seekstcount Then ClickRow(CType(w, Frm_seekstcount).GridControl, 1, True)   ' the pack of 12 (a list without a search)
            End Sub)
        Try
            Dim receipt As Frm_recvst = OpenScreen(Of Frm_recvst)(Function(main) main.RibbonTabItem3, Function(main) main.ToolsBtnRecvst)
            receipt.BtnAutorun.PerformClick()
            Assert.Equal("RC00001", receipt.TxtDocno.Text)
            receipt.TxtApcode.Text = "S01"
            LeaveBox(receipt.TxtApcode)
            Assert.Equal("ร้านน้ำดี|02-5551234|02-5551235", receipt.TxtApname.Text & "|" & receipt.TxtAptel.Text & "|" & receipt.TxtApfax.Text)   ' the fax number not among the phones
            ' Index 1 is stored as Taxtype "2", as the Recvsthead check below confirms.
            receipt.ComboTaxtype.SelectedIndex = 1                  ' 2 = tax added on top
            ' The cell button opens the item seek dialog, and the picked row fills Stcode with
            ' W01.
            ClickCellButton(receipt.GridControl, 0, "Stcode")
            Assert.Equal("W01", receipt.GridView.GetRowCellValue(0, "Stcode"))
            ClickCellButton(receipt.GridControl, 0, "Stcount")
            Assert.Equal("แพ็ค", receipt.GridView.GetRowCellValue(0, "Stcount"))
            SetCell(receipt.GridView, 0, "Quan", 2D)
            SetCell(receipt.GridView, 0, "Cost", 100D)
            SetCell(receipt.GridView, 0, "Reduceitempercent", 10D)
            ' Addquan turns packs into bottles: 2 packs × Stcut 12 = 24.
            Assert.Equal(24D, CDec(receipt.GridView.GetRowCellValue(0, "Addquan")))
            ' 2 × 100 = 200, less 10% per item, gives 180.
            Assert.Equal(180D, receipt.TxtTotalamount.Value)
            ' Tax is 7% of 180, which is 12.6, and the total is 180 + 12.6 = 192.6.
            Assert.Equal(12.6D, receipt.TxtTotaltax.Value)
            Assert.Equal(192.6D, receipt.TxtTotalall.Value)
            receipt.ToolStripSave.PerformClick()
            ' Stock goes from 5 to 5 + 24 = 29, and Totalstquan moves the same way.
            Assert.Equal(29D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(29D, CDec(ReadValue("Select Totalstquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal("S01|2|192.6", ReadValue("Select Apcode || '|' || Taxtype || '|' || Totalall From Recvsthead Where Docno='RC00001'"))

            receipt.BtnSeekcode.PerformClick()
            Assert.Equal("E", ChkMode(receipt.Text))
            Assert.Equal(24D, CDec(receipt.GridView.GetRowCellValue(0, "Addquan")))
            Assert.Equal(1, Print(receipt, "View_recvst"))
            Assert.Equal("ใบรับสินค้า", Design(receipt))
            SetCell(receipt.GridView, 0, "Quan", 1D)
            receipt.ToolStripSave.PerformClick()
            ' Editing to 1 pack gives 5 + 12 = 17. The save replaces the earlier 24 bottles
            ' instead of adding to them.
            Assert.Equal(17D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))

            receipt.TxtDocno.Text = "RC00001"
            LeaveBox(receipt.TxtDocno)
            receipt.ToolStripDel.PerformClick()
            ' The delete takes the 12 bottles back out, leaving the starting 5.
            Assert.Equal(5D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Recvsthead) + (Select Count(*) From Recvstdetail)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub GoodsReceiptOfMoreThan501LinesIsEditedAndDeleted()
        NewDatabase()
        ' Stock 502 matches the 502 one-bottle lines inserted below, so the delete can bring it to
        ' 0.
        AddItem(502D)
        ' The head row is written straight into the table; Day(0) gives its date.
        Execute("Insert Into Recvsthead (Docno, Refdoc, Days, Times, Apcode, Apname, Apaddr1, Apaddr2, Aptel, Apfax, Recvtype, Taxtype, Taxrate, " &
                "Totalamount, Reducepercent, Totalreduce, Totalall, Totaltrade, Totaltax, Comments) " &
                "Values ('RC00009', '', ?, '10:00', '', '', '', '', '', '', '1', '3', 7, 502, 0, 0, 502, 502, 0, '')", Day(0))
        ' The recursive query produces i = 1 to 502, one detail line for each.
        Execute("With Recursive n(i) As (Select 1 Union All Select i + 1 From n Where i < 502) " &
                "Insert Into Recvstdetail Select 'RC00009', 'W01', 'น้ำดื่ม', 1, 'ขวด', 1, 'Y', 1, 1, 1, 1, 0, 0, 1 From n")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        Try
            Dim receipt As Frm_recvst = OpenScreen(Of Frm_recvst)(Function(main) main.RibbonTabItem3, Function(main) main.ToolsBtnRecvst)
            receipt.TxtDocno.Text = "RC00009"
            LeaveBox(receipt.TxtDocno)
            ' All 502 lines load into the grid, not just the first 501.
            Assert.Equal(502, receipt.GridView.RowCount)
            SetCell(receipt.GridView, 0, "Quan", 2D)
            receipt.ToolStripSave.PerformClick()
            ' Only the first line changes from 1 bottle to 2, so stock becomes 502 + 1 = 503.
            Assert.Equal(503D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            ' The count after saving is still 502, so the save wrote back every line and no
            ' duplicates.
            Assert.Equal(502L, ReadValue("Select Count(*) From Recvstdetail"))

            receipt.TxtDocno.Text = "RC00009"
            LeaveBox(receipt.TxtDocno)
            receipt.ToolStripDel.PerformClick()
            ' Deleting removes all 503 bottles the receipt now stands for.
            Assert.Equal(0D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Recvsthead) + (Select Count(*) From Recvstdetail)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub IssueAtAverageCostLowersStockAndIsFoundEditedAndDeleted()
        NewDatabase()
        ' The item starts with 20 bottles, and the issue lowers that figure.
        AddItem(20D)
        Execute("Insert Into Opencode (Opencode, Opendes) Values ('K', 'ครัว')")
        ' An earlier receipt of a pack of 12 for 66: the average cost of a bottle is 5.50.
        Execute("Insert Into Recvsthead (Docno, Days, Totalall) Values ('RC00009', ?, 66)", Now.Date.AddDays(-1))
        Execute("Insert Into Recvstdetail (Docno, Stcode, Stitem, Stcut, Quan, Addquan, Cost, Amount) Values ('RC00009', 'W01', 2, 12, 1, 12, 66, 66)")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages,
            Sub(w)
                If TypeOf w Is Frm_seekopen OrElse TypeOf w Is Frm_seekopencode Then Pick(w)
            End Sub)
        Try
            Dim issue As Frm_open = OpenScreen(Of Frm_open)(Function(main) main.RibbonTabItem3, Function(main) main.ToolsBtnOpen)
            issue.BtnAutorun.PerformClick()
            Assert.Equal("OP00001", issue.TxtDocno.Text)
            issue.TxtPersoncode.Text = "001"
            LeaveBox(issue.TxtPersoncode)
            ' Btnopen opens the issue-code seek dialog, and the picked row fills code K.
            issue.Btnopen.PerformClick()
            Assert.Equal("K", issue.TxtOpencode.Text)
            issue.TxtJobno.Text = "J-7"
            SetCell(issue.GridView, 0, "Stcode", "W01")
            ' The cost comes from the earlier receipt (5.5), not from the item's Stdcost of 4.
            Assert.Equal(5.5D, CDec(issue.GridView.GetRowCellValue(0, "Cost")))
            SetCell(issue.GridView, 0, "Quan", 3D)
            ' 3 bottles × 5.5 = 16.5.
            Assert.Equal(16.5D, issue.TxtTotalall.Value)
            issue.ToolStripSave.PerformClick()
            ' 20 − 3 = 17, with Totalstquan lowered alike.
            Assert.Equal(17D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(17D, CDec(ReadValue("Select Totalstquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal("K|J-7|3|16.5", ReadValue("Select Opencode || '|' || Jobno || '|' || Cutquan || '|' || Totalall From View_open Where Docno='OP00001'"))

            issue.BtnSeekcode.PerformClick()
            Assert.Equal("E", ChkMode(issue.Text))
            Assert.Equal(1, Print(issue, "View_open"))
            Assert.Equal("ใบเบิกสินค้า", Design(issue))
            SetCell(issue.GridView, 0, "Quan", 4D)
            issue.ToolStripSave.PerformClick()
            ' Editing to 4 gives 20 − 4 = 16: the earlier 3 is put back before the new quantity is
            ' taken.
            Assert.Equal(16D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(16D, CDec(ReadValue("Select Totalstquan From Stcodehead Where Stcode='W01'")))

            issue.TxtDocno.Text = "OP00001"
            LeaveBox(issue.TxtDocno)
            issue.ToolStripDel.PerformClick()
            ' Deleting returns all 4 bottles, leaving 20.
            Assert.Equal(20D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Openhead) + (Select Count(*) From Opendetail)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub StockToRoomRaisesTheRoomsStockAndIsFoundEditedAndDeleted()
        NewDatabase()
        AddItem(20D)
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomtypedes) Values ('101', 'STD', 'Standard')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages, Sub(w) If TypeOf w Is Frm_seekopenstroom Then Pick(w))
        Try
            Dim slip As Frm_openstroom = OpenScreen(Of Frm_openstroom)(Function(main) main.RibbonTabItem3, Function(main) main.ToolsBtnOpenstroom)
            slip.BtnAutorun.PerformClick()
            Assert.Equal("OR00001", slip.TxtDocno.Text)
            slip.TxtPersoncode.Text = "001"
            LeaveBox(slip.TxtPersoncode)
            SetCell(slip.GridView, 0, "Roomcode", "101")
            Assert.Equal("Standard", slip.GridView.GetRowCellValue(0, "Roomtypedes"))
            SetCell(slip.GridView, 0, "Stcode", "W01")
            SetCell(slip.GridView, 0, "Quan", 2D)
            SetCell(slip.GridView, 0, "Cost", 10D)
            ' 2 bottles × 10 = 20. The free bottle on the second line is entered without a cost.
            Assert.Equal(20D, slip.TxtTotalall.Value)
            SetCell(slip.GridView, 1, "Roomcode", "101")                ' one bottle given free: out of stock, not into the room
            SetCell(slip.GridView, 1, "Stcode", "W01")
            SetCell(slip.GridView, 1, "Complementary", "Y")
            slip.ToolStripSave.PerformClick()
            ' Both lines leave the store: 20 − 2 − 1 = 17.
            Assert.Equal(17D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            ' Totalstquan drops only by the free bottle (20 − 1 = 19). The 2 bottles placed in the
            ' room still count toward it.
            Assert.Equal(19D, CDec(ReadValue("Select Totalstquan From Stcodehead Where Stcode='W01'")))
            ' Only the two charged bottles are added to Stcoderoom for room 101.
            Assert.Equal(2D, CDec(ReadValue("Select Roomstquan From Stcoderoom Where Stcode='W01' And Roomcode='101'")))

            slip.BtnSeekcode.PerformClick()
            Assert.Equal("E", ChkMode(slip.Text))
            ' Print returns 2 here because the slip has two lines.
            Assert.Equal(2, Print(slip, "View_openstroom"))
            Assert.Equal("ใบเบิกสินค้าเข้าห้องพัก", Design(slip))
            SetCell(slip.GridView, 0, "Quan", 3D)
            slip.ToolStripSave.PerformClick()
            ' Editing the first line to 3 gives 20 − 3 − 1 = 16 in the store and 3 in the room,
            ' while Totalstquan stays 19.
            Assert.Equal(16D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(19D, CDec(ReadValue("Select Totalstquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(3D, CDec(ReadValue("Select Roomstquan From Stcoderoom Where Stcode='W01' And Roomcode='101'")))

            slip.TxtDocno.Text = "OR00001"
            LeaveBox(slip.TxtDocno)
            slip.ToolStripDel.PerformClick()
            Assert.Equal(20D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(20D, CDec(ReadValue("Select Totalstquan From Stcodehead Where Stcode='W01'")))
            ' After the delete the Stcoderoom row still exists and reads 0.
            Assert.Equal(0D, CDec(ReadValue("Select Roomstquan From Stcoderoom Where Stcode='W01' And Roomcode='101'")))
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Openstroomhead) + (Select Count(*) From Openstroomdetail)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub StockToRoomSlipWithNoLinesOrWith501LinesIsEdited()
        NewDatabase()
        ' The large starting stock leaves room for the 501 bottles inserted below.
        AddItem(1000D)
        Execute("Insert Into Roomcode (Roomcode, Roomtypecode, Roomtypedes) Values ('101', 'STD', 'Standard')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        Try
            Dim slip As Frm_openstroom = OpenScreen(Of Frm_openstroom)(Function(main) main.RibbonTabItem3, Function(main) main.ToolsBtnOpenstroom)
            slip.BtnAutorun.PerformClick()
            slip.TxtPersoncode.Text = "001"
            LeaveBox(slip.TxtPersoncode)
            slip.ToolStripSave.PerformClick()                           ' a slip with no lines yet
            ' Reloading the empty slip and saving again updates only its head row; the comment
            ' text is checked below.
            slip.TxtDocno.Text = "OR00001"
            LeaveBox(slip.TxtDocno)
            slip.TxtComments.Text = "ห้องว่าง"
            slip.ToolStripSave.PerformClick()
            Assert.Equal("ห้องว่าง", ReadValue("Select Comments From Openstroomhead Where Docno='OR00001'"))

            ' 501 bottles put into room 101, one a line.
            Execute("With Recursive n(i) As (Select 1 Union All Select i + 1 From n Where i < 501) " &
                    "Insert Into Openstroomdetail Select 'OR00001', '101', 'STD', 'Standard', 'W01', 'น้ำดื่ม', 1, 'ขวด', 1, 'Y', '2', 1, 1, 0, 0, 'N' From n")
            ' The stock is set as if the 501 lines had been issued from 1000: 1000 − 501 = 499.
            Execute("Update Stcodehead Set Stquan=499 Where Stcode='W01'")
            ' The room holds the 501 bottles that those lines stand for.
            Execute("Insert Into Stcoderoom (Stcode, Roomcode, Roomstquan) Values ('W01', '101', 501)")
            slip.TxtDocno.Text = "OR00001"
            LeaveBox(slip.TxtDocno)
            ' All 501 lines load into the grid.
            Assert.Equal(501, slip.GridView.RowCount)
            SetCell(slip.GridView, 0, "Quan", 2D)
            slip.ToolStripSave.PerformClick()
            ' Raising one line from 1 to 2 takes 1 more bottle: 499 − 1 = 498 in the store and 501
            ' + 1 = 502 in the room.
            Assert.Equal(498D, CDec(ReadValue("Select Stquan From Stcodehead Where Stcode='W01'")))
            Assert.Equal(502D, CDec(ReadValue("Select Roomstquan From Stcoderoom Where Stcode='W01' And Roomcode='101'")))
            ' The line count is unchanged, so the save rewrote the lines without duplicating any.
            Assert.Equal(501L, ReadValue("Select Count(*) From Openstroomdetail"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

End Class
