''' <summary>
''' The folio jobs of Frm_sale: check-in (mode I), check-out (O), adjust (A) and cancel (C), with
''' rooms, guests, stock items, deposits and payments, and the prints it starts.
''' </summary>
Public Class SaleTests

    ''' <summary>A room type with rate A (1000 room, 200 breakfast), rooms 101 and 102 in normal use, a shift.</summary>
    Private Shared Sub Masters()
        ' Every test starts from a new database. Shift R1 spans the whole day, so a receipt taken
        ' at any test time falls in it, as the Receivemoney assertion expects.
        NewDatabase()
        Execute("Insert Into Roomtypecode (Roomtypecode, Roomtypedes) Values ('STD', 'Standard')")
        ' Rate A is 1000 for the room and 200 for breakfast. The folios below book without
        ' breakfast (ABF N), so one night comes to 1000.
        Execute("Insert Into Roomrate (Roomtypecode, Pricetype, Roomprice, Roombfprice, Roomcost, Bfcost) Values ('STD', 'A', 1000, 200, 300, 50)")
        Execute("Insert Into Roomcode (Roomcode, Roomname, Roomtypecode, Roomtypedes, Floordes, Builddes, Roomstatus) Values ('101', 'Room 101', 'STD', 'Standard', 'F1', 'B1', 'OCC'), ('102', 'Room 102', 'STD', 'Standard', 'F1', 'B1', 'OCC')")
        Execute("Insert Into Roundcode (Roundcode, Roundbegin, Roundend, Roundchkend) Values ('R1', '00:00', '23:59', '24:00')")
    End Sub

    ''' <summary>
    ''' Checks room 101 in on the sale form (mode I, the room handed over in StrC): running folio
    ''' number, guest John Smith, a deposit of 500 and, when stquan is given, a line of stock item
    ''' W01. With a second room, the folio is a group, room 102 is typed into the row "+" adds, and
    ''' the guest and the stock line go to that room. The boxes and buttons are focused in turn as
    ''' the user clicks them. The form then shows the folio in adjust mode, as AddData leaves it.
    ''' </summary>
    Private Shared Function CheckIn(ByVal sale As Frm_sale, Optional ByVal stquan As Decimal = 0, Optional ByVal secondRoom As String = Nothing) As Frm_sale
        sale.Show()
        ' BtnAutorun gives the folio its running number; on a new database that is FO00001, the
        ' number the tests query.
        sale.BtnAutorun.PerformClick()
        If secondRoom IsNot Nothing Then
            ' Index 1 makes the folio a group, which is what lets a second room be added.
            sale.ComboChktype.SelectedIndex = 1
            ClickButton(sale.BtnAddRoom)
            ' The room grid hosts a DataGridView as its first child. The code is typed into row 1
            ' of that inner grid, the row the "+" button added, the way a user edits a cell.
            Dim cells As DataGridView = CType(sale.GridControlRoom.Controls(0), DataGridView)
            cells.CurrentCell = cells.Rows(1).Cells("Roomcode")
            cells.Focus()
            cells.BeginEdit(True)
            cells.EditingControl.Focus()
            cells.EditingControl.Text = secondRoom
            Application.DoEvents()
            ' ProcessDialogKey is not public, so it is called through reflection. Sending Enter
            ' commits the edited cell as the key would, and the DoEvents calls around it let the
            ' form's handlers run.
            GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(cells, {Keys.Enter})
            Application.DoEvents()
        End If
        sale.TabControl.SelectedTab = sale.TabPage3
        Application.DoEvents()
        sale.ComboRoomcodeGuest.Focus()
        ' The last room in the list gets the guest: room 102 when a second room was added,
        ' otherwise room 101.
        sale.ComboRoomcodeGuest.SelectedIndex = sale.ComboRoomcodeGuest.Items.Count - 1
        sale.TxtGuestname.Focus()
        sale.TxtGuestname.Text = "John Smith"
        ClickButton(sale.BtnAddGuestitem)
        ' With stquan 0 no stock line is added, so the folio holds only rooms, a guest and the
        ' deposit.
        If stquan > 0 Then
            sale.TabControl.SelectedTab = sale.TabPage4
            sale.TxtStcode.Focus()                       ' clicking into the page lists its rooms
            Application.DoEvents()
            sale.ComboRoomcodest.Focus()
            sale.ComboRoomcodest.SelectedIndex = sale.ComboRoomcodest.Items.Count - 1
            sale.TxtStcode.Focus()
            sale.TxtStcode.Text = "W01"
            sale.TxtStquan.Focus()
            ' The quantity is in bottles of W01, priced 20 each in every tier, so 3 makes a line
            ' of 60.
            sale.TxtStquan.Value = stquan
            ClickButton(sale.BtnAddSaleitem)
        End If
        sale.TabControl.SelectedTab = sale.TabPage2
        ' The deposit of 500 goes into row 0 of the deposit grid before the save. For one room,
        ' Totaldiposit is 500 and Totalremain is 1000 − 500 = 500.
        SetCell(sale.GridViewRecvDiposit, 0, "Paymoney", 500D)
        ' The save raises a confirmation, so every caller starts AnswerYes first; AnswerYes
        ' answers it and records its text.
        sale.ToolStripAdd.PerformClick()
        Return sale
    End Function

    ''' <summary>Room 101 checked in on folio FO00001 through the form, which is then closed.</summary>
    Private Shared Sub CheckedIn(ByVal messages As List(Of String))
        ' The sale form takes its mode and room from these shared values, so they are set before
        ' the form is created.
        mySaleMode = "I"
        myFormParameterStrC = "101"
        CheckIn(New Frm_sale).Dispose()
        ' Clearing drops the check-in's own confirmation, so a test's assertions see only the
        ' prompts its own steps raise.
        messages.Clear()
    End Sub

    <Fact>
    Public Sub CheckInFromTheRoomStatusDashboardSavesTheFolio()
        Masters()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        Dim main As Frm_main = ShowMain()
        Try
            ' BtnQ2 opens the room status board as an MDI child of the main form.
            main.BtnQ2.PerformClick()
            Dim board As Frm_roomstatus = main.MdiChildren.OfType(Of Frm_roomstatus)().Single()
            ' Row 0 must be room 101, as the hand-over checked next shows.
            ClickRow(board.GridControl, 0)
            board.ToolStripIN.PerformClick()
            Assert.Equal("101|I", myFormParameterStrC & "|" & mySaleMode)
            ' The sale form comes up after the click, with TimerSale running, so the test waits
            ' for it with Opened rather than looking at once.
            Assert.True(main.TimerSale.Enabled)
            Dim sale As Frm_sale = Opened(Of Frm_sale)(main, 20)
            Assert.Equal("101", sale.GridViewRoom.GetFocusedRowCellValue("Roomcode"))
            CheckIn(sale)

            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, messages)
            Assert.Equal(1L, ReadValue("Select Foliodocrun From Docno"))
            ' One night at rate A without breakfast gives Night 1 and Roomamount 1000.
            Assert.Equal("101|STD|N|1|1000", ReadValue("Select Roomcode || '|' || Roomtypecode || '|' || ABF || '|' || Night || '|' || Roomamount From Saledetail Where Docno='FO00001'"))
            Assert.Equal("101|1|John Smith", ReadValue("Select Roomcode || '|' || Item || '|' || Guestname From Saleguestname Where Docno='FO00001'"))
            ' A Totalall of 1000 less the 500 deposit leaves 500 remaining.
            Assert.Equal("I|1000|500|500", ReadValue("Select Salestatus || '|' || Totalall || '|' || Totaldiposit || '|' || Totalremain From Salehead Where Docno='FO00001'"))
            ' The check-in deposit is stored as receive type 2, item 1, in shift R1.
            Assert.Equal("2|1|500|R1", ReadValue("Select Receivetype || '|' || Item || '|' || Paymoney || '|' || Roundcode From Receivemoney Where Docno='FO00001'"))
            Assert.Equal("SA|A|001", ReadValue("Select Systemevent || '|' || Eventdata || '|' || Usercode From Programlog Where Refdoc='FO00001'"))
            Assert.Equal("OCC", ReadValue("Select Roomstatus From Roomcode Where Roomcode='101'"))
        Finally
            answering.Dispose()
            CloseMain(screensFirst:=True)
        End Try
    End Sub

    <Fact>
    Public Sub CheckOutFindsTheFolioTakesThePaymentAndIssuesTheReceipt()
        Masters()
        Dim messages As New List(Of String)
        ' Besides answering yes, the extra action picks a folio whenever the folio search opens,
        ' so BtnSeekDoc below returns with FO00001.
        Dim answering As Timer = AnswerYes(messages,
            Sub(window) If window.Name = "Frm_seeksale" Then Pick(window))     ' today's check-ins
        ' The folio is checked in before the main form opens, with its deposit of 500.
        CheckedIn(messages)
        Dim main As Frm_main = ShowMain()
        Try
            main.ToolsBtnCheckOUT.PerformClick()
            Dim sale As Frm_sale = Opened(Of Frm_sale)(main, 20)
            sale.BtnSeekDoc.PerformClick()
            Assert.Equal("FO00001", sale.TxtDocno.Text)
            Assert.Equal("John Smith", sale.GridViewGuest.GetRowCellValue(0, "Guestname"))
            ' BtnRunBill gives the bill its tax document number, TX00001 on a new database.
            sale.BtnRunBill.PerformClick()
            sale.TabControl.SelectedTab = sale.TabPage2
            ' BtnAddItemremain adds a payment row. The remaining 500 typed into that last row
            ' makes Totalpay 500 and settles the folio to 0.
            sale.BtnAddItemremain.PerformClick()
            SetCell(sale.GridViewRecvPay, sale.GridViewRecvPay.RowCount - 1, "Paymoney", 500D)
            sale.ToolStripOUT.PerformClick()

            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, messages)
            Assert.Equal("O|TX00001|500|500|0", ReadValue("Select Salestatus || '|' || Taxdoc || '|' || Totaldiposit || '|' || Totalpay || '|' || Totalremain From Salehead Where Docno='FO00001'"))
            Assert.Equal(1L, ReadValue("Select Taxdocrun From Docno"))
            ' Both receipts stay, 500 each: type 2 for the check-in deposit and type 3 for this
            ' payment.
            Assert.Equal("2:500,3:500", ReadValue("Select Group_Concat(Receivetype || ':' || Paymoney) From (Select * From Receivemoney Where Docno='FO00001' Order By Receivetype)"))
            Assert.Equal(1L, ReadValue("Select Count(*) From Saleguestname Where Docno='FO00001'"))
            ' The newest log row of the folio is the one the check-out wrote.
            Assert.Equal("E", ReadValue("Select Eventdata From Programlog Where Refdoc='FO00001' Order By rowid Desc"))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub AdjustChangesTheNightsAndAddsARoomPickedAmongTheFreeRooms()
        Masters()
        ' A third room means the free-room list holds more than one room, so the pick below is a
        ' real choice.
        Execute("Insert Into Roomcode (Roomcode, Roomname, Roomtypecode, Roomtypedes, Floordes, Builddes, Roomstatus) Values ('103', 'Room 103', 'STD', 'Standard', 'F1', 'B1', 'OCC')")
        Dim messages As New List(Of String)
        ' The extra action picks row 1 of the free-room list that the "+" below opens.
        Dim answering As Timer = AnswerYes(messages, Sub(w) Pick(w, 1, "GridControlRoom"))
        CheckedIn(messages)
        mySaleMode = "A"
        myFormParameterStrC = "FO00001"          ' as Frm_roomstatus.ShowAdjustsale hands the folio over
        Dim sale As New Frm_sale
        Try
            sale.Show()
            Assert.Equal("FO00001", sale.TxtDocno.Text)
            sale.TxtTotalnight.Focus()                  ' leaving the folio number shows the folio again
            ' Two nights at 1000 make each room 2000.
            sale.TxtTotalnight.Value = 2
            sale.ComboChktype.Focus()
            sale.ComboChktype.SelectedIndex = 1          ' a group, which may hold more rooms
            ClickButton(sale.BtnAddRoom)                ' "+": room 102 picked in Frm_seekroomremain
            ' Both rooms take the two nights: 2 × 2000 = 4000 in all, and the 500 deposit leaves
            ' 3500. The folio stays in status I.
            sale.ToolStripEdit.PerformClick()

            Assert.Equal({"ต้องการปรับปรุงข้อมูลนี้หรือไม่ ?"}, messages)
            Assert.Equal("101:2:2000,102:2:2000", ReadValue("Select Group_Concat(Roomcode || ':' || Night || ':' || Roomamount) From (Select * From Saledetail Where Docno='FO00001' Order By Roomcode)"))
            Assert.Equal("I|2|4000|3500", ReadValue("Select Salestatus || '|' || Totalnight || '|' || Totalall || '|' || Totalremain From Salehead Where Docno='FO00001'"))
            Assert.Equal("E", ReadValue("Select Eventdata From Programlog Where Refdoc='FO00001' Order By rowid Desc"))
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CancelMarksTheFolioCancelled()
        Masters()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        CheckedIn(messages)
        Dim main As Frm_main = ShowMain()
        Try
            main.ToolsBtnSalecancel.PerformClick()
            Dim sale As Frm_sale = Opened(Of Frm_sale)(main, 20)
            sale.TxtDocno.Text = "FO00001"
            ' Leaving the folio number box loads the folio, and the room grid then shows its room.
            LeaveBox(sale.TxtDocno)
            Assert.Equal("101", sale.GridViewRoom.GetRowCellValue(0, "Roomcode"))
            sale.ToolStripCancel.PerformClick()

            Assert.Equal({"ต้องการยกเลิกข้อมูลนี้หรือไม่ ?"}, messages)
            Assert.Equal("C", ReadValue("Select Salestatus From Salehead Where Docno='FO00001'"))
            Assert.Equal("C", ReadValue("Select Eventdata From Programlog Where Refdoc='FO00001' Order By rowid Desc"))
            ' After the cancel the folio stays in Salehead with status C, and the form clears its
            ' number.
            Assert.Equal("", sale.TxtDocno.Text)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub GroupFolioOfTwoRoomsTakesTheSecondRoomsGuestAndStockLineAndCutsTheMainStock()
        Masters()
        ' W01 starts with 10 on hand at a cost of 5; its one variant sells at 20 in every tier.
        Execute("Insert Into Stcodehead (Stcode, Stdes, Cuttype, Costtype, Stdcost, Stcount, Incomecode, Stquan, Totalstquan) Values ('W01', 'Water', 'Y', '1', 5, 'Bottle', 'I1', 10, 10)")
        Execute("Insert Into Stcodedetail (Stcode, Stitem, Usecount, Stcut, PriceA, PriceB, PriceC, PriceD, PriceE) Values ('W01', 1, 'Bottle', 1, 20, 20, 20, 20, 20)")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        mySaleMode = "I"
        myFormParameterStrC = "101"
        ' Three bottles go on room 102, in a group folio of rooms 101 and 102.
        Dim sale As Frm_sale = CheckIn(New Frm_sale, 3, "102")
        Try
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, messages)
            ' The stock line is charged to room 102 alone: 3 × 20 = 60.
            Assert.Equal("101:1000:0,102:1000:60", ReadValue("Select Group_Concat(Roomcode || ':' || Roomamount || ':' || Stamount) From (Select * From Saledetail Where Docno='FO00001' Order By Roomcode)"))
            Assert.Equal("102|John Smith", ReadValue("Select Roomcode || '|' || Guestname From Saleguestname Where Docno='FO00001'"))
            ' The cost is 3 × 5 = 15, and the line is cut from location M.
            Assert.Equal("102|W01|3|3|M|60|15", ReadValue("Select Roomcode || '|' || Stcode || '|' || Stquan || '|' || Cutquan || '|' || Cutlocation || '|' || Sumstprice || '|' || Sumstcost From Salestlink Where Docno='FO00001'"))
            ' The 10 on hand less the 3 cut leaves 7 in both counts.
            Assert.Equal("7|7", ReadValue("Select Stquan || '|' || Totalstquan From Stcodehead Where Stcode='W01'"))
            ' Two rooms at 1000 plus 60 of stock give 2060.
            Assert.Equal("60|2060", ReadValue("Select Totalstamount || '|' || Totalall From Salehead Where Docno='FO00001'"))

            sale.ToolStripEdit.PerformClick()                   ' adjusting gives the stock back and cuts it again
            ' If the adjustment only cut again, stock would fall to 4 and two link rows would
            ' exist. Stock stays at 7 with one row, so the earlier cut was given back first.
            Assert.Equal("7|1", ReadValue("Select Stquan || '|' || (Select Count(*) From Salestlink) From Stcodehead"))
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationCardShowsTheRoomsGuests()
        Masters()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        mySaleMode = "I"
        myFormParameterStrC = "101"
        Dim sale As Frm_sale = CheckIn(New Frm_sale)
        Try
            sale.TabControl.SelectedTab = sale.TabPage3
            ' Index 1 is room 101, whose guest the card prints.
            sale.ComboRoomcodeGuest.SelectedIndex = 1
            sale.BtnPrintGuestregis.PerformClick()
            Dim shown As Form = Preview()
            Assert.NotNull(shown)
            Try
                Assert.Equal("บัตรลงทะเบียนผู้เข้าพัก", Find(Of Control)(shown, "Title").Text)
                ' The card's data holds one guest row, with the name in its fifth column.
                Assert.Equal("John Smith", Cells(shown, "View_saleguest").Single()(4))
            Finally
                shown.Close()
            End Try
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Prints from the checked-in folio (F5 of Frm_sale): in Frm_printbill, choose picks the kind,
    ''' then BtnPrint runs it (or BtnDesign, when designed is given: it gets the designer's title
    ''' and the tables it offers) and the dialog is closed. Returns the preview window.
    ''' </summary>
    Private Shared Function PrintBill(ByVal stquan As Decimal, ByVal choose As Action(Of Frm_printbill), ByVal messages As List(Of String), Optional ByVal designed As List(Of String) = Nothing) As Form
        ' One timer serves both dialogs. Frm_printbill gets the choice and then the print or
        ' design click; the designer, when it opens, gives up its title and tables and is closed.
        Dim answering As Timer = AnswerYes(messages,
            Sub(window)
                ' The designer opens only from BtnDesign, which is clicked only when designed was
                ' given, so the list is never Nothing here.
                If window.GetType().Name = "StiDesignerForm" Then
                    designed.Add(Find(Of Control)(window, "Title").Text)
                    designed.AddRange(DesignerTables(window))
                    window.Close()
                ElseIf TypeOf window Is Frm_printbill Then
                    Dim bill As Frm_printbill = CType(window, Frm_printbill)
                    choose(bill)
                    If designed IsNot Nothing Then bill.BtnDesign.PerformClick() Else bill.BtnPrint.PerformClick()
                    bill.BtnClose.PerformClick()
                End If
            End Sub)
        mySaleMode = "I"
        myFormParameterStrC = "101"
        Dim sale As Frm_sale = CheckIn(New Frm_sale, stquan)
        ' The check-in's confirmation is dropped, so messages holds only what the print raises.
        messages.Clear()
        Try
            sale.ToolStripPrint.PerformClick()
            ' The print writes a log row with event P for the folio.
            Assert.Equal("P", ReadValue("Select Eventdata From Programlog Where Refdoc='FO00001' Order By rowid Desc"))
            ' Preview is read before the Finally disposes the timer and the sale form.
            Return Preview()
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Function

    <Fact>
    Public Sub FolioPrintShowsTheFolioRooms()
        Masters()
        Dim messages As New List(Of String)
        ' RadioButton6 with ComboFOLIO item 0 selects the folio of rooms.
        Dim shown As Form = PrintBill(0, Sub(bill)
                                             bill.RadioButton6.Checked = True
                                             bill.ComboFOLIO.SelectedIndex = 0
                                         End Sub, messages)
        Assert.NotNull(shown)
        Try
            Assert.Equal("FOLIO", shown.Text)
            ' The folio's single row carries the folio number in column 0.
            Assert.Equal("FO00001", Cells(shown, "View_sale").Single()(0))
            Assert.Contains({"Thaibaht", "หนึ่งพันบาทถ้วน"}, Cells(shown, "Variables"))
        Finally
            shown.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DepositReceiptOpensInTheDesigner()
        Masters()
        Dim messages As New List(Of String)
        Dim designed As New List(Of String)
        ' A design shows no preview, so PrintBill returns Nothing. The list holds the designer's
        ' title, then the two tables it offers.
        Assert.Null(PrintBill(0, Sub(bill) bill.RadioButton5.Checked = True, messages, designed))
        Assert.Equal({"ใบเสร็จรับเงินค่าประกันห้องพัก", "View_sale", "Receivemoney"}, designed)
    End Sub

    <Fact>
    Public Sub StockFolioListsTheStockLinesOfEachRoom()
        Masters()
        Execute("Insert Into Stcodehead (Stcode, Stdes, Cuttype, Costtype, Stdcost, Stcount, Incomecode, Stquan, Totalstquan) Values ('W01', 'Water', 'Y', '1', 5, 'Bottle', 'I1', 10, 10)")
        Execute("Insert Into Stcodedetail (Stcode, Stitem, Usecount, Stcut, PriceA, PriceB, PriceC, PriceD, PriceE) Values ('W01', 1, 'Bottle', 1, 20, 20, 20, 20, 20)")
        Dim messages As New List(Of String)
        ' Three bottles are checked in, and ComboFOLIO item 2 selects the stock folio.
        Dim shown As Form = PrintBill(3, Sub(bill)
                                             bill.RadioButton6.Checked = True
                                             bill.ComboFOLIO.SelectedIndex = 2
                                         End Sub, messages)
        Assert.NotNull(shown)
        Try
            Assert.Equal("FOLIO ค่าสินค้า", shown.Text)
            ' Columns 1, 5 and 6 are left out. The rest are room, item, name, quantity 3.00 and
            ' amount 3 × 20 = 60.00.
            Assert.Equal({"101", "W01", "Water", "3.00", "60.00"}, Cells(shown, "Salestlink").Single().Where(Function(c, i) i <> 1 AndAlso i <> 5 AndAlso i <> 6))
        Finally
            shown.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TaxInvoiceUsesTheCompanysOwnTemplateAndTheTemporaryReceiptIsRefusedForATaxedBill()
        Masters()
        Dim custom As String = IO.Path.Combine(IO.Path.GetDirectoryName(DatabaseFile), "MyBill.mrt")
        ' The custom template is the tax bill with its title text replaced, so the preview's title
        ' shows which file the print used.
        IO.File.WriteAllText(custom, IO.File.ReadAllText(IO.Path.Combine(myReportPath, "Rep_billtax.mrt")).Replace("ใบเสร็จรับเงิน/ใบกำกับภาษี", "My own bill"))
        myPrintbilltype = "0"                    ' Company: bills on custom templates
        ' The bill template is taken from this path rather than from the report folder.
        myBilltaxfile = custom
        Dim messages As New List(Of String)
        ' Inside the choice, the folio first gets a tax document number, and the tax invoice
        ' prints on the custom file. RadioButton2 is then left selected for the print that
        ' PrintBill clicks next, which the test expects to end in the one refusal message.
        Dim shown As Form = PrintBill(0, Sub(bill)
                                             Execute("Update Salehead Set Taxdoc='TX00009'")
                                             bill.RadioButton1.Checked = True           ' tax type 1: prices with tax
                                             bill.BtnPrint.PerformClick()
                                             bill.RadioButton2.Checked = True
                                         End Sub, messages)
        Assert.NotNull(shown)
        Try
            Assert.Equal({"ไม่สามารถพิมพ์เอกสารได้โปรดตรวจสอบ ! "}, messages)
            Assert.Equal("My own bill", shown.Text)
            ' The preview is the tax invoice from the custom file, carrying TX00009 in column 1.
            Assert.Equal("TX00009", Cells(shown, "View_sale").Single()(1))
        Finally
            shown.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FolioSearchListsTheRoomsAndGuestsOfTheFoliosItFindsAndAClickOnEmptyGridsDoesNothing()
        Masters()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        CheckedIn(messages)
        Execute("Update Salehead Set Days=?", Day(-1))                 ' made yesterday for a stay from today
        Dim seek As New Frm_seeksale
        Try
            seek.Show()
            seek.TxtSeek.Text = "00001"                                    ' part of the folio number
            For Each mode As RadioButton In {seek.RadioButton1, seek.RadioButton6}   ' stay dates, folio number; all statuses
                mode.Checked = True
                seek.BtnSeek.PerformClick()
                ' Each mode must find the one folio, with its one room and one guest.
                Assert.Equal("1|1|1", seek.GridView.RowCount & "|" & seek.GridViewRoom.RowCount & "|" & seek.GridViewGuest.RowCount)
            Next
            ' FO9 matches no folio, so all three grids are empty for the clicks below.
            seek.TxtSeek.Text = "FO9"
            seek.BtnSeek.PerformClick()
            For Each view As Object In {seek.GridView, seek.GridViewRoom, seek.GridViewGuest}   ' a click on each grid, as one on its empty space
                ' RaiseClick is not public, so it is invoked through reflection; a click on an
                ' empty grid must raise no message.
                view.GetType().GetMethod("RaiseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(view, Nothing)
            Next
            Assert.Empty(messages)
        Finally
            answering.Dispose()
            seek.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub BillsAndFoliosOfAFolioWithoutRoomsOpenInTheDesigner()
        Masters()
        ' A head without detail rows: the folio has no rooms and totals of 0.
        Execute("Insert Into Salehead (Docno, Days, Beginday, Taxtype, Totalall, Totalroomamount, Totalstamount, Salestatus) Values ('FO00001', ?, ?, '1', 0, 0, 0, 'I')", Day(0), Day(0))
        myFormParameterStrA = "FO00001"                                    ' as the folio's print hands it over
        Dim bill As New Frm_printbill
        Try
            bill.Show()
            Dim titles As New List(Of String)
            ' The choices are set in turn on the same dialog, so the last one builds on
            ' RadioButton6 and picks ComboFOLIO item 1.
            For Each choose As Action In {Sub() bill.RadioButton3.Checked = True, Sub() bill.RadioButton4.Checked = True,
                                          Sub() bill.RadioButton6.Checked = True, Sub() bill.ComboFOLIO.SelectedIndex = 1}
                choose()
                titles.Add(Design(bill))
            Next
            ' Design must return a title for all four choices, even with no rooms to print.
            Assert.DoesNotContain(Nothing, titles)
        Finally
            bill.Dispose()
        End Try
    End Sub

    ''' <summary>Types a guest into the last room of the guest page and adds it.</summary>
    Private Shared Sub AddGuest(ByVal sale As Frm_sale, ByVal name As String)
        sale.TabControl.SelectedTab = sale.TabPage3
        Application.DoEvents()
        sale.ComboRoomcodeGuest.Focus()
        ' The last room in the list takes the guest.
        sale.ComboRoomcodeGuest.SelectedIndex = sale.ComboRoomcodeGuest.Items.Count - 1
        sale.TxtGuestname.Focus()
        sale.TxtGuestname.Text = name
        ClickButton(sale.BtnAddGuestitem)
    End Sub

    ''' <summary>
    ''' Adjusting a folio whose room holds a second guest, named with an apostrophe, and a second
    ''' line of the same stock item: the save goes through and numbers the guests and the stock
    ''' lines of the room in turn (the stock given back on the next adjustment is read by that number).
    ''' </summary>
    <Fact>
    Public Sub AdjustSavesAGuestNamedWithAnApostropheAndNumbersTheGuestsAndStockLinesOfTheRoom()
        Masters()
        Execute("Insert Into Stcodehead (Stcode, Stdes, Cuttype, Costtype, Stdcost, Stcount, Incomecode, Stquan, Totalstquan) Values ('W01', 'Water', 'Y', '1', 5, 'Bottle', 'I1', 10, 10)")
        Execute("Insert Into Stcodedetail (Stcode, Stitem, Usecount, Stcut, PriceA, PriceB, PriceC, PriceD, PriceE) Values ('W01', 1, 'Bottle', 1, 20, 20, 20, 20, 20)")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        mySaleMode = "I"
        myFormParameterStrC = "101"
        ' The check-in cuts 3 bottles, leaving 10 − 3 = 7.
        Dim sale As Frm_sale = CheckIn(New Frm_sale, 3)
        Try
            ' The second guest's name holds an apostrophe, which must reach the database as typed.
            AddGuest(sale, "Mary O'Neil")
            sale.TabControl.SelectedTab = sale.TabPage4
            sale.TxtStcode.Focus()
            Application.DoEvents()
            sale.ComboRoomcodest.Focus()
            sale.ComboRoomcodest.SelectedIndex = sale.ComboRoomcodest.Items.Count - 1
            sale.TxtStcode.Focus()
            sale.TxtStcode.Text = "W01"
            sale.TxtStquan.Focus()
            ' A second line of the same item, 2 bottles.
            sale.TxtStquan.Value = 2
            ClickButton(sale.BtnAddSaleitem)
            messages.Clear()
            ' The adjustment gives back the 3 already cut, then cuts 3 + 2, so 7 + 3 − 5 = 5.
            sale.ToolStripEdit.PerformClick()

            Assert.Equal({"ต้องการปรับปรุงข้อมูลนี้หรือไม่ ?"}, messages)
            ' The room's guests are numbered 1 and 2 in turn.
            Assert.Equal("1:John Smith,2:Mary O'Neil", ReadValue("Select Group_Concat(Item || ':' || Guestname) From (Select * From Saleguestname Where Docno='FO00001' Order By Item, Guestname)"))
            ' The stock lines are numbered the same way: item 1 holds 3 and item 2 holds 2.
            Assert.Equal("1:3,2:2", ReadValue("Select Group_Concat(Item || ':' || Stquan) From (Select * From Salestlink Where Docno='FO00001' Order By Item, Stquan Desc)"))
            Assert.Equal("5", ReadValue("Select Stquan || '' From Stcodehead"))
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The lookups of the check-in form: a customer and a guest taken from the customer file get the
    ''' mobile as telephone and the fax as fax only; a credit sale for a customer without credit days
    ''' keeps the due date; a new price tier for a stock line prices the variant the line shows.
    ''' </summary>
    <Fact>
    Public Sub CheckInLookupsKeepTheFaxApartTakeACreditSaleWithoutCreditDaysAndPriceTheVariantShown()
        Masters()
        Execute("Insert Into Arcode (Arcode, Artitle, Arname, Arcallname, Araddr1, Araddr2, Aremail, Arpricetype, Nationcode, Occcode, IDCard, PassportNo, VisaNo, Arbirthday) Values ('AR00001', 'Mr.', 'John Smith', 'John', '1 Main St', 'Town', 'john@example.com', 'A', '', '', '', '', '', '')")
        ' The customer has phone types 1 and 4. The form must put type 1 in the telephone box and
        ' type 4 only in the fax box.
        Execute("Insert Into Arphone (Arcode, Arphonetype, Arphoneno, Arphoneext) Values ('AR00001', '1', '081-5550000', ''), ('AR00001', '4', '02-5550001', '')")
        Execute("Insert Into Stcodehead (Stcode, Stdes, Cuttype, Costtype, Stdcost, Stcount, Incomecode, Stquan, Totalstquan) Values ('W01', 'Water', 'Y', '1', 5, 'Bottle', 'I1', 10, 10)")
        Execute("Insert Into Stcodedetail (Stcode, Stitem, Usecount, Stcut, PriceA, PriceB, PriceC, PriceD, PriceE) Values ('W01', 1, 'Bottle', 1, 20, 18, 20, 20, 20), ('W01', 2, 'Pack', 6, 100, 90, 100, 100, 100)")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        mySaleMode = "I"
        myFormParameterStrC = "101"
        Dim sale As New Frm_sale
        Try
            sale.Show()
            sale.TxtArcode.Text = "AR00001"
            ' Leaving the code box looks the customer up.
            LeaveBox(sale.TxtArcode)
            Assert.Equal("081-5550000|02-5550001", sale.TxtArtel.Text & "|" & sale.TxtArfax.Text)
            sale.TxtGuestcode.Text = "AR00001"
            LeaveBox(sale.TxtGuestcode)
            Assert.Equal("081-5550000|02-5550001", sale.TxtGuesttel.Text & "|" & sale.TxtGuestfax.Text)
            ' The due date is read before the sale type changes. The customer has no credit days,
            ' so a credit sale must leave it as it is.
            Dim due As Date = sale.TxtDateline.DateTime
            sale.ComboSaletype.SelectedIndex = 1                   ' 2 = credit
            Assert.Equal(due, sale.TxtDateline.DateTime)
            sale.TxtStcode.Text = "W01"
            LeaveBox(sale.TxtStcode)
            ' Variant 2 is the pack, priced 90 in tier B. Variant 1 is 18 in tier B, so a price of
            ' 90 shows the price follows the variant the line shows.
            sale.TxtStitem.Value = 2                               ' the pack
            LeaveBox(sale.TxtStitem)
            sale.ComboStpricetype.SelectedIndex = 1                ' tier B
            Assert.Equal(90D, sale.TxtStprice.Value)
            ' None of these lookups may raise a message.
            Assert.Empty(messages)
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Removing on the check-in form: of two guests without a code, the one chosen goes; a room whose
    ''' code holds letters goes with its guests, without an error.
    ''' </summary>
    <Fact>
    Public Sub RemovingAGuestWithoutACodeAndARoomCodedWithLettersTakesTheRowsChosen()
        Masters()
        ' The form is opened on a room whose code holds letters.
        Execute("Insert Into Roomcode (Roomcode, Roomname, Roomtypecode, Roomtypedes, Floordes, Builddes, Roomstatus) Values ('A01', 'Room A01', 'STD', 'Standard', 'F1', 'B1', 'OCC')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        mySaleMode = "I"
        myFormParameterStrC = "A01"
        Dim sale As New Frm_sale
        Try
            sale.Show()
            AddGuest(sale, "Ann")
            AddGuest(sale, "Bob")
            ' Row 1 is the second guest added, so only the first stays.
            sale.GridViewGuest.FocusedRowHandle = 1
            ClickButton(sale.BtnRemoveGuest)
            Assert.Equal("1|Ann", sale.GridViewGuest.RowCount & "|" & sale.GridViewGuest.GetRowCellValue(0, "Guestname"))
            sale.TabControl.SelectedTab = sale.TabPage1
            ' Removing the room also takes its remaining guest.
            ClickButton(sale.BtnRemoveRoom)
            Assert.Equal(0, sale.GridViewRoom.RowCount)
            Assert.Equal(0, sale.GridViewGuest.RowCount)
            Assert.Empty(messages)
        Finally
            answering.Dispose()
            sale.Dispose()
        End Try
    End Sub

End Class
