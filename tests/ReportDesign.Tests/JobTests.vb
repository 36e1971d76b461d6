Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports Stimulsoft.Report

''' <summary>
''' The jobs of ReportDesign, each started from the main window's menu as a user starts it:
''' connect (Access file, SQL Server catalog) and save the option, pick a table or view, design a
''' new report, edit a saved one, and show one with a table's data.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the text of each message box the answerer closes, in the order they appeared. Tests
    ''' assert on this list, so an empty list means no message box was shown.
    ''' </summary>
    Private ReadOnly messages As New List(Of String)
    ''' <summary>
    ''' Holds the polling timer returned by Answer. It is kept in a field so that Dispose, or a test
    ''' that is partway through, can stop it before another answerer starts.
    ''' </summary>
    Private answerTimer As Timer

    ''' <summary>Answers the designer with designWindow, the file dialog with file (cancels it without one) and message boxes with OK.</summary>
    Private Sub Answering(ByVal designWindow As Action(Of Form), Optional ByVal file As String = Nothing)
        ' Each modal window is answered once. The designer goes to designWindow. With no file to
        ' give, any non-message window (a file dialog here) is closed, which cancels it. Otherwise
        ' AnswerFileDialog fills in file and presses the dialog's button. A window it returns
        ' False for is recorded as a message box and closed.
        answerTimer = Answer(
            Sub(window)
                If TypeOf window Is StiDesignerForm Then
                    designWindow(window)
                ElseIf file Is Nothing AndAlso MessageText(window) Is Nothing Then
                    window.Close()
                ElseIf Not AnswerFileDialog(window, file) Then
                    messages.Add(MessageText(window))
                    window.Close()
                End If
            End Sub)
    End Sub

    ''' <summary>
    ''' xUnit disposes each test's instance after the test runs. This stops the answerer and closes
    ''' leftover MDI children and previews, so the shared main window starts the next test empty.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If answerTimer IsNot Nothing Then answerTimer.Dispose()
        For Each window As Form In MainWindow().MdiChildren
            window.Close()
        Next
        ' ToList takes a copy first, because closing a preview removes it from
        ' Application.OpenForms during the loop.
        For Each window As Form In Application.OpenForms.OfType(Of StiPreviewForm)().ToList()
            window.Close()
        Next
    End Sub

    <Fact>
    Public Sub ConnectsToAnAccessFileAndSavesTheOption()
        Dim file As String = NewDatabase()
        Dim settings As String = Path.Combine(Application.StartupPath, "DatabaseOption.txt")
        ' The option file is removed first, so the lines read at the assert can only have come
        ' from this BtnSave.
        IO.File.Delete(settings)
        Dim main As Frm_main = MainWindow()
        Dim login As Frm_datalogin = OpenFromMenu(Of Frm_datalogin)(main.MenuDatalogin)
        ' No designer is expected. File dialogs are cancelled and message boxes are recorded.
        Answering(Nothing)
        Try
            login.RadioButton1.PerformClick()
            login.TxtAccData.Text = file
            login.BtnOpen.PerformClick()                ' and cancelled: the file typed stays
            login.CheckBoxAuto.Checked = True
            login.BtnSave.PerformClick()
            login.BtnConnect.PerformClick()

            ' The seven saved lines start with "0", the database type ConnectedDatabase uses for
            ' Access, and end with "1" for the checked auto box.
            Assert.Equal({"0", file, "", "", "", "", "1"}, IO.File.ReadAllLines(settings))
            ' The save is the only message box. The connect itself reports nothing when it
            ' succeeds.
            Assert.Equal({"บันทึก Database option เสร็จสมบรูณ์ ! "}, messages)
            Assert.Equal("C-Database Status : Access Database [ " & file & " ]", main.DataStatus.Text)
            Assert.True(login.IsDisposed)
            Assert.Equal(file, myModule.myAccData)
            ' Opening myConn shows that the stored connection string works. Finally closes it
            ' again and deletes the option file so later tests never read it.
            myModule.myConn.Open()
            Assert.Equal(ConnectionState.Open, myModule.myConn.State)
        Finally
            myModule.myConn.Close()
            IO.File.Delete(settings)
        End Try
    End Sub

    <Fact>
    Public Sub ConnectsToASqlServerCatalog()
        ' The catalog's file is built in the test folder, named after the catalog typed below.
        Dim file As String = NewDatabase(Path.Combine(TestFolder, "RdCatalog.mdb"))
        Dim main As Frm_main = MainWindow()
        Dim login As Frm_datalogin = OpenFromMenu(Of Frm_datalogin)(main.MenuDatalogin)
        Answering(Nothing)
        login.RadioButton2.PerformClick()
        login.TxtServerName.Text = "localhost"
        login.TxtDBName.Text = "RdCatalog"
        login.TxtUsername.Text = "sa"
        ' The password contains a semicolon. Only the connection string's prefix before the
        ' credentials is asserted.
        login.TxtPassword.Text = "pa;ss"
        login.BtnConnect.PerformClick()

        ' An empty list means the SQL Server connect raised no message box.
        Assert.Empty(messages)
        Assert.Equal("C-Database Status : SQL Server [ Server Name : localhost ]  [ Database Name : RdCatalog ]", main.DataStatus.Text)
        Assert.Equal(1, myModule.myDatabasetype)
        Assert.StartsWith("Provider=sqloledb;Data Source=localhost;Initial Catalog=RdCatalog;", myModule.myStrConn)
    End Sub

    <Fact>
    Public Sub AMissingFileLeavesNoConnection()
        ' No database is built. none.mdb is never created, so the connect has to fail.
        Dim main As Frm_main = MainWindow()
        Dim login As Frm_datalogin = OpenFromMenu(Of Frm_datalogin)(main.MenuDatalogin)
        Answering(Nothing)
        login.RadioButton1.PerformClick()
        login.TxtAccData.Text = Path.Combine(TestFolder, "none.mdb")
        login.BtnConnect.PerformClick()

        Assert.Equal({"ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "}, messages)
        Assert.Equal("N-Database Status : No Connection", main.DataStatus.Text)
        ' The window stays open after a failed connect. A successful one disposes it, as
        ' ConnectsToAnAccessFileAndSavesTheOption checks.
        Assert.False(login.IsDisposed)
    End Sub

    <Theory>
    <InlineData(False, False, "Company")>
    <InlineData(False, True, "View_salest")>
    <InlineData(True, False, "Company")>
    <InlineData(True, True, "View_salest")>
    Public Sub PicksATableOrView(ByVal sqlServer As Boolean, ByVal view As Boolean, ByVal name As String)
        ' For SQL Server the module is set as a catalog connect leaves it, without going through
        ' the login window. Otherwise the Access connect comes from ConnectedDatabase.
        If sqlServer Then
            NewDatabase(Path.Combine(TestFolder, "RdCatalog.mdb"))
            myModule.myDatabasetype = 1
            myModule.myStrConn = "Provider=sqloledb;Data Source=localhost;Initial Catalog=RdCatalog;User ID=sa;Password=;"
        Else
            ConnectedDatabase()
        End If
        Dim form As Frm_newreport = OpenFromMenu(Of Frm_newreport)(MainWindow().MenuNewreport)
        Dim listed As New List(Of String)
        ' This answerer drives the table picker itself. Any other modal window is treated as a
        ' message box: it is recorded and closed.
        answerTimer = Answer(
            Sub(window)
                Dim seek As Frm_seektb = TryCast(window, Frm_seektb)
                If seek Is Nothing Then messages.Add(MessageText(window)) : window.Close() : Return
                ' Checking RadioButton2 when view is True lists views. The Contains and
                ' DoesNotContain asserts check that the choice filtered the list, for example
                ' View_recvst but not Salestlink.
                seek.RadioButton2.Checked = view
                seek.BtnSeek.PerformClick()
                For k As Integer = 0 To seek.GridView.RowCount - 1
                    listed.Add(CStr(seek.GridView.GetRowCellValue(k, "TABLE_NAME")))
                Next
                ' OnCellMouseDoubleClick is protected, so it is invoked by reflection. This
                ' double-clicks column 0 of the row whose index is name's position in listed.
                Dim cells As DataGridView = CType(seek.GridControl.Controls(0), DataGridView)
                Dim doubleClick As MethodInfo = GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic)
                If listed.Contains(name) Then doubleClick.Invoke(cells, {New DataGridViewCellMouseEventArgs(0, listed.IndexOf(name), 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))})
                ' If the double-click did not close the picker, it is closed here so the modal
                ' call returns.
                If Not seek.IsDisposed Then seek.Close()
            End Sub)
        form.BtnSeekTb.PerformClick()

        Assert.Empty(messages)
        Assert.Contains(If(view, "View_recvst", "Salestlink"), listed)
        Assert.DoesNotContain(If(view, "Salestlink", "View_recvst"), listed)
        Assert.Equal(name, form.TxtTbName.Text)
        Assert.Equal("Select * From " & name, form.TxtSQL.Text)
        Assert.Equal(name, form.TxtDsName.Text)
    End Sub

    <Fact>
    Public Sub DesignsANewReportOverATableAndSavesIt()
        ConnectedDatabase()
        ' A unique path in the temp folder, which the designer's save dialog is given through
        ' Answering.
        Dim saved As String = Path.Combine(Path.GetTempPath(), "ReportDesign.Tests", Guid.NewGuid().ToString("N") & ".mrt")
        Dim form As Frm_newreport = OpenFromMenu(Of Frm_newreport)(MainWindow().MenuNewreport)
        form.TxtTbName.Text = "Company"
        form.BtnTablename.PerformClick()
        ' The designer sets a title, saves through the file dialog (answered with saved), then
        ' closes.
        Answering(
            Sub(designer)
                Find(Of TextBox)(designer, "Title").Text = "Company list"
                Find(Of Button)(designer, "Save").PerformClick()
                Find(Of Button)(designer, "Close").PerformClick()
            End Sub, saved)
        form.ToolStripAdd.PerformClick()

        Assert.Empty(messages)
        ' The saved report is XML. It must have the new Title and exactly one DataBand over
        ' Company whose Columns include Companyname and Taxrate.
        Dim report As XElement = XElement.Load(saved)
        Assert.Equal("Company list", report.@Title)
        Dim band As XElement = report.<DataBand>.Single()
        Assert.Equal("Company", band.@Table)
        Assert.Contains("Companyname", band.@Columns.Split(","c))
        Assert.Contains("Taxrate", band.@Columns.Split(","c))
    End Sub

    <Fact>
    Public Sub EditsASavedReportAndSavesIt()
        ConnectedDatabase()
        Dim template As String = NewTemplate("Company", "Company", "Companyname")
        Dim form As Frm_editreport = OpenFromMenu(Of Frm_editreport)(MainWindow().MenuEditreport)
        form.TxtReportfile.Text = template
        form.TxtTbName.Text = "Company"
        form.BtnTablename.PerformClick()
        Dim registered As New List(Of String)
        Answering(
            Sub(designer)
                ' The data source names shown in the designer are collected and later asserted to
                ' be exactly Company.
                For Each node As TreeNode In Find(Of TreeView)(designer, "Data").Nodes
                    registered.Add(node.Text)
                Next
                Find(Of TextBox)(designer, "Title").Text = "Company card"
                ' The first band row's column list is replaced, and the reloaded template is
                ' checked for it.
                Find(Of DataGridView)(designer, "Bands").Rows(0).Cells(1).Value = "Companyname,Companytel"
                Find(Of Button)(designer, "Save").PerformClick()
                Find(Of Button)(designer, "Close").PerformClick()
            End Sub)
        ' F3 is pressed while TxtTbName has focus. PressKey runs preprocessing and then WndProc,
        ' so the form's key handling runs as it does for a real keystroke.
        form.TxtTbName.Focus()
        PressKey(form.ActiveControl, Keys.F3)

        Assert.Empty(messages)
        Assert.Equal({"Company"}, registered)
        Dim report As XElement = XElement.Load(template)
        Assert.Equal("Company card", report.@Title)
        Assert.Equal("Companyname,Companytel", report.<DataBand>.Single().@Columns)
    End Sub

    <Fact>
    Public Sub ShowsAReportWithATablesData()
        ' The file is kept so the expected cell texts can be read straight from it with ReadValue.
        Dim file As String = ConnectedDatabase()
        Dim template As String = NewTemplate("Companies", "Company", "Companyname,Companytel")
        Dim form As Frm_showreport = OpenFromMenu(Of Frm_showreport)(MainWindow().MenuShowreport)
        form.TxtReportfile.Text = template
        form.TxtTbName.Text = "Company"
        form.BtnTablename.PerformClick()
        Answering(Nothing)
        ' Print opens a non-modal preview, which is found through OpenForms rather than answered.
        ' Answering only deals with stray modal windows.
        form.ToolStripPrint.PerformClick()

        Assert.Empty(messages)
        Dim preview As StiPreviewForm = Application.OpenForms.OfType(Of StiPreviewForm)().Single()
        ' The preview's ListView is named after the table. Its first row must carry the table's
        ' Companyname and Companytel.
        Dim rows As ListView = Find(Of ListView)(preview, "Company")
        Assert.Equal(1, rows.Items.Count)
        Assert.Equal(ReadValue(file, "Select Companyname From Company"), rows.Items(0).Text)
        Assert.Equal(ReadValue(file, "Select Companytel From Company"), rows.Items(0).SubItems(1).Text)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub CancellingAFileDialogKeepsTheFileAndTheFields(ByVal show As Boolean)
        ConnectedDatabase()
        Dim template As String = NewTemplate("Company", "Company", "Companyname")
        Dim saved As String = Path.ChangeExtension(template, ".txt")
        ' The same steps run on either window, because every control is found by name.
        Dim form As Form = If(show, CType(OpenFromMenu(Of Frm_showreport)(MainWindow().MenuShowreport), Form), OpenFromMenu(Of Frm_editreport)(MainWindow().MenuEditreport))
        Find(Of TextBox)(form, "TxtReportfile").Text = template
        Find(Of TextBox)(form, "TxtTbName").Text = "Company"
        ' In the first round, the save dialog writes the text file to saved and the load dialog
        ' reads it back.
        Answering(Nothing, saved)
        Find(Of Button)(form, "BtnSave").PerformClick()
        Find(Of Button)(form, "BtnLoad").PerformClick()
        ' The first answerer is stopped so that two timers never answer the same dialog.
        answerTimer.Dispose()
        Answering(Nothing)                              ' from here on each file dialog is cancelled
        ' After this change every dialog is cancelled. The asserts show one save message only, the
        ' file still starting with template and Company, and both fields keeping their values.
        Find(Of TextBox)(form, "TxtTbName").Text = "Roomcode"
        Find(Of Button)(form, "BtnSave").PerformClick()
        Find(Of Button)(form, "BtnLoad").PerformClick()
        Find(Of Button)(form, "BtnOpenfile").PerformClick()

        Assert.Equal({"บันทึก Text File  เสร็จสมบรูณ์ ! "}, messages)
        ' Only the first two lines of the saved file are compared.
        Assert.Equal({template, "Company"}, IO.File.ReadAllLines(saved).Take(2))
        Assert.Equal("Roomcode", Find(Of TextBox)(form, "TxtTbName").Text)
        Assert.Equal(template, Find(Of TextBox)(form, "TxtReportfile").Text)
    End Sub

End Class
