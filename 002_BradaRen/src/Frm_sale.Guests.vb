' Handles the guest section of the sale form. It loads a stored guest and up to two phone and two
' fax numbers from the database into the entry boxes. It adds or rewrites guest rows in the
' in-memory Saleguestname table, grouped by room, and copies a grid row back into the boxes for
' editing. ShowGuest opens the shared myConn with myStrConn and closes it before returning once it
' is opened. AddGuest writes into dsSaleguest, clears the boxes through ClearsubGuest, and filters
' the table's default view to the chosen room. CalSalest copies sale-item grid totals into the
' matching room row, guarded by the flag mChkLoop.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up SeekCode in Arcode and, on a match, fills the guest boxes before reading that
    ''' guest's Arphone rows. An empty code returns at once with nothing touched. A code with no
    ''' match leaves the boxes as they were. Any exception is shown in a warning box and the
    ''' connection is closed.
    ''' </summary>
    Private Sub ShowGuest(ByVal SeekCode As String)
        Dim cmd As New OleDbCommand
        Dim dr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The connection object is shared, so it is closed first if another caller left it
                ' open, letting the connection string be set again before opening.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim sql As String
            ' OleDb binds the ? placeholder by position, so the name given to AddWithValue is only
            ' a label and the order of added parameters is what counts.
            sql = "Select *" _
            & " From Arcode" _
            & " Where Arcode=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", SeekCode)
                .Connection = myConn
                dr = .ExecuteReader
            End With
            ' Read is called once, so if several rows share the code only the first one is shown.
            dr.Read()
            If dr.HasRows Then
                TxtGuestcode.Text = dr.Item("Arcode")
                TxtGuesttitle.Text = dr.Item("Artitle")
                TxtGuestname.Text = dr.Item("Arname")
                TxtGuestaddr1.Text = dr.Item("Arcallname")
                TxtGuestaddr1.Text = dr.Item("Araddr1")
                TxtGuestaddr2.Text = dr.Item("Araddr2")
                TxtGuestemail.Text = dr.Item("Aremail")
                TxtNationcode.Text = dr.Item("Nationcode")
                TxtOcccode.Text = dr.Item("Occcode")
                TxtIDCard.Text = dr.Item("IDCard")
                TxtPassportNo.Text = dr.Item("PassportNo")
                TxtVisaNo.Text = dr.Item("VisaNo")
                TxtGuestbirthday.Text = dr.Item("Arbirthday")
                ' The first reader must be closed before the same command and connection can open
                ' the second reader.
                dr.Close()
                With cmd
                    sql = "Select *" _
                    & " From Arphone" _
                    & " Where Arcode=?"
                    .CommandType = CommandType.Text
                    .CommandText = sql
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Arcode", SeekCode)
                    .Connection = myConn
                    dr = .ExecuteReader
                End With
                ' stel and sfax collect numbers, each with a leading comma that is stripped when
                ' they are written to the boxes.
                Dim sfax As String = ""
                Dim stel As String = ""
                Dim telcount As Integer = 0
                Dim faxcount As Integer = 0
                Do While dr.Read
                    ' Rows of type "4" count as fax and every other type as telephone, and each
                    ' list keeps only its first two entries. Example: rows of types 1, 1, 1, 4
                    ' with numbers A, B, C, D give stel ",A,B" and sfax ",D".
                    If dr.Item("Arphonetype") <> "4" Then
                        telcount += 1
                        If telcount < 3 Then
                            stel &= ("," + dr.Item("Arphoneno"))
                            ' A non-empty extension is joined to its number with a dash, so number
                            ' 021 with extension 15 becomes "021-15".
                            If dr.Item("Arphoneext").Length <> 0 Then stel &= ("-" & dr.Item("Arphoneext"))
                        End If
                    End If
                    If dr.Item("Arphonetype") = "4" Then
                        faxcount += 1
                        If faxcount < 3 Then
                            sfax &= ("," + dr.Item("Arphoneno"))
                            If dr.Item("Arphoneext").Length <> 0 Then sfax &= ("-" & dr.Item("Arphoneext"))
                        End If
                    End If
                Loop

                ' Mid from position 2 drops the leading comma, turning ",A,B" into "A,B". A box is
                ' only written when at least one number of its kind was found.
                If stel.Length > 0 Then TxtGuesttel.Text = Mid(stel, 2, stel.Length)
                If sfax.Length > 0 Then
                    TxtGuestfax.Text = Mid(sfax, 2, sfax.Length)
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Opens Frm_seeknationcode as a modal dialog over this form. Its result comes back through the
    ''' shared myFormParameterStrA, and only a non-empty value replaces the nation code.
    ''' </summary>
    Private Sub BtnSeekNation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekNation.Click
        Dim frmc As New Frm_seeknationcode
        With frmc
            .Location = New Point(159, 101)
        End With
        frmc.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then TxtNationcode.Text = myFormParameterStrA
        TxtNationcode.Focus()
    End Sub
    ''' <summary>
    ''' Same pattern as the nation lookup, using Frm_seekocccode and filling the occupation code
    ''' box.
    ''' </summary>
    Private Sub BtnSeekOcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOcc.Click
        Dim frmc As New Frm_seekocccode
        With frmc
            .Location = New Point(159, 101)
        End With
        frmc.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then TxtOcccode.Text = myFormParameterStrA
        TxtOcccode.Focus()
    End Sub

    ''' <summary>
    ''' Empties every guest entry box, including Carregno, Arr, Dep, Bytrans and comment, which
    ''' ShowGuest does not fill. It then puts focus back on the code box for the next entry.
    ''' </summary>
    Private Sub ClearsubGuest()
        TxtGuestcode.Text = ""
        TxtGuestname.Text = ""
        TxtGuesttitle.Text = ""
        TxtGuestname.Text = ""
        TxtGuestaddr1.Text = ""
        TxtGuestaddr2.Text = ""
        TxtGuesttel.Text = ""
        TxtGuestfax.Text = ""
        TxtGuestemail.Text = ""
        TxtNationcode.Text = ""
        TxtOcccode.Text = ""
        TxtIDCard.Text = ""
        TxtPassportNo.Text = ""
        TxtVisaNo.Text = ""
        TxtCarregno.Text = ""
        TxtGuestbirthday.Text = ""
        TxtArr.Text = ""
        TxtDep.Text = ""
        TxtBytrans.Text = ""
        TxtGuestcomment.Text = ""
        TxtGuestcode.Focus()
    End Sub
    Private Sub BtnAddGuestitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddGuestitem.Click
        AddGuest()
    End Sub

    ''' <summary>
    ''' Rejects the entry when no room is chosen or both the guest code and the name are empty. It
    ''' then scans Saleguestname for a row with the same room, code and name. On a match it asks
    ''' whether to overwrite, and either stops or rewrites that row in place and returns. Otherwise
    ''' it appends a new row.
    ''' </summary>
    Private Sub AddGuest()
        ' Index 0 of the room combo is treated as no room chosen.
        If ComboRoomcodeGuest.SelectedIndex = 0 Then
            MessageBox.Show("ไม่มีการเลือกห้องพักโปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Either a code or a name is enough; only both empty is refused.
        If TxtGuestcode.TextLength = 0 And TxtGuestname.TextLength = 0 Then
            MessageBox.Show("ไม่มีการป้อนชื่อผู้เข้าพักโปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim v As Integer
        Dim roomcodebollen As Boolean
        Dim guestbollen As Boolean
        For v = 0 To dsSaleguest.Tables("Saleguestname").Rows.Count - 1
            If TxtGuestcode.TextLength <> 0 Or TxtGuestname.TextLength <> 0 Then
                ' A duplicate needs room, code and name all equal, so the same guest under a
                ' different room is added as a new row.
                roomcodebollen = (dsSaleguest.Tables("Saleguestname").Rows(v)("Roomcode") = ComboRoomcodeGuest.Text)
                guestbollen = (dsSaleguest.Tables("Saleguestname").Rows(v)("Guestcode") = TxtGuestcode.Text) And (dsSaleguest.Tables("Saleguestname").Rows(v)("Guestname") = TxtGuestname.Text)
                If roomcodebollen = True And guestbollen = True Then
                    If MessageBox.Show("ข้อมูลซ้ำต้องการแก้ไขหรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    Else
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Roomcode") = ComboRoomcodeGuest.Text
                        ' Item takes the guest grid's current row count as its sequence number.
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Item") = GridViewGuest.RowCount()
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestcode") = TxtGuestcode.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guesttitle") = TxtGuesttitle.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestname") = TxtGuestname.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestaddr1") = TxtGuestaddr1.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestaddr2") = TxtGuestaddr2.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guesttel") = TxtGuesttel.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestfax") = TxtGuestfax.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestemail") = TxtGuestemail.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Nationcode") = TxtNationcode.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Occcode") = TxtOcccode.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("IDCard") = TxtIDCard.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("PassportNo") = TxtPassportNo.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("VisaNo") = TxtVisaNo.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Carregno") = TxtCarregno.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestbirthday") = TxtGuestbirthday.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Arr") = TxtArr.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Dep") = TxtDep.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Bytrans") = TxtBytrans.Text
                        dsSaleguest.Tables("Saleguestname").Rows(v)("Guestcomment") = TxtGuestcomment.Text
                        ClearsubGuest()
                        ' Returns without resetting the row filter or rebinding, because the
                        ' existing row was changed in place.
                        Exit Sub
                    End If
                End If
            End If
        Next

        Dim dr As DataRow
        ' NewRow takes the table's schema, so every column name written below must exist in
        ' Saleguestname.
        dr = dsSaleguest.Tables("Saleguestname").NewRow()
        dr("Roomcode") = ComboRoomcodeGuest.Text
        dr("Item") = GridViewGuest.RowCount()
        dr("Guestcode") = TxtGuestcode.Text
        dr("Guesttitle") = TxtGuesttitle.Text
        dr("Guestname") = TxtGuestname.Text
        dr("Guestaddr1") = TxtGuestaddr1.Text
        dr("Guestaddr2") = TxtGuestaddr2.Text
        dr("Guesttel") = TxtGuesttel.Text
        dr("Guestfax") = TxtGuestfax.Text
        dr("Guestemail") = TxtGuestemail.Text
        dr("Nationcode") = TxtNationcode.Text
        dr("Occcode") = TxtOcccode.Text
        dr("IDCard") = TxtIDCard.Text
        dr("PassportNo") = TxtPassportNo.Text
        dr("VisaNo") = TxtVisaNo.Text
        dr("Carregno") = TxtCarregno.Text
        dr("Guestbirthday") = TxtGuestbirthday.Text
        dr("Arr") = TxtArr.Text
        dr("Dep") = TxtDep.Text
        dr("Bytrans") = TxtBytrans.Text
        dr("Guestcomment") = TxtGuestcomment.Text
        dsSaleguest.Tables("Saleguestname").Rows.Add(dr)
        ClearsubGuest()
        ' The view is narrowed to the selected room's guests, while the table itself still holds
        ' the rows of all rooms.
        dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = " Roomcode='" & ComboRoomcodeGuest.Text & "' "
        ' The guest grid is rebound to the table so it picks up the new row under the filtered
        ' view.
        GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")
    End Sub


    ''' <summary>
    ''' This button loads the focused guest row back into the entry boxes through ReferGuest.
    ''' </summary>
    Private Sub BtnRemoveGuestitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveGuestitem.Click
        ReferGuest()
    End Sub
    Private Sub ReferGuest()
        ' The room code is read from the focused row of the room grid, while every other field
        ' comes from the focused row of the guest grid.
        ComboRoomcodeGuest.Text = GridViewRoom.GetFocusedRowCellValue("Roomcode")
        TxtGuestcode.Text = GridViewGuest.GetFocusedRowCellValue("Guestcode")
        TxtGuesttitle.Text = GridViewGuest.GetFocusedRowCellValue("Guesttitle")
        TxtGuestname.Text = GridViewGuest.GetFocusedRowCellValue("Guestname")
        TxtGuestaddr1.Text = GridViewGuest.GetFocusedRowCellValue("Guestaddr1")
        TxtGuestaddr2.Text = GridViewGuest.GetFocusedRowCellValue("Guestaddr2")
        TxtGuesttel.Text = GridViewGuest.GetFocusedRowCellValue("Guesttel")
        TxtGuestfax.Text = GridViewGuest.GetFocusedRowCellValue("Guestfax")
        TxtGuestemail.Text = GridViewGuest.GetFocusedRowCellValue("Guestemail")
        TxtNationcode.Text = GridViewGuest.GetFocusedRowCellValue("Nationcode")
        TxtOcccode.Text = GridViewGuest.GetFocusedRowCellValue("Occcode")
        TxtIDCard.Text = GridViewGuest.GetFocusedRowCellValue("IDCard")
        TxtPassportNo.Text = GridViewGuest.GetFocusedRowCellValue("PassportNo")
        TxtVisaNo.Text = GridViewGuest.GetFocusedRowCellValue("VisaNo")
        TxtCarregno.Text = GridViewGuest.GetFocusedRowCellValue("Carregno")
        TxtGuestbirthday.Text = GridViewGuest.GetFocusedRowCellValue("Guestbirthday")
        TxtArr.Text = GridViewGuest.GetFocusedRowCellValue("Arr")
        TxtDep.Text = GridViewGuest.GetFocusedRowCellValue("Dep")
        TxtBytrans.Text = GridViewGuest.GetFocusedRowCellValue("Bytrans")
        TxtGuestcomment.Text = GridViewGuest.GetFocusedRowCellValue("Guestcomment")
    End Sub
    ''' <summary>
    ''' Loads the focused guest row, including its own Roomcode, into the boxes. AddGuest can then
    ''' find that row by room, code and name and overwrite it. Focus ends on the code box.
    ''' </summary>
    Private Sub GridViewGuest_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewGuest.DoubleClick
        ComboRoomcodeGuest.Text = GridViewGuest.GetFocusedRowCellValue("Roomcode")
        TxtGuestcode.Text = GridViewGuest.GetFocusedRowCellValue("Guestcode")
        TxtGuesttitle.Text = GridViewGuest.GetFocusedRowCellValue("Guesttitle")
        TxtGuestname.Text = GridViewGuest.GetFocusedRowCellValue("Guestname")
        TxtGuestaddr1.Text = GridViewGuest.GetFocusedRowCellValue("Guestaddr1")
        TxtGuestaddr2.Text = GridViewGuest.GetFocusedRowCellValue("Guestaddr2")
        TxtGuesttel.Text = GridViewGuest.GetFocusedRowCellValue("Guesttel")
        TxtGuestfax.Text = GridViewGuest.GetFocusedRowCellValue("Guestfax")
        TxtGuestemail.Text = GridViewGuest.GetFocusedRowCellValue("Guestemail")
        TxtNationcode.Text = GridViewGuest.GetFocusedRowCellValue("Nationcode")
        TxtOcccode.Text = GridViewGuest.GetFocusedRowCellValue("Occcode")
        TxtIDCard.Text = GridViewGuest.GetFocusedRowCellValue("IDCard")
        TxtPassportNo.Text = GridViewGuest.GetFocusedRowCellValue("PassportNo")
        TxtVisaNo.Text = GridViewGuest.GetFocusedRowCellValue("VisaNo")
        TxtCarregno.Text = GridViewGuest.GetFocusedRowCellValue("Carregno")
        TxtGuestbirthday.Text = GridViewGuest.GetFocusedRowCellValue("Guestbirthday")
        TxtArr.Text = GridViewGuest.GetFocusedRowCellValue("Arr")
        TxtDep.Text = GridViewGuest.GetFocusedRowCellValue("Dep")
        TxtBytrans.Text = GridViewGuest.GetFocusedRowCellValue("Bytrans")
        TxtGuestcomment.Text = GridViewGuest.GetFocusedRowCellValue("Guestcomment")
        TxtGuestcode.Focus()
    End Sub
    ''' <summary>
    ''' Returns at once while mChkLoop is False or the sale-item grid has no rows. Otherwise it
    ''' walks the room grid from its first row and finds the row whose Roomcode equals the chosen
    ''' sale-item room. It writes the two sale-item summary totals into that row, then calls
    ''' CalAmount.
    ''' </summary>
    Private Sub CalSalest()
        If mChkLoop = False Then Exit Sub
        If GridViewSt.RowCount = 0 Then Exit Sub
        Try
            ' GetFocusedRowCellValue only reads the focused row, so the loop moves focus itself
            ' from the top; v only bounds the number of steps.
            GridViewRoom.MoveFirst()
            Dim v As Integer
            Dim RowQuantity As Object
            Dim Sumprice As Object
            For v = 0 To GridViewRoom.RowCount - 1
                ' Rows with an empty Roomcode are skipped without comparing.
                If GridViewRoom.GetFocusedRowCellValue("Roomcode") <> "" Then
                    If GridViewRoom.GetFocusedRowCellValue("Roomcode") = ComboRoomcodest.Text Then
                        ' mChkLoop is cleared while the cells are set, so a CalSalest call raised
                        ' during those writes returns at once. It is set back before the loop
                        ' ends.
                        mChkLoop = False
                        GridViewSt.UpdateTotalSummary()
                        ' Summaries are refreshed first so the values read are current. The
                        ' Sumstcost total goes to Stcostamount and the Sumstprice total goes to
                        ' Stamount.
                        Sumprice = Sumstcost.SummaryItem.SummaryValue
                        RowQuantity = Sumstprice.SummaryItem.SummaryValue
                        GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stamount"), RowQuantity)
                        GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns.Item("Stcostamount"), Sumprice)
                        mChkLoop = True
                        Exit For
                    End If
                End If
                GridViewRoom.MoveNext()
            Next
            ' CalAmount runs whether or not a room row matched.
            CalAmount()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' CalSalest runs after AddSale, so the room totals come from the sale-item grid as it stands
    ''' after the add.
    ''' </summary>
    Private Sub BtnAddSaleitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddSaleitem.Click
        AddSale()
        CalSalest()
    End Sub
End Class
