Imports System.IO

''' <summary>
''' The master-data screens opened from the main window's ribbon: a code table of the shared
''' two-column kind with its duplicate and empty code checks, room types with their rate grid and
''' its print, rooms with their lookups, map and room limit, shifts, stock items with running
''' code, units, prices, room stock and picture, and the customer report's design.
''' </summary>
Public Class MasterTests

    ''' <summary>
    ''' Answers what a job opens: a message box is kept and answered (Yes to a question, else OK);
    ''' a seek dialog searches with empty text and picks its first row; a report window (preview
    ''' or designer) goes to onReport.
    ''' </summary>
    Private Shared Function AnswerJob(ByVal messages As List(Of String), Optional ByVal onReport As Action(Of Form) = Nothing) As Timer
        ' Windows are tested in a fixed order: any window with message text counts as a message
        ' box before its name is looked at. A text ending in "?" is a question and gets Yes, so
        ' the confirmation goes ahead; any other text is a warning and is closed with OK.
        Return Answer(
            Sub(window)
                Dim text As String = MessageText(window)
                If text IsNot Nothing Then
                    messages.Add(text)
                    window.DialogResult = If(text.EndsWith("?"), DialogResult.Yes, DialogResult.OK)
                ElseIf window.Name.StartsWith("Frm_seek") Then
                    Pick(window)
                ElseIf window.GetType().Name.StartsWith("Sti") AndAlso onReport IsNot Nothing Then
                    onReport(window)
                End If
            End Sub)
    End Function

    ''' <summary>A small picture file beside the test database (a room map, an item picture).</summary>
    Private Shared Function PictureFile() As String
        ' The path is the same on every call, so a second call overwrites the first file and
        ' returns the same name. That is why the stock test can compare the stored path with it
        ' later.
        Dim file As String = Path.Combine(Path.GetDirectoryName(DatabaseFile), "picture.png")
        Using picture As New Bitmap(4, 4)
            picture.Save(file)
        End Using
        Return file
    End Function

    ''' <summary>Clicks the button that opens the form's file dialog and picks the file there (Nothing: cancels).</summary>
    Private Shared Sub ChooseFile(ByVal button As Button, ByVal dialog As OpenFileDialog, ByVal file As String)
        ' With no file, FileName is left as it stands and the Cancel button is pressed instead of
        ' Open.
        If file IsNot Nothing Then dialog.FileName = file
        ' The answerer is set up before the click, because the file dialog that the click opens is
        ' answered by the timer, not by code after the click.
        Dim choosing As Timer = Answer(
            Sub(window)
                If window.GetType().Name = "DialogForm" Then
                    ' First throws if the dialog has no button with the expected text, so a
                    ' changed dialog fails the test at once.
                    window.Controls.OfType(Of Button)().First(Function(b) b.Text = If(file Is Nothing, "Cancel", "Open")).PerformClick()
                End If
            End Sub)
        button.PerformClick()
        ' Disposed straight after the click so it cannot press buttons in a later DialogForm.
        choosing.Dispose()
    End Sub

    <Fact>
    Public Sub CodeTableRefusesAnEmptyOrTakenCodeThenSavesFindsEditsAndDeletes()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerJob(messages)
        Try
            Dim form As Frm_buildcode = OpenScreen(Of Frm_buildcode)(Function(main) main.mnuBuildcode)
            form.TxtBuilddes.Text = "อาคารหลัก"
            ' No code has been typed yet, so the save is refused with a warning before any
            ' question is asked, and the table stays empty.
            form.ToolStripSave.PerformClick()
            Assert.Equal(0L, ReadValue("Select Count(*) From Buildcode"))

            form.TxtBuildcode.Text = "B1"
            ' The first save of B1 is confirmed and written. The second save of B1 with a new
            ' description is confirmed too and only then refused as a duplicate, so the stored
            ' description stays the first one.
            form.ToolStripSave.PerformClick()
            form.TxtBuildcode.Text = "B1"
            form.TxtBuilddes.Text = "อาคารใหม่"
            form.ToolStripSave.PerformClick()
            Assert.Equal("อาคารหลัก", ReadValue("Select Group_concat(Builddes) From Buildcode"))

            ' After Clear, the seek dialog is picked from its first row with empty search text. B1
            ' is the only row, so the form loads it and switches to edit mode "E".
            form.ToolStripClear.PerformClick()
            form.BtnSeek.PerformClick()
            Assert.Equal("E", ChkMode(form.Text))
            Assert.Equal("อาคารหลัก", form.TxtBuilddes.Text)
            form.TxtBuilddes.Text = "อาคาร A"
            form.ToolStripSave.PerformClick()
            Assert.Equal("อาคาร A", ReadValue("Select Builddes From Buildcode Where Buildcode='B1'"))

            ' Leaving the code box loads the row again so the delete acts on B1.
            form.TxtBuildcode.Text = "B1"
            LeaveBox(form.TxtBuildcode)
            form.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select Count(*) From Buildcode"))
            ' Order: empty-code warning, two save questions, duplicate warning (raised after the
            ' second question), edit question, delete question.
            Assert.Equal({"ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ข้อมูลซ้ำ โปรดตรวจสอบ !",
                          "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "ต้องการลบข้อมูลนี้หรือไม่ ?"}, messages)
        Finally
            ' Runs even when an assertion fails, so the answerer stops and the main window is
            ' closed for the next test.
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub RoomTypeRatesAreReplacedOnEditAndPrinted()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim preview As Form = Nothing
        Dim answering As Timer = AnswerJob(messages, Sub(window) preview = window)
        Try
            Dim form As Frm_roomtypecode = OpenScreen(Of Frm_roomtypecode)(Function(main) main.mnuRoomtypecode)
            form.TxtRoomtypecode.Text = "STD"
            form.TxtRoomtypedes.Text = "Standard"
            ' The grid shows one row per price type, A to E. Only A and B are filled; the other
            ' three are stored as 0.
            SetCell(form.GridView, 0, "Roomprice", 1200D)
            SetCell(form.GridView, 1, "Roomprice", 1000D)
            form.ToolStripSave.PerformClick()
            ' The Order By in the subquery makes Group_concat list the rates in price-type order.
            Assert.Equal("A:1200,B:1000,C:0,D:0,E:0", ReadValue("Select Group_concat(Pricetype || ':' || Roomprice) From (Select * From Roomrate Where Roomtypecode='STD' Order By Pricetype)"))

            form.TxtRoomtypecode.Text = "STD"
            ' Leaving the code box reloads the type and its five rate rows for editing.
            LeaveBox(form.TxtRoomtypecode)
            Assert.Equal(5, form.GridView.RowCount)
            SetCell(form.GridView, 0, "Roomprice", 1500D)
            SetCell(form.GridView, 0, "Roombfprice", 150D)
            form.ToolStripSave.PerformClick()
            ' The whole Roomrate table still holds exactly five rows after the edit, so the save
            ' replaced STD's rates instead of appending: A is now 1500 with 150 breakfast, and B
            ' keeps 1000.
            Assert.Equal("A:1500:150,B:1000:0,C:0:0,D:0:0,E:0:0", ReadValue("Select Group_concat(Pricetype || ':' || Roomprice || ':' || Roombfprice) From (Select * From Roomrate Order By Pricetype)"))

            form.TxtRoomtypecode.Text = "STD"
            LeaveBox(form.TxtRoomtypecode)
            ' F5 opens the print preview. AnswerJob hands it to onReport, which stores it in
            ' preview, and WaitFor polls until that is set.
            PressKey(form, Keys.F5)
            WaitFor(Function() preview IsNot Nothing)
            Dim rows As ListView = Find(Of ListView)(preview, "View_roomtype")
            ' First row cells: code, description, price type, and price. 1500 is shown with a
            ' thousands separator and two decimals as "1,500.00".
            Assert.Equal({"STD", "Standard", "A", "1,500.00"}, rows.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Take(4).Select(Function(cell) cell.Text))
            Assert.Equal(5, rows.Items.Count)
            preview.Close()

            ' Delete removes the room type and all its rates together, so both counts drop to 0.
            form.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Roomtypecode) + (Select Count(*) From Roomrate)"))
            ' Every message is a question, so no warning came up in this flow.
            Assert.All(messages, Sub(message) Assert.EndsWith("?", message))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub RoomIsAddedWithItsLookupsAndMapFoundEditedAndDeleted()
        NewDatabase()
        ' One row per lookup table, so each seek dialog's first row is the one this room uses.
        Execute("Insert Into Roomtypecode (Roomtypecode, Roomtypedes) Values ('STD', 'Standard')")
        Execute("Insert Into Floorcode (Floorcode, Floordes) Values ('F1', 'ชั้น 1')")
        Execute("Insert Into Buildcode (Buildcode, Builddes) Values ('B1', 'อาคารหลัก')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerJob(messages)
        Try
            Dim form As Frm_roomcode = OpenScreen(Of Frm_roomcode)(Function(main) main.mnuRoomcode)
            form.TxtRoomcode.Text = "101"
            form.TxtRoomname.Text = "Garden 101"
            form.ToolStripSave.PerformClick()
            ' The room type is checked first, so this save stops at a single warning.
            Assert.Equal("ไม่มีการป้อนประเภทของห้องพักโปรดตรวจสอบ ! ", Assert.Single(messages))

            ' The room type and building come from seek dialogs that pick their only row. The
            ' floor is typed instead and looked up when its box is left.
            form.BtnSeekRoomtype.PerformClick()
            form.TxtFloorcode.Text = "F1"
            LeaveBox(form.TxtFloorcode)
            form.BtnSeekRoomBuild.PerformClick()
            ' Status index 1 is stored as "VAC", as the check below shows.
            form.ComboRoomstatus.SelectedIndex = 1
            Dim map As String = PictureFile()
            form.TxtRoommap.Text = map
            form.ToolStripSave.PerformClick()
            ' The room row keeps each lookup's description beside its code, and the map path
            ' exactly as typed.
            Assert.Equal("Garden 101|STD|Standard|F1|ชั้น 1|B1|อาคารหลัก|VAC|" & map,
                         ReadValue("Select Roomname || '|' || Roomtypecode || '|' || Roomtypedes || '|' || Floorcode || '|' || Floordes || '|' || Buildcode || '|' || Builddes || '|' || Roomstatus || '|' || Roommap From Roomcode Where Roomcode='101'"))

            form.BtnSeekcode.PerformClick()
            Assert.Equal("E", ChkMode(form.Text))
            Assert.Equal("101", form.TxtRoomcode.Text)
            ' Finding the room loads the map file back into the picture box, and index 1 is
            ' restored from the stored status.
            Assert.NotNull(form.Map.Image)
            Assert.Equal(1, form.ComboRoomstatus.SelectedIndex)
            form.TxtComments.Text = "วิวสวน"
            form.ToolStripSave.PerformClick()
            Assert.Equal("วิวสวน", ReadValue("Select Comments From Roomcode Where Roomcode='101'"))

            form.TxtRoomcode.Text = "101"
            LeaveBox(form.TxtRoomcode)
            form.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select Count(*) From Roomcode"))
            ' Skip(1) leaves out the missing-room-type warning; everything after it is a question.
            Assert.All(messages.Skip(1), Sub(message) Assert.EndsWith("?", message))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub RoomPastTheRoomLimitIsRefused()
        NewDatabase()
        ' Fills the table to one below myRoommax. For example, a limit of 50 gives 49 rooms here.
        For room As Integer = 1 To myRoommax - 1
            Execute("Insert Into Roomcode (Roomcode, Roomtypecode) Values (?, 'STD')", "R" & room)
        Next
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerJob(messages)
        Try
            Dim form As Frm_roomcode = OpenScreen(Of Frm_roomcode)(Function(main) main.mnuRoomcode)
            ' "LAST" brings the count to exactly myRoommax and is saved. "OVER" would pass the
            ' limit and is refused.
            For Each room As String In {"LAST", "OVER"}
                form.TxtRoomcode.Text = room
                form.TxtRoomtypecode.Text = "STD"
                form.ToolStripSave.PerformClick()
            Next
            Assert.Equal(CLng(myRoommax), ReadValue("Select Count(*) From Roomcode"))
            Assert.Equal(1L, ReadValue("Select Count(*) From Roomcode Where Roomcode='LAST'"))
            ' The refusal warning names the limit and is the last message shown.
            Assert.Equal("จำนวนห้องพักเกินกว่า " & myRoommax & "  ห้องโปรดตรวจสอบ ! ", messages.Last())
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub NightShiftIsCheckedUntilTheNextMorning()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerJob(messages)
        Try
            Dim form As Frm_roundcode = OpenScreen(Of Frm_roundcode)(Function(main) main.mnuRoundcode)
            form.TxtRoundcode.Text = "N"
            ' The night shift ends past midnight, so its check end is stored as 30:00: 06:00 plus
            ' 24 hours.
            form.TxtRoundbegin.Text = "22:00"
            form.TxtRoundend.Text = "06:00"
            form.ToolStripSave.PerformClick()
            Assert.Equal("22:00|06:00|30:00", ReadValue("Select Roundbegin || '|' || Roundend || '|' || Roundchkend From Roundcode Where Roundcode='N'"))

            form.BtnSeek.PerformClick()
            Assert.Equal("E", ChkMode(form.Text))
            Assert.Equal("22:00", form.TxtRoundbegin.Text)
            ' A shift that ends after it begins, 14:00 to 22:00, keeps its check end equal to its
            ' end, 22:00.
            form.TxtRoundbegin.Text = "14:00"
            form.TxtRoundend.Text = "22:00"
            form.ToolStripSave.PerformClick()
            Assert.Equal("14:00|22:00|22:00", ReadValue("Select Roundbegin || '|' || Roundend || '|' || Roundchkend From Roundcode Where Roundcode='N'"))

            form.TxtRoundcode.Text = "N"
            LeaveBox(form.TxtRoundcode)
            form.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select Count(*) From Roundcode"))
            Assert.All(messages, Sub(message) Assert.EndsWith("?", message))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub StockItemTakesARunningCodeWithUnitsPricesRoomStockAndPicture()
        NewDatabase()
        ' A group, an income code and a room, so the seek buttons and the room-stock grid each
        ' pick a single row.
        Execute("Insert Into Stgroupcode (Stgroupcode, Stgroupdes) Values ('G1', 'เครื่องดื่ม')")
        Execute("Insert Into Incomecode (Incomecode, Incomedes) Values ('I1', 'มินิบาร์')")
        Execute("Insert Into Roomcode (Roomcode, Roomname, Roomtypecode, Floorcode, Buildcode) Values ('101', 'Garden 101', 'STD', '', '')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerJob(messages)
        Try
            Dim form As Frm_stcode = OpenScreen(Of Frm_stcode)(Function(main) main.mnuStcode)
            ' Autorun fills the code from the Docno prefix and RunDigit(1), but the counter only
            ' moves to 1 when the item is saved.
            form.BtnAutorun.PerformClick()
            Dim code As String = form.TxtStcode.Text
            Assert.Equal(ReadValue("Select Stcoderef From Docno") & RunDigit(1), code)
            form.TxtStdes.Text = "โคล่า"
            form.BtnSeekgroupcode.PerformClick()
            form.BtnSeekIncomecode.PerformClick()
            form.TxtStcount.Text = "กระป๋อง"
            ' Leaving the unit box puts that unit into grid row 0 with a cut of 1, as the detail
            ' check shows.
            LeaveBox(form.TxtStcount)
            SetCell(form.GridView, 0, "PriceA", 25D)
            SetCell(form.GridView, 1, "Usecount", "แพ็ค")
            ' Row 1 is a pack of 6 units priced at 140.
            SetCell(form.GridView, 1, "Stcut", 6D)
            SetCell(form.GridView, 1, "PriceA", 140D)
            form.TxtStquan.Value = 10
            ' Totalstquan is stored as 12: this quantity of 10 plus the 2 kept in room 101.
            LeaveBox(form.TxtStquan)
            form.GridViewRoomstock.FocusedRowHandle = 0
            ' The cell button opens the room seek dialog, which picks room 101.
            ClickCellButton(form.GridControlRoomstock, 0, "Roomcode")
            SetCell(form.GridViewRoomstock, 0, "Roomstquan", 2D)
            Dim picture As String = PictureFile()
            Dim notAPicture As String = Path.ChangeExtension(picture, ".txt")
            File.WriteAllText(notAPicture, "text")
            ChooseFile(form.BtnOpenfile, form.OpenFileDialog, notAPicture)   ' refused with a message, no crash
            ' The refusal message is dropped so that the final check can require every remaining
            ' message to be a question.
            Assert.StartsWith("ไม่สามารถจัดการข้อมูล", messages.Last())
            messages.Remove(messages.Last())
            form.TxtStpictpath.Text = picture
            form.ToolStripSave.PerformClick()
            Assert.Equal(1L, ReadValue("Select Stcoderun From Docno"))
            Assert.Equal("G1|I1|กระป๋อง|10|12", ReadValue("Select Stgroupcode || '|' || Incomecode || '|' || Stcount || '|' || Stquan || '|' || Totalstquan From Stcodehead Where Stcode=?", code))
            Assert.Equal("1:กระป๋อง:1:25,2:แพ็ค:6:140", ReadValue("Select Group_concat(Stitem || ':' || Usecount || ':' || Stcut || ':' || PriceA) From (Select * From Stcodedetail Order By Stitem)"))
            Assert.Equal("101:2", ReadValue("Select Roomcode || ':' || Roomstquan From Stcoderoom Where Stcode=?", code))

            form.BtnSeekcode.PerformClick()
            Assert.Equal("E", ChkMode(form.Text))
            Assert.NotNull(form.Picture.Image)
            Assert.Equal(2, form.GridView.RowCount)
            ChooseFile(form.BtnOpenfile, form.OpenFileDialog, Nothing)       ' cancelled: the picture stays
            SetCell(form.GridView, 1, "PriceB", 130D)
            form.ToolStripSave.PerformClick()
            Assert.Equal("1:25:0,2:140:130", ReadValue("Select Group_concat(Stitem || ':' || PriceA || ':' || PriceB) From (Select * From Stcodedetail Order By Stitem)"))
            Assert.Equal(picture, ReadValue("Select Stpictpath From Stcodehead"))
            ' Still one room row after the edit, so room stock is replaced on save, not added
            ' again.
            Assert.Equal(1L, ReadValue("Select Count(*) From Stcoderoom"))

            form.TxtStcode.Text = code
            LeaveBox(form.TxtStcode)
            form.ToolStripDel.PerformClick()
            ' Delete clears the head, the unit/price rows and the room rows together.
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Stcodehead) + (Select Count(*) From Stcodedetail) + (Select Count(*) From Stcoderoom)"))
            Assert.All(messages, Sub(message) Assert.EndsWith("?", message))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerReportDesignHasTheCustomerPhoneAndContactTables()
        NewDatabase()
        Execute("Insert Into Arcode (Arcode, Arname) Values ('C1', 'John Smith')")
        Execute("Insert Into Arcontact (Arcode, Arcontactname) Values ('C1', 'Jane Smith')")
        Dim tables As String() = Nothing
        ' The designer is read for its data tables and then closed so that the F6 key press
        ' returns.
        Dim answering As Timer = AnswerJob(New List(Of String),
            Sub(designer)
                tables = DesignerTables(designer)
                designer.Close()
            End Sub)
        Try
            Dim form As Frm_arcode = OpenScreen(Of Frm_arcode)(Function(main) main.mnuArcode)
            form.TxtArcode.Text = "C1"
            PressKey(form, Keys.F6)
            ' The phone table is listed even though no phone row was inserted.
            Assert.Equal({"Arcode", "Arphone", "Arcontact"}, tables)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub CodeKeptOnScreenIsEditedTwiceByAUserWhoMayEditButNotAdd()
        NewDatabase()
        ' With myClearText "N" the code stays on screen after a save, so the second save edits the
        ' same row without a new lookup.
        myModule.myClearText = "N"
        ' User 001 may open, edit, delete, print and design this form but not add.
        Execute("Insert Into Permission (Personcode, Formname, Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) Values ('001', 'Frm_opencode', 1, 0, 1, 1, 1, 1)")
        Execute("Insert Into Opencode (Opencode, Opendes) Values ('O1', 'เบิกใช้')")
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerJob(messages)
        Try
            Dim form As Frm_opencode = OpenScreen(Of Frm_opencode)(Function(main) main.mnuOpencode)
            ' Save stays enabled because editing is allowed, even though adding is not.
            Assert.True(form.ToolStripSave.Enabled)
            form.TxtOpencode.Text = "O1"
            LeaveBox(form.TxtOpencode)
            For Each text As String In {"เบิกใช้ห้องพัก", "เบิกใช้ครัว"}
                form.TxtOpendes.Text = text
                form.ToolStripSave.PerformClick()
                Assert.Equal(text, ReadValue("Select Opendes From Opencode Where Opencode='O1'"))
            Next
            ' Both saves ask the edit question; no add question appears, so the form stayed in
            ' edit mode between them.
            Assert.Equal({"ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?"}, messages)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

End Class
