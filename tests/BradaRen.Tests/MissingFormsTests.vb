''' <summary>
''' The seek dialogs, each picked from its caller, the supplier group and
''' staff masters saving, finding, editing and deleting a row, and the rights form whose rows
''' the other forms' CleckPermission reads.
''' </summary>
Public Class MissingFormsTests

    ''' <summary>
    ''' Each row gives the caller, its seek button, the box the pick fills, the dialog name, the
    ''' rows to insert, and the text expected in that box. The report form's box takes the code
    ''' itself, so it expects "B2".
    ''' </summary>
    <Theory>
    <InlineData("Frm_apgroupcode", "BtnSeek", "TxtApgroupdes", "Frm_seekapgroupcode", "Insert Into Apgroupcode (Apgroupcode, Apgroupdes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_argroupcode", "BtnSeek", "TxtArgroupdes", "Frm_seekargroupcode", "Insert Into Argroupcode (Argroupcode, Argroupdes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_buildcode", "BtnSeek", "TxtBuilddes", "Frm_seekbuildcode", "Insert Into Buildcode (Buildcode, Builddes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_floorcode", "BtnSeek", "TxtFloordes", "Frm_seekfloorcode", "Insert Into Floorcode (Floorcode, Floordes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_nationcode", "BtnSeek", "TxtNationdes", "Frm_seeknationcode", "Insert Into Nationcode (Nationcode, Nationdes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_occcode", "BtnSeek", "TxtOccdes", "Frm_seekocccode", "Insert Into Occcode (Occcode, Occdes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_opencode", "BtnSeek", "TxtOpendes", "Frm_seekopencode", "Insert Into Opencode (Opencode, Opendes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_roomtypecode", "BtnSeekRoomtype", "TxtRoomtypedes", "Frm_seekroomtypecode", "Insert Into Roomtypecode (Roomtypecode, Roomtypedes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_stgroupcode", "BtnSeek", "TxtStgroupdes", "Frm_seekstgroupcode", "Insert Into Stgroupcode (Stgroupcode, Stgroupdes) Values ('A1', 'first'), ('B2', 'second')", "second")>
    <InlineData("Frm_personcode", "BtnSeek", "TxtPersonname", "Frm_seekpersoncode", "Insert Into Personcode (Personcode, Persontitle, Personname, Passwords, Prguser) Values ('A1', 'Mr.', 'first', 'x', 'N'), ('B2', 'Ms.', 'second', 'y', 'N')", "second")>
    <InlineData("Frm_reparcode", "BtnSeekBegin", "TxtCodeBegin", "Frm_seekarcode", "Insert Into Arcode (Arcode, Arname) Values ('A1', 'first'), ('B2', 'second')", "B2")>
    Public Sub SeekDialogHandsThePickedCodeToItsCaller(ByVal caller As String, ByVal button As String, ByVal target As String, ByVal dialog As String, ByVal rows As String, ByVal shown As String)
        NewDatabase()
        Execute(rows)
        Dim opened As New List(Of String)
        Dim answering As Timer = Answer(
            Sub(window)
                ' Only the named dialog is answered; any other window that appears is ignored.
                If window.Name <> dialog Then Return
                opened.Add(window.Name)
                ' The search goes by description or name, and "sec" matches only the second row,
                ' so the pick is B2, not the first row A1.
                Find(Of RadioButton)(window, "RadioButton1").Checked = True        ' by description / name
                Find(Of TextBox)(window, "TxtSeek").Text = "sec"
                Pick(window)
            End Sub)
        ' The caller is created by reflection from its type name in the BradaRen namespace.
        Dim form As Form = CType(Activator.CreateInstance(GetType(Frm_main).Assembly.GetType("BradaRen." & caller)), Form)
        Try
            form.Show()
            Find(Of Button)(form, button).PerformClick()

            Assert.Equal({dialog}, opened)
            ' The picked code is passed back through myFormParameterStrA.
            Assert.Equal("B2", myModule.myFormParameterStrA)
            Assert.Equal(shown, Find(Of TextBox)(form, target).Text)
        Finally
            answering.Dispose()
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SeekDialogClosedWithoutAPickReturnsNothing()
        NewDatabase()
        ' Preset so the test shows that closing without a pick clears the value.
        myModule.myFormParameterStrA = "OLD"
        myModule.mySeekauto = "Y"
        Dim seek As New Frm_seekpersoncode
        Dim answering As Timer = Answer(Sub(window) If window Is seek Then window.Close())
        Try
            seek.ShowDialog()
            Assert.Equal(1, seek.GridView.RowCount)       ' Seekauto listed the start row 001 on open
            ' An empty string, not the preset "OLD", after the dialog is closed without a pick.
            Assert.Equal("", myModule.myFormParameterStrA)
        Finally
            answering.Dispose()
            seek.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SupplierGroupIsSavedFoundEditedAndDeleted()
        NewDatabase()
        myModule.myClearText = "N"
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerMessages(messages)
        Dim form As New Frm_apgroupcode
        Try
            form.Show()
            form.TxtApgroupcode.Text = "G1"
            form.TxtApgroupdes.Text = "Wholesale"
            form.ToolStripSave.PerformClick()
            Assert.Equal("Wholesale", ReadValue("Select Apgroupdes From Apgroupcode Where Apgroupcode='G1'"))

            form.ToolStripClear.PerformClick()
            form.TxtApgroupcode.Text = "G1"
            ' Runs the form's leave handler by name, which finds G1 and switches the form to edit
            ' mode.
            Leave(form, "TxtApgroupcode_Leave")
            Assert.Equal("Wholesale", form.TxtApgroupdes.Text)
            Assert.Equal("E", ChkMode(form.Text))

            form.TxtApgroupdes.Text = "Retail"
            form.ToolStripSave.PerformClick()
            Assert.Equal("Retail", ReadValue("Select Apgroupdes From Apgroupcode Where Apgroupcode='G1'"))
            Assert.Equal(1L, ReadValue("Select Count(*) From Apgroupcode"))

            ' Delete acts on the row loaded on screen, so no code is typed again.
            form.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select Count(*) From Apgroupcode"))
            Assert.Equal({"ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "ต้องการลบข้อมูลนี้หรือไม่ ?"}, messages)
        Finally
            answering.Dispose()
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub StaffMemberIsSavedFoundEditedAndDeleted()
        NewDatabase()
        myModule.myClearText = "N"
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerMessages(messages)
        Dim form As New Frm_personcode
        Try
            form.Show()
            form.TxtPersoncode.Text = "002"
            form.TxtPersontitle.Text = "Ms."
            form.TxtPersonname.Text = "Front Desk"
            form.TxtPasswords.Text = "pw2"
            ' The user flag is set through the combo's text, stored as "Y".
            form.ComboPrguser.Text = "Y"
            form.ToolStripSave.PerformClick()
            Assert.Equal("Front Desk|pw2|Y", ReadValue("Select Personname || '|' || Passwords || '|' || Prguser From Personcode Where Personcode='002'"))

            form.ToolStripClear.PerformClick()
            form.TxtPersoncode.Text = "002"
            Leave(form, "TxtPersoncode_Leave")
            Assert.Equal("Ms.", form.TxtPersontitle.Text)
            Assert.Equal("pw2", form.TxtPasswords.Text)
            Assert.Equal("E", ChkMode(form.Text))

            form.ComboPrguser.Text = "N"
            form.ToolStripSave.PerformClick()
            Assert.Equal("N", ReadValue("Select Prguser From Personcode Where Personcode='002'"))

            form.ToolStripDel.PerformClick()
            ' Null once the row is gone, since no value is read.
            Assert.Null(ReadValue("Select Personcode From Personcode Where Personcode='002'"))
            ' Three questions: save, edit and delete.
            Assert.Equal(3, messages.Count)
        Finally
            answering.Dispose()
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RightsSavedForAUserLimitTheFormsTheyOpen()
        NewDatabase()
        myModule.myClearText = "N"
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerMessages(messages)
        Dim form As New Frm_premission
        Dim nation As Frm_nationcode = Nothing
        Try
            form.Show()
            form.TxtPersoncode.Text = "001"
            ' User 001 is already in a new database, named Admin.
            Leave(form, "TxtPersoncode_Leave")
            Assert.Equal("Admin", form.TxtPersonname.Text)
            ' With no rights stored, the form starts in add mode and lists all 52 forms.
            Assert.Equal("A", ChkMode(form.Text))                ' no rights stored yet: every form listed, all allowed
            Assert.Equal(52, form.GridView.RowCount)

            For row As Integer = 0 To form.GridView.RowCount - 1
                ' Scans the grid for the nation form's row and focuses it, so the three cell
                ' values below change only that row.
                If CStr(form.GridView.GetRowCellValue(row, "Formname")) = "Frm_nationcode" Then form.GridView.FocusedRowHandle = row
            Next
            form.GridView.SetFocusedRowCellValue(form.GridView.Columns("Canadd"), False)
            form.GridView.SetFocusedRowCellValue(form.GridView.Columns("Canedit"), False)
            form.GridView.SetFocusedRowCellValue(form.GridView.Columns("Candelete"), False)
            form.ToolStripSave.PerformClick()
            ' Saving writes all 52 rows, not just the one that was changed.
            Assert.Equal(52L, ReadValue("Select Count(*) From Permission Where Personcode='001'"))

            nation = New Frm_nationcode
            nation.Show()
            ' With add and edit both off, Save is disabled; Delete follows its own flag, and Print
            ' stays on.
            Assert.False(nation.ToolStripSave.Enabled)
            Assert.False(nation.ToolStripDel.Enabled)
            Assert.True(nation.ToolStripPrint.Enabled)

            ' Found again: the stored rows, saved anew as they are edited.
            form.ToolStripClear.PerformClick()
            form.TxtPersoncode.Text = "001"
            Leave(form, "TxtPersoncode_Leave")
            ' Stored rights now exist, so the same user loads in edit mode.
            Assert.Equal("E", ChkMode(form.Text))
            form.GridView.FocusedRowHandle = 0
            form.GridView.SetFocusedRowCellValue(form.GridView.Columns("Canopen"), False)
            form.ToolStripSave.PerformClick()
            Assert.Equal(52L, ReadValue("Select Count(*) From Permission Where Personcode='001'"))
            ' Still 52 rows with only row 0 closed, so saving again replaced the rows instead of
            ' adding 52 more.
            Assert.Equal(51L, ReadValue("Select Count(*) From Permission Where Personcode='001' And Canopen=1"))

            form.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select Count(*) From Permission"))
            ' Delete removes every Permission row. Three questions were asked: save, save again,
            ' delete.
            Assert.Equal(3, messages.Count)
        Finally
            answering.Dispose()
            If nation IsNot Nothing Then nation.Dispose()
            form.Dispose()
        End Try
    End Sub

End Class
