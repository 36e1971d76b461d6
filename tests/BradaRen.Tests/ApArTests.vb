''' <summary>
''' The supplier (Frm_apcode) and customer (Frm_arcode) screens: a record with a phone and a contact
''' row is added, found by its code, edited and deleted through the form, and the function keys
''' reach the form's handlers; a customer group keeps its Add or Edit mode across saves.
''' </summary>
Public Class ApArTests

    ''' <summary>
    ''' A single form instance goes through add, find, edit and delete in order, and each step
    ''' relies on the rows the step before left in the database.
    ''' </summary>
    <Fact>
    Public Sub SupplierIsAddedFoundEditedAndDeleted()
        NewDatabase()
        Dim messages As New List(Of String)
        ' The list handed to AnswerYes is checked at the end to hold only texts ending in "?", and
        ' the timer is disposed in Finally.
        Dim answering As Timer = AnswerYes(messages)
        Dim ap As New Frm_apcode
        Try
            ap.Show()
            ' ChkMode is given the form's caption; "A" is expected on a fresh form, and "E" once a
            ' stored code has been found.
            Assert.Equal("A", ChkMode(ap.Text))
            ap.TxtApcode.Text = "S01"
            ap.TxtApname.Text = "บริษัท ผ้าดี จำกัด"
            ' The add button adds a phone row, so the number goes into the focused row rather than
            ' row 0; the contact grid is written at row 0 directly.
            ap.BtnAddPhone.PerformClick()
            SetCell(ap.GridView, ap.GridView.FocusedRowHandle, "Apphoneno", "02-5551234")
            SetCell(ap.GridViewContact, 0, "Apcontactname", "สมชาย")
            ap.ToolStripSave.PerformClick()
            Assert.Equal("บริษัท ผ้าดี จำกัด", ReadValue("Select Apname From Apcode Where Apcode='S01'"))
            Assert.Equal("02-5551234", ReadValue("Select Apphoneno From Apphone Where Apcode='S01'"))
            Assert.Equal("สมชาย", ReadValue("Select Apcontactname From Apcontact Where Apcode='S01'"))
            Assert.Equal("", ap.TxtApcode.Text)                     ' myClearText = "Y"

            ap.TxtApcode.Text = "S01"
            ' Typing the code and leaving the box is what loads the record: the asserts after it
            ' expect Edit mode and the name and phone read back from the database.
            LeaveBox(ap.TxtApcode)
            Assert.Equal("E", ChkMode(ap.Text))
            Assert.Equal("บริษัท ผ้าดี จำกัด", ap.TxtApname.Text)
            Assert.Equal("02-5551234", ap.GridView.GetRowCellValue(0, "Apphoneno"))
            ap.TxtApname.Text = "บริษัท ผ้าดีมาก จำกัด"
            ap.ToolStripSave.PerformClick()
            Assert.Equal("บริษัท ผ้าดีมาก จำกัด", ReadValue("Select Apname From Apcode Where Apcode='S01'"))
            ' A count of 1 shows that the edit save kept one phone row for S01 instead of adding a
            ' second copy.
            Assert.Equal(1L, ReadValue("Select Count(*) From Apphone Where Apcode='S01'"))

            ap.TxtApcode.Text = "S01"
            LeaveBox(ap.TxtApcode)
            ap.ToolStripDel.PerformClick()
            ' The three counts are summed so that one assert proves the delete emptied the header
            ' table and both child tables.
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Apcode) + (Select Count(*) From Apphone) + (Select Count(*) From Apcontact)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))   ' questions only, no error
        Finally
            answering.Dispose()
            ap.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerIsAddedWithARunningCodeFoundEditedAndDeleted()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        Dim ar As New Frm_arcode
        Try
            ar.Show()
            ' BtnAutorun fills in the next running code, which is AR00001 on a new database; after
            ' the save, the Docno counter Ardocrun is expected to read 1.
            ar.BtnAutorun.PerformClick()
            Assert.Equal("AR00001", ar.TxtArcode.Text)
            ar.TxtArname.Text = "John Smith"
            ar.TxtNationcode.Text = "UK"
            ar.TxtPassportNo.Text = "P123"
            ' Index 1 of the price type combo is expected to be stored as "B".
            ar.ComboArpricetype.SelectedIndex = 1
            ar.TxtArcreditmoney.Value = 5000D
            ' No add click comes first here: the phone is written straight into row 0 of the phone
            ' grid.
            SetCell(ar.GridView, 0, "Arphoneno", "081-5550000")
            ' The contact grid is on the second tab, so that tab is selected before its add button
            ' is pressed.
            ar.TabControl.SelectedTab = ar.TabPage2
            ar.BtnAddContact.PerformClick()
            SetCell(ar.GridViewContact, ar.GridViewContact.FocusedRowHandle, "Arcontactname", "Jane Smith")
            ar.ToolStripSave.PerformClick()
            Assert.Equal(1L, ReadValue("Select Ardocrun From Docno"))
            ' The query joins four columns with "|", so a single string compare checks the nation,
            ' the passport, the price type and the credit; 5000D comes back as "5000".
            Assert.Equal("UK|P123|B|5000", ReadValue("Select Nationcode || '|' || PassportNo || '|' || Arpricetype || '|' || Arcreditmoney From Arcode Where Arcode='AR00001'"))
            Assert.Equal("081-5550000", ReadValue("Select Arphoneno From Arphone Where Arcode='AR00001'"))
            Assert.Equal("Jane Smith", ReadValue("Select Arcontactname From Arcontact Where Arcode='AR00001'"))

            ar.TxtArcode.Text = "AR00001"
            LeaveBox(ar.TxtArcode)
            Assert.Equal("E", ChkMode(ar.Text))
            Assert.Equal("John Smith", ar.TxtArname.Text)
            Assert.Equal("P123", ar.TxtPassportNo.Text)
            Assert.Equal("Jane Smith", ar.GridViewContact.GetRowCellValue(0, "Arcontactname"))
            ar.TxtArname.Text = "John A. Smith"
            ar.ToolStripSave.PerformClick()
            Assert.Equal("John A. Smith", ReadValue("Select Arname From Arcode Where Arcode='AR00001'"))
            Assert.Equal(1L, ReadValue("Select Count(*) From Arcontact Where Arcode='AR00001'"))

            ar.TxtArcode.Text = "AR00001"
            LeaveBox(ar.TxtArcode)
            ar.ToolStripDel.PerformClick()
            Assert.Equal(0L, ReadValue("Select (Select Count(*) From Arcode) + (Select Count(*) From Arphone) + (Select Count(*) From Arcontact)"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            ar.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FunctionKeysSaveClearAndDelete()
        NewDatabase()
        Dim messages As New List(Of String)
        Dim answering As Timer = AnswerYes(messages)
        Dim ap As New Frm_apcode
        Try
            ap.Show()
            ap.TxtApcode.Text = "S02"
            ap.TxtApname.Text = "ร้านน้ำแข็ง"
            ' The key is sent to the form itself, and the row counted afterwards shows that F2
            ' reached the save handler.
            PressKey(ap, Keys.F2)
            Assert.Equal(1L, ReadValue("Select Count(*) From Apcode Where Apcode='S02'"))

            ap.TxtApcode.Text = "S02"
            LeaveBox(ap.TxtApcode)
            ' F4 on a loaded S02 is expected to empty the name box and put the form back in Add
            ' mode.
            PressKey(ap, Keys.F4)
            Assert.Equal("", ap.TxtApname.Text)
            Assert.Equal("A", ChkMode(ap.Text))

            ' S02 is typed without leaving the box, so F3 deletes by the code in the text box
            ' alone, with no record loaded first.
            ap.TxtApcode.Text = "S02"
            PressKey(ap, Keys.F3)
            Assert.Equal(0L, ReadValue("Select Count(*) From Apcode"))
        Finally
            answering.Dispose()
            ap.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CustomerGroupTypedOverAFoundOneIsAddedAndAFoundOneIsEditedTwice()
        NewDatabase()
        ' With myClearText set to "N", the fields are kept after a save, so the same group can be
        ' saved again straight away.
        myModule.myClearText = "N"
        Execute("Insert Into Argroupcode (Argroupcode, Argroupdes) Values ('G1', 'Corporate')")
        Dim messages As New List(Of String)
        ' The same check as in the other tests, that every message ends with "?", is applied at
        ' the end, here to the list filled through AnswerMessages.
        Dim answering As Timer = AnswerMessages(messages)
        Dim group As New Frm_argroupcode
        Try
            group.Show()
            group.TxtArgroupcode.Text = "G1"
            LeaveBox(group.TxtArgroupcode)
            ' After G1 has been found, typing G2 over it and leaving the box must switch back to
            ' Add, because the save is expected to insert G2 rather than rename G1.
            group.TxtArgroupcode.Text = "G2"
            LeaveBox(group.TxtArgroupcode)
            group.TxtArgroupdes.Text = "Travel agents"
            group.ToolStripSave.PerformClick()
            Assert.Equal("Travel agents", ReadValue("Select Argroupdes From Argroupcode Where Argroupcode='G2'"))

            group.TxtArgroupcode.Text = "G1"
            LeaveBox(group.TxtArgroupcode)
            group.TxtArgroupdes.Text = "Corporate A"
            group.ToolStripSave.PerformClick()
            ' The second save in a row must still update G1, which holds only if the form stays in
            ' Edit mode after the first save.
            group.TxtArgroupdes.Text = "Corporate B"
            group.ToolStripSave.PerformClick()
            Assert.Equal("Corporate B", ReadValue("Select Argroupdes From Argroupcode Where Argroupcode='G1'"))
            Assert.All(messages, Sub(m) Assert.EndsWith("?", m))
        Finally
            answering.Dispose()
            group.Dispose()
        End Try
    End Sub

End Class
