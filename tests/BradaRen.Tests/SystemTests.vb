Imports System.IO
Imports System.Reflection

''' <summary>
''' The system and session jobs of the main window: login again from the ribbon, the room count
''' and activation checks of login, the log purge of SetCompany, the connection settings, company
''' setup with its colours, document numbers, the start menu's windows, colour cycle, hide to tray.
''' </summary>
Public Class SystemTests

    ''' <summary>Answers the login with the user and password, and every message box OK (texts kept).</summary>
    Private Shared Function AnswerLogin(ByVal user As String, ByVal password As String, ByVal messages As List(Of String)) As Timer
        Return Answer(
            Sub(window)
                If MessageText(window) IsNot Nothing Then
                    messages.Add(MessageText(window))
                    ' Setting DialogResult on a window shown modally closes it, so the code that
                    ' showed the box goes on as if OK was pressed.
                    window.DialogResult = DialogResult.OK
                ElseIf window.Name = "Frm_login" Then
                    Dim login As Frm_login = CType(window, Frm_login)
                    ' The user is chosen by the combo's text, in the form "code : name".
                    login.ComboUserName.Text = user
                    login.TxtPassword.Text = password
                    login.Btnlogin.PerformClick()
                End If
            End Sub)
    End Function

    ''' <summary>A button or menu item of the main window by its name (some are Private); the system tab is shown first.</summary>
    Private Shared Function Item(ByVal main As Frm_main, ByVal name As String) As Object
        main.RibbonTabItem6.PerformClick()
        ' Controls declared WithEvents are held in a field whose name starts with an underscore,
        ' which is why Private items can be reached this way. A wrong name makes GetField return
        ' Nothing, and GetValue then throws.
        Return GetType(Frm_main).GetField("_" & name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main)
    End Function

    ''' <summary>Raises a control's Protected On... method, as the user's action would.</summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' Requiring exactly one parameter picks the overload that takes the event args. First
        ' throws if no method matches.
        target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic).First(Function(m) m.Name = method AndAlso m.GetParameters().Length = 1).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Three different ribbon controls must each lead to the same login again.
    ''' </summary>
    <Theory>
    <InlineData("ToolsBtnLogin")>
    <InlineData("BtnQ7")>
    <InlineData("ButtonItemLogin")>
    Public Sub LoginAgainFromTheRibbonChangesTheUser(ByVal button As String)
        NewDatabase()
        ' A second user, 002, with password "night", to switch to.
        Execute("Insert Into Personcode (Personcode, Persontitle, Personname, Passwords, Prguser) Values ('002', 'Ms.', 'Night', 'night', 'Y')")
        mySN = "120-240-130-407"
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerLogin("002 : Night", "night", messages)
        Try
            ' Item returns Object, so PerformClick is called late-bound.
            Item(main, button).PerformClick()

            ' No message box appeared, so the new login went through without a warning.
            Assert.Empty(messages)
            Assert.Equal("[ User Name : 002 - Night ]", main.UserStatus.Text)
            Assert.Equal("002", myUserCode)
            Assert.True(main.Visible)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub MoreRoomsThanTheMaximumEndTheSession()
        NewDatabase()
        ' One room more than myRoommax, so the limit is exceeded by exactly one.
        For room As Integer = 1 To myRoommax + 1
            Execute("Insert Into Roomcode (Roomcode) Values (?)", CStr(room))
        Next
        mySN = "120-240-130-407"
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerLogin("001 : Admin", "admin", messages)
        Try
            Item(main, "ToolsBtnLogin").PerformClick()

            ' The only message is the room-limit warning; then the session ends and the main
            ' window is disposed.
            Assert.Equal({"จำนวนห้องพักเกินกว่าจำนวนสูงสุด โปรดตรวจสอบ ! "}, messages)
            Assert.Equal("", myFormParameterStrA)
            Assert.True(main.IsDisposed)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub PastTheTrialLoginAsksForTheKeyAndRefusesWithoutIt()
        NewDatabase()
        mySN = "120-240-130-407"
        myActivate = "Y"                        ' as ReadFile leaves it past the trial's starts
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerMessages(messages)
        Dim login As New Frm_login
        Try
            login.Show()
            ' Past the trial the key box is shown, and the label shows the serial from mySN.
            Assert.True(login.TxtKey.Visible)
            Assert.Equal("120-240-130-407", login.LabelShowSN.Text)
            login.TxtPassword.Text = "admin"
            login.Btnlogin.PerformClick()
            WaitFor(Function() messages.Count > 0)

            Assert.Equal({"รหัสผ่านสำหรับ Activate โปรแกรมไม่ถูกต้อง โปรดตรวจสอบ ! "}, messages)
            Assert.Equal("", myFormParameterStrA)
            Assert.True(login.Visible)
        Finally
            answering.Dispose()
            login.Dispose()
            ' myActivate is set back to "N" so other tests do not start past the trial.
            myActivate = "N"
        End Try
    End Sub

    <Fact>
    Public Sub LoginPurgesTheLogOlderThanTheCompanysDays()
        NewDatabase()
        Execute("Update Company Set Logclear=7")
        ' Rows are dated 30, 6 and 5 days back and today. The assertions below expect the 30-day
        ' and 6-day rows removed and the other two kept.
        For Each offset As Integer In {-30, -6, -5, 0}
            Execute("Insert Into Programlog (Systemevent, Refdoc, Days, Times, Eventdata, Usercode) Values ('RE', ?, ?, '09:00', 'A', '001')",
                    "R" & offset, Day(offset))
        Next
        mySN = "120-240-130-407"
        Dim login As New Frm_login
        Try
            login.Show()
            login.TxtPassword.Text = "admin"
            login.Btnlogin.PerformClick()

            ' A successful login sets myFormParameterStrA to "code - name".
            Assert.Equal("001 - Admin", myFormParameterStrA)
            Assert.Equal(2L, ReadValue("Select Count(*) From Programlog"))
            Assert.Equal(0L, ReadValue("Select Count(*) From Programlog Where Refdoc In ('R-30', 'R-6')"))
        Finally
            login.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ConnectionSavedIsTheOneTheNextStartUses()
        Dim file As String = NewDatabase()
        Dim catalog As String = "BradaRenSystem"
        Dim catalogFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, catalog & ".mdb")
        Dim settings As String = Path.Combine(Application.StartupPath, "DatabaseOption.txt")
        ' The catalog file is a copy of the fresh database, named after the catalog.
        IO.File.Copy(file, catalogFile, True)
        IO.File.WriteAllLines(settings, {"0", file, "", "", "", "", "1"})
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerMessages(messages)
        Try
            Item(main, "ToolsBtnConn").PerformClick()
            ' Single also proves that exactly one settings window is open among the MDI children.
            Dim settingsForm As Frm_datalogin = main.MdiChildren.OfType(Of Frm_datalogin)().Single()
            Assert.Equal(file, settingsForm.TxtAccData.Text)
            ' RadioButton2 switches the form to the server fields filled in next.
            settingsForm.RadioButton2.PerformClick()
            settingsForm.TxtServerName.Text = "localhost"
            settingsForm.TxtDBName.Text = catalog
            settingsForm.TxtUsername.Text = "sa"
            settingsForm.BtnSave.PerformClick()
            settingsForm.BtnConnect.PerformClick()

            Assert.Equal("C-Database Status : SQL Server [ Server Name : localhost ]  [ Database Name : " & catalog & " ]", main.DataStatus.Text)
            ' The save writes "1" as the first line and keeps the Access path on the second, then
            ' the server, catalog and user, an empty password line and a final "1".
            Assert.Equal({"1", file, "localhost", catalog, "sa", "", "1"}, IO.File.ReadAllLines(settings))
            Assert.True(settingsForm.IsDisposed)

            ' The next start reads it (an open login window stands for the login it shows).
            CloseMain()
            Dim login As New Form With {.Name = "Frm_login"}
            Dim nextMain As New Frm_main
            login.Show()
            ' The tick handler is called directly by reflection with a null sender, so only its
            ' own code runs.
            GetType(Frm_main).GetMethod("TimerLogin_Tick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(nextMain, {Nothing, EventArgs.Empty})
            login.Dispose()
            nextMain.Dispose()
            ' The status text is read after disposal; the label keeps its text.
            Assert.Equal("C-Database Status : SQL Server [ Server Name : localhost ]  [ Database Name : " & catalog & " ]", nextMain.DataStatus.Text)
            ' The only message is the one from saving; the connect raised none.
            Assert.Equal({"บันทึก Database option เสร็จสมบรูณ์ ! "}, messages)
        Finally
            answering.Dispose()
            CloseMain()
            IO.File.Delete(settings)
            IO.File.Delete(catalogFile)
        End Try
    End Sub

    <Fact>
    Public Sub WrongDatabaseFileStopsTheMenus()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerMessages(messages)
        Try
            main.BtnQ6.PerformClick()
            Dim settingsForm As Frm_datalogin = main.MdiChildren.OfType(Of Frm_datalogin)().Single()
            settingsForm.RadioButton1.PerformClick()
            ' The "none" folder under the temp path is never created by this test.
            settingsForm.TxtAccData.Text = Path.Combine(Path.GetTempPath(), "none", "BradaRen.mdb")
            settingsForm.BtnConnect.PerformClick()
            Assert.Equal("N-Database Status : No Connection", main.DataStatus.Text)
            Assert.Equal("Can not Connect Database !'", settingsForm.LabelStatus.Text)

            Item(main, "ToolsBtnCompany").PerformClick()
            Assert.Empty(main.MdiChildren.OfType(Of Frm_company)())
            ' By the end the same no-connection message has been recorded twice.
            Assert.Equal({"ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "}, messages)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub CompanySetupIsSavedAndColoursTheRibbon()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerMessages(messages)
        Try
            Item(main, "ToolsBtnCompany").PerformClick()
            Dim company As Frm_company = main.MdiChildren.OfType(Of Frm_company)().Single()
            Assert.Equal("Example Hospitality Systems Co.", company.TxtCompanyname.Text)
            company.TxtCompanyname.Text = "Riverside Inn"
            company.ComboFormcolor.SelectedIndex = 0                ' 1 = Black
            company.TxtLogclear.Value = 30
            company.ComboRunningdigit.Text = ""                    ' refused with a message, the edits stay
            company.ToolStripAdd.PerformClick()
            ' Last is used so that any earlier message in the list does not matter.
            Assert.StartsWith("ไม่สามารถจัดการข้อมูล", messages.Last())
            Assert.False(company.IsDisposed)
            Assert.Equal("Riverside Inn", company.TxtCompanyname.Text)
            ' The list is cleared so the next assertion sees only the messages from the second
            ' save.
            messages.Clear()
            company.ComboRunningdigit.Text = "5"
            company.ToolStripAdd.PerformClick()

            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, messages)
            Assert.Equal("Riverside Inn", ReadValue("Select Companyname From Company"))
            ' Index 0 is stored as Formcolor "1", and the ribbon takes the Black scheme.
            Assert.Equal("1", ReadValue("Select Formcolor From Company"))
            Assert.Equal(30L, ReadValue("Select Logclear From Company"))
            Assert.Equal("Riverside Inn", myCompanyName)
            Assert.Equal(DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Black, main.MainRibbonControl.Office2007ColorTable)
            ' A successful save closes the company window; the refused one above left it open.
            Assert.True(company.IsDisposed)
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub DocumentNumbersAreSaved()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerMessages(messages)
        Try
            Item(main, "ToolsBtnDocno").PerformClick()
            Dim docno As Frm_docno = main.MdiChildren.OfType(Of Frm_docno)().Single()
            ' The fresh database starts the reservation prefix as "RS".
            Assert.Equal("RS", docno.TxtReservationdocref.Text)
            docno.TxtReservationdocref.Text = "BK"
            docno.TxtReservationdocrun.Value = 120
            docno.ToolStripAdd.PerformClick()

            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, messages)
            Assert.Equal("BK", ReadValue("Select Reservationdocref From Docno"))
            Assert.Equal(120L, ReadValue("Select Reservationdocrun From Docno"))
            ' Other prefixes, such as "AR", are left as they were.
            Assert.Equal("AR", ReadValue("Select Ardocref From Docno"))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub RightIsTickedOffInTheGridAndSaved()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim main As Frm_main = ShowMain()
        Dim answering As Timer = AnswerMessages(messages)
        Try
            Item(main, "ToolsBtnPremit").PerformClick()
            Dim rights As Frm_premission = main.MdiChildren.OfType(Of Frm_premission)().Single()
            rights.TxtPersoncode.Text = "001"
            ' The leave handler is invoked by name so the permission rows of user 001 load into
            ' the grid.
            Leave(rights, "TxtPersoncode_Leave")
            ' A click in the first row's "add" box (the mouse puts the focus in the grid first).
            Dim cells As DataGridView = CType(rights.GridControl.Controls(0), DataGridView)
            ' The click point is the centre of the "Canadd" cell in the first row.
            Dim box As Rectangle = cells.GetCellDisplayRectangle(cells.Columns("Canadd").Index, 0, False)
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0)
            cells.Focus()
            ' The events are raised in the order a real click produces them.
            For Each handler As String In {"OnMouseDown", "OnMouseUp", "OnClick", "OnMouseClick"}
                Raise(cells, handler, click)
            Next
            ' The box started ticked, and one click clears it.
            Assert.False(CBool(rights.GridView.GetRowCellValue(0, "Canadd")))
            rights.ToolStripSave.PerformClick()

            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?"}, messages)
            ' Saving writes 52 permission rows for user 001.
            Assert.Equal(52L, ReadValue("Select Count(*) From Permission Where Personcode='001'"))
            ' Only the first row, Frm_adjsale, has Canadd cleared.
            Assert.Equal("Frm_adjsale", ReadValue("Select Group_Concat(Formname) From Permission Where Canadd=0"))
        Finally
            answering.Dispose()
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub StartMenuOpensAboutCalculatorAndClockOnce()
        NewDatabase()
        Dim main As Frm_main = ShowMain()
        Try
            ' About and Calculator are each clicked through two items, yet only one window of each
            ' is expected.
            For Each name As String In {"ControlBtnAbout", "ButtonItemAbout", "ControlBtnCal", "ButtonItemCal", "ControlBtnClock"}
                Item(main, name).PerformClick()
            Next

            Assert.Equal({"Frm_about", "Frm_calculator", "Frm_clock"}, main.MdiChildren.Select(Function(f) f.Name).OrderBy(Function(n) n))
            Dim about As Frm_about = main.MdiChildren.OfType(Of Frm_about)().Single()
            Assert.Equal("50", about.LabelRoommax.Text)
            ' The version label starts with myVersion followed by a space.
            Assert.StartsWith(myVersion & " ", about.LabelVer.Text)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub ColourCycleGoesBlueSilverBlackAndBack()
        NewDatabase()
        Dim main As Frm_main = ShowMain()
        Try
            Dim seen As New List(Of DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme)
            ' Starting from Blue, each click moves one step: Silver, then Black, then back to
            ' Blue.
            For turn As Integer = 1 To 3
                main.ButtonItemColor.PerformClick()
                seen.Add(main.MainRibbonControl.Office2007ColorTable)
            Next
            Assert.Equal({"Silver", "Black", "Blue"}, seen.Select(Function(c) c.ToString()))
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub HiddenToTheTrayAndBack()
        NewDatabase()
        Dim main As Frm_main = ShowMain()
        Try
            ' A known title is set so the tray text can be compared with it.
            main.Text = "BradaRen.NET  [ 01/01/2006 ]"
            Item(main, "ControlBtnHide").PerformClick()
            Assert.False(main.Visible)
            Assert.True(main.NotifyIcon.Visible)
            ' Hiding copies the window title into the tray icon's text.
            Assert.Equal(main.Text, main.NotifyIcon.Text)

            ' Clicking the tray icon shows the window again and hides the icon.
            Raise(main.NotifyIcon, "OnClick", EventArgs.Empty)
            Assert.True(main.Visible)
            Assert.False(main.NotifyIcon.Visible)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub StatusBarClickShowsAndHidesTheBrowser()
        NewDatabase()
        Dim main As Frm_main = ShowMain()
        Try
            Raise(main.MainStatus, "OnClick", EventArgs.Empty)
            Assert.True(main.WebBrowser.Visible)
            Assert.Equal(DockStyle.Fill, main.WebBrowser.Dock)
            ' The second click on the status bar hides the browser again.
            Raise(main.MainStatus, "OnClick", EventArgs.Empty)
            Assert.False(main.WebBrowser.Visible)
        Finally
            CloseMain()
        End Try
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        NewDatabase()
        Dim main As Frm_main = ShowMain()
        Try
            main.ButtonItemExit.PerformClick()
            ' Exit disposes the main window; CloseMain in Finally still runs afterwards.
            Assert.True(main.IsDisposed)
        Finally
            CloseMain()
        End Try
    End Sub

End Class
