' Runs the sale form's event handlers. RunBilldoc proposes the next tax document number from the
' Docno table, and ShowRSV copies a reservation into the header fields. ShowRoomCombo keeps the
' room-code combos and the filtered guest and item grids in step with the room grid, and amount or
' tax fields recalculate totals when left. These share state: myConn is closed, reset and reopened
' for each query, seek dialogs leave their result in myFormParameterStrA, and mySaleMode picks the
' F2 action. While a grid has focus the form stops previewing keys, so that grid's KeyDown handler
' takes the function keys.
Imports System.Data.OleDb
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the number as prefix plus RunDigit(run + 1). It uses the temporary prefix and counter
    ''' when the tax type text starts with "3", and the tax ones otherwise. For example, a Taxdocrun
    ''' of 41 gives Taxdocref followed by RunDigit(42). Nothing is written back to the table here,
    ''' and the whole step is skipped when myRunDoc is "N".
    ''' </summary>
    Private Sub RunBilldoc()

        Dim myCmd As New OleDbCommand
        Dim StrSql As String
        Dim myDataReader As OleDbDataReader


        If myRunDoc = "N" Then
            Exit Sub
        End If

        Try

            With myConn
                ' The connection must be closed before its ConnectionString can be set, so it is
                ' closed first and then reopened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            StrSql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
            End With

            myDataReader = myCmd.ExecuteReader

            ' Only the first row of Docno is read, and its counters are the only ones used.
            myDataReader.Read()

            ' On an empty Docno table TxtTaxdoc keeps whatever it already held.
            If myDataReader.HasRows Then
                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                    TxtTaxdoc.Text = myDataReader.Item("Tempdocref") & RunDigit(myDataReader.Item("Tempdocrun") + 1)
                Else
                    TxtTaxdoc.Text = myDataReader.Item("Taxdocref") & RunDigit(myDataReader.Item("Taxdocrun") + 1)
                End If
            End If

            myConn.Close()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try

    End Sub


    ''' <summary>
    ''' The seek dialog is modal, so ShowRSV runs only after it closes, using the code the dialog
    ''' left in myFormParameterStrA. An empty code makes ShowRSV return at once.
    ''' </summary>
    Private Sub BtnSeekRsvdoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekRsvdoc.Click
        Dim mf As New Frm_seekrsv
        mf.Location = New Point(159, 101)
        mf.ShowDialog(Me)
        ShowRSV(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Loads one reservation from View_rsv by document number into the header controls. It writes
    ''' the ABF value onto the focused room row and warns when that row's room type differs from the
    ''' reserved one. mChkLoop is False while the fields fill, becomes True just before the grid
    ''' cell is written, and the Finally block leaves it True on every path.
    ''' </summary>
    Private Sub ShowRSV(ByVal SeekCode As String)
        mChkLoop = False
        Dim myCmd As New OleDbCommand
        Dim myDataReader As OleDbDataReader
        Dim StrSql As String
        Dim mRoomType As String = ""
        Try
            ' Exit Sub inside the Try still runs Finally, so even an empty code leaves mChkLoop
            ' True and the connection closed.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" markers by position, so the parameter name "@Docno" plays no part;
            ' only the order of Add calls matters.
            StrSql = "Select * From View_rsv Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
            End With

            myDataReader = myCmd.ExecuteReader
            myDataReader.Read()

            If myDataReader.HasRows Then
                ' Each column is assigned straight from the reader. If one holds DBNull the
                ' conversion throws, the Catch shows the message, and the fields filled before
                ' that column keep their new values.
                TxtRsvdocno.Text = myDataReader.Item("Docno")
                ComboChktype.Text = myDataReader.Item("Rsvtype")
                TxtBeginday.DateTime = myDataReader.Item("Beginday")
                TxtBegintime.Text = myDataReader.Item("Begintime")
                TxtEndday.DateTime = myDataReader.Item("Endday")
                TxtEndtime.Text = myDataReader.Item("Endtime")
                TxtTotalnight.Value = myDataReader.Item("Totalnight")
                TxtArcode.Text = myDataReader.Item("Rsvcode")
                TxtArtitle.Text = myDataReader.Item("Rsvtitle")
                TxtArname.Text = myDataReader.Item("Rsvname")
                TxtAraddr1.Text = myDataReader.Item("Rsvaddr1")
                TxtAraddr2.Text = myDataReader.Item("Rsvaddr2")
                TxtArtel.Text = myDataReader.Item("Rsvtel")
                TxtArfax.Text = myDataReader.Item("Rsvfax")
                TxtAremail.Text = myDataReader.Item("Rsvemail")
                ComboArpricetype.Text = myDataReader.Item("Rsvpricetype")
                TxtComments.Text = myDataReader.Item("Comments")
                TxtTotalrsv.Value = myDataReader.Item("Totalrsv")
                TxtTotalreducepercent.Value = myDataReader.Item("Totalreducepercent")
                TxtTotalreduce.Value = myDataReader.Item("Totalreduce")

                mRoomType = myDataReader.Item("Roomtypecode")
                Dim myABF As String = myDataReader.Item("ABF")

                mChkLoop = True
                ' Only the focused room row gets the ABF value, and the room-type check below also
                ' looks only at that row.
                GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("ABF"), myABF)

                If GridViewRoom.RowCount > 0 Then
                    If GridViewRoom.GetFocusedRowCellValue("Roomtypecode") <> mRoomType Then
                        MessageBox.Show("ประเภทของห้องพักที่จอง และ เข้าพัก ไม่ตรงกันโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If
            myDataReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            mChkLoop = True
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds both room combos with a placeholder entry first, then each non-empty Roomcode from
    ''' the room grid. It resets the guest and item tables' filters to a fixed code and rebinds
    ''' them. Finally it selects the placeholder in both combos.
    ''' </summary>
    Private Sub ShowRoomCombo()

        ComboRoomcodeGuest.Items.Clear()
        ComboRoomcodest.Items.Clear()

        ComboRoomcodeGuest.Items.Add("เลือกห้องพัก")
        ComboRoomcodest.Items.Add("เลือกห้องพัก")

        ' Rows are read by moving focus: MoveFirst, then MoveNext once per row. The closing
        ' MoveFirst leaves the first row focused, whatever was focused before.
        GridViewRoom.MoveFirst()

        For I As Integer = 0 To GridViewRoom.RowCount - 1
            If GridViewRoom.GetFocusedRowCellValue("Roomcode").Length > 0 Then
                ComboRoomcodeGuest.Items.Add(GridViewRoom.GetFocusedRowCellValue("Roomcode"))
                ComboRoomcodest.Items.Add(GridViewRoom.GetFocusedRowCellValue("Roomcode"))
            End If
            GridViewRoom.MoveNext()
        Next

        GridViewRoom.MoveFirst()

        ' Both filters are set to the fixed code shown, so the grids list only rows carrying that
        ' room code.
        dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='XXXXX' "
        GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")
        dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='XXXXXXX' "
        GridControlSt.DataSource = dsSalest.Tables("Salestlink")

        ' Any error while selecting the placeholder is swallowed.
        Try
            ComboRoomcodeGuest.SelectedIndex = 0
            ComboRoomcodest.SelectedIndex = 0
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Entering any of these tabs, or the tab control itself, rebuilds the combos and resets both
    ''' grid filters.
    ''' </summary>
    Private Sub TabPage2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Enter
        ShowRoomCombo()
    End Sub

    Private Sub TabPage3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage3.Enter
        ShowRoomCombo()
    End Sub

    Private Sub TabPage4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage4.Enter
        ShowRoomCombo()
    End Sub

    Private Sub TabControl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl.Enter
        ShowRoomCombo()
    End Sub

    ''' <summary>
    ''' Searches the room grid from row 0 for the focused row's Roomcode with
    ''' LocateRowByMultipleValues. It returns True when a row is found and the code is not empty. An
    ''' empty code always returns False, whatever the search found. Finally puts focus back on the
    ''' original row handle and turns KeyPreview off on every exit.
    ''' </summary>
    Private Function CheckDupRoom() As Boolean
        Dim mRowDel As Integer
        Dim mRowtemp As Integer
        Dim mRoomtemp As String

        mRowDel = GridViewRoom.FocusedRowHandle

        Try

            mRowtemp = GridViewRoom.RowCount

            Dim mFields() As DevExpress.XtraGrid.Columns.GridColumn = {Roomcode}
            mRoomtemp = GridViewRoom.GetFocusedRowCellValue("Roomcode")
            Dim mKeyvalues() As Object = {mRoomtemp}
            Dim mRowPos As Integer
            mRowPos = LocateRowByMultipleValues(GridViewRoom, mFields, mKeyvalues, 0)

            If GridViewRoom.GetFocusedRowCellValue("Roomcode") <> "" Then

                If mRowPos < 0 Then
                    mRoomtemp = mRowDel
                    Return False
                Else
                    mRoomtemp = mRowDel
                    Return True
                End If
            Else
                Return False
            End If

        Finally
            GridViewRoom.FocusedRowHandle = mRowDel
            Me.KeyPreview = False
        End Try

    End Function

    ''' <summary>
    ''' Writes the first character of the price-type text into Roompricetype on every room row; a
    ''' text of "2 ..." stores "2". Focus then returns to the first row and CalAmount recomputes
    ''' with the new price type.
    ''' </summary>
    Private Sub ComboArpricetype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboArpricetype.SelectedIndexChanged
        Dim currentRow As Integer

        GridViewRoom.MoveFirst()
        For currentRow = 0 To GridViewRoom.RowCount - 1
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roompricetype"), Mid(ComboArpricetype.Text, 1, 1))
            GridViewRoom.MoveNext()
        Next
        GridViewRoom.MoveFirst()
        CalAmount()

    End Sub

    ''' <summary>
    ''' Simulates an Enter key press as soon as a value is chosen, so the choice is applied as if
    ''' the user had confirmed it.
    ''' </summary>
    Private Sub RepositoryItemComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedIndexChanged
        SendKeys.SendWait("{Enter}")

    End Sub

    Private Sub RepositoryItemComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox5.SelectedIndexChanged
        SendKeys.SendWait("{Enter}")
    End Sub


    ''' <summary>
    ''' Service charge is the sale total times the percent over 100; a total of 1000 at 10 percent
    ''' gives 100. CalTax then recalculates from the new value.
    ''' </summary>
    Private Sub TxtServicechartpercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtServicechartpercent.Leave
        TxtServicechartmoney.Value = (TxtTotalsaleamount.Value * TxtServicechartpercent.Value) / 100
        CalTax()
    End Sub

    ''' <summary>
    ''' A service amount typed directly keeps its value; only CalTax reruns, and the percent is not
    ''' recomputed.
    ''' </summary>
    Private Sub TxtServicechartmoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtServicechartmoney.Leave
        CalTax()
    End Sub

    Private Sub TxtTotalreducepercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreducepercent.Leave
        ' The discount applies to the sale total plus service charge; with 1000 and 100 at 5
        ' percent it is (1000 + 100) × 5 / 100 = 55.
        TxtTotalreduce.Value = ((TxtTotalsaleamount.Value + TxtServicechartmoney.Value) * (TxtTotalreducepercent.Value)) / 100
        CalTax()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTax()
    End Sub

    ''' <summary>
    ''' Leaving the reservation, deposit or payment totals, or changing the tax type, reruns CalTax
    ''' from the current values.
    ''' </summary>
    Private Sub TxtTotalrsv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalrsv.Leave
        CalTax()
    End Sub

    Private Sub TxtTotaldiposit_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotaldiposit.Leave
        CalTax()
    End Sub

    Private Sub TxtTotalpay_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalpay.Leave
        CalTax()
    End Sub

    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        CalTax()
    End Sub

    ''' <summary>
    ''' F2 acts by mySaleMode: "I" adds, "O" and "A" edit, "C" cancels, and any other mode does
    ''' nothing. F4 clears the form and F9 closes it.
    ''' </summary>
    Private Sub GridViewRecvPay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRecvPay.KeyDown

        If e.KeyCode = Keys.F2 Then
            If mySaleMode = "I" Then
                AddData()
            ElseIf mySaleMode = "O" Then
                EditData()
            ElseIf mySaleMode = "A" Then
                EditData()
            ElseIf mySaleMode = "C" Then
                Cancelsale()
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            ' After printing, the customer is shown again by its code, but only if a document is set.
            Call PrintData()
            If TxtDocno.Text.Length > 0 Then
                ShowArcode(TxtArcode.Text)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same key mapping as GridViewRecvPay, including the customer reload after F5
    ''' printing.
    ''' </summary>
    Private Sub GridViewGuest_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewGuest.KeyDown

        If e.KeyCode = Keys.F2 Then
            If mySaleMode = "I" Then
                AddData()
            ElseIf mySaleMode = "O" Then
                EditData()
            ElseIf mySaleMode = "A" Then
                EditData()
            ElseIf mySaleMode = "C" Then
                Cancelsale()
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData()
            If TxtDocno.Text.Length > 0 Then
                ShowArcode(TxtArcode.Text)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Close()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same key mapping again, for the item grid.
    ''' </summary>
    Private Sub GridViewSt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewSt.KeyDown

        If e.KeyCode = Keys.F2 Then
            If mySaleMode = "I" Then
                AddData()
            ElseIf mySaleMode = "O" Then
                EditData()
            ElseIf mySaleMode = "A" Then
                EditData()
            ElseIf mySaleMode = "C" Then
                Cancelsale()
            End If
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData()
            If TxtDocno.Text.Length > 0 Then
                ShowArcode(TxtArcode.Text)
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Form key preview is off while a grid has focus and back on when it leaves, so only one key
    ''' handler sees each function key.
    ''' </summary>
    Private Sub GridViewRecvPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRecvPay.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewRecvPay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRecvPay.LostFocus
        Me.KeyPreview = True
    End Sub


    Private Sub GridViewGuest_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewGuest.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewGuest_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewGuest.LostFocus
        Me.KeyPreview = True
    End Sub


    Private Sub GridViewSt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSt.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridViewSt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSt.LostFocus
        Me.KeyPreview = True
    End Sub


    ''' <summary>
    ''' Leaving either of these grid editors recalculates the amounts.
    ''' </summary>
    Private Sub RepositoryItemCalcEdit16_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemCalcEdit16.Leave
        CalAmount()
    End Sub

    Private Sub RepositoryItemCalcEdit4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemCalcEdit4.Leave
        CalAmount()
    End Sub

    ''' <summary>
    ''' Removes at most one row from Salestlink: the first one whose room equals the item room combo
    ''' and whose Stcode and Item equal the focused grid row's. The whole table is searched, not
    ''' just the filtered view. The filter is then reset to the selected room, the grid is rebound,
    ''' and CalAmount runs even when the grid was empty.
    ''' </summary>
    Private Sub BtnRemoveSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveSale.Click

        If GridViewSt.RowCount > 0 Then

            Dim mI As Integer
            Dim mStcode As String = GridViewSt.GetFocusedRowCellValue("Stcode")
            Dim mItem As Integer = GridViewSt.GetFocusedRowCellValue("Item")

            For mI = 0 To dsSalest.Tables("Salestlink").Rows.Count - 1

                ' With an empty stock code nothing is removed, but the filter and rebind below
                ' still run.
                If mStcode.Length <> 0 Then

                    Dim mChkRoom As Boolean = (dsSalest.Tables("Salestlink").Rows(mI).Item("Roomcode") = ComboRoomcodest.Text)
                    Dim mChkstcode As Boolean = (dsSalest.Tables("Salestlink").Rows(mI).Item("Stcode") = mStcode)
                    Dim mChkItem As Boolean = (dsSalest.Tables("Salestlink").Rows(mI).Item("Item") = mItem)

                    If mChkRoom And mChkstcode And mChkItem Then
                        ' The loop bound was fixed before removal and RemoveAt shifts later rows
                        ' down, so leaving at once keeps the index from running past the end.
                        dsSalest.Tables("Salestlink").Rows.RemoveAt(mI)
                        Exit For
                    End If

                End If

            Next

            dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & ComboRoomcodest.Text & "'"
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")

        End If

        CalAmount()

    End Sub

    ''' <summary>
    ''' Removes the first guest row in the selected room that matches the focused guest. A row
    ''' matches on Guestcode only when that code is not empty, or on Guestname. With an empty code
    ''' and the name "A", the first row in that room named "A" goes. Totals are not recalculated
    ''' here.
    ''' </summary>
    Private Sub BtnRemoveGuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveGuest.Click

        If GridViewGuest.RowCount > 0 Then

            Dim mI As Integer
            Dim mGuestcode As String = GridViewGuest.GetFocusedRowCellValue("Guestcode")
            Dim mGuestname As String = GridViewGuest.GetFocusedRowCellValue("Guestname")

            For mI = 0 To dsSaleguest.Tables("Saleguestname").Rows.Count - 1

                If mGuestcode.Length <> 0 Or mGuestname.Length <> 0 Then

                    Dim mChkRoom As Boolean = (dsSaleguest.Tables("Saleguestname").Rows(mI).Item("Roomcode") = ComboRoomcodeGuest.Text)
                    Dim mChkstcode As Boolean = ((mGuestcode.Length <> 0 AndAlso dsSaleguest.Tables("Saleguestname").Rows(mI).Item("Guestcode") = mGuestcode) OrElse dsSaleguest.Tables("Saleguestname").Rows(mI).Item("Guestname") = mGuestname)

                    If mChkRoom And mChkstcode Then
                        dsSaleguest.Tables("Saleguestname").Rows.RemoveAt(mI)
                        Exit For
                    End If

                End If

            Next

            dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='" & ComboRoomcodeGuest.Text & "'"
            GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")

        End If

    End Sub

    ''' <summary>
    ''' Opens the customer seek dialog modally and loads its result into the guest fields. Focus
    ''' then moves to the guest code box, and leaving that box later loads the guest again from its
    ''' text.
    ''' </summary>
    Private Sub BtnSeekItemAr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekItemAr.Click
        Dim mf As New Frm_seekarcode
        mf.Location = New Point(159, 101)
        mf.ShowDialog(Me)
        ShowGuest(myFormParameterStrA)
        TxtGuestcode.Focus()
    End Sub

    ''' <summary>
    ''' Reloads the guest from whatever text is in the box when focus leaves, including text just
    ''' set by the seek dialog.
    ''' </summary>
    Private Sub TxtGuestcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGuestcode.Leave
        ShowGuest(TxtGuestcode.Text)
    End Sub


End Class
