' Handles the stock-item lines of a sale on this form. It looks up an item and its variant in the
' database, prices and costs it, and adds or overwrites it in the in-memory Salestlink table that
' feeds the stock grid. Leaving the code or variant box, or returning from one of the search
' dialogs, runs ShowStcode or ShowStcount, and changing the price type runs ShowStprice. Each of
' these fills the input boxes and then calls CalculateCost to derive the cut quantity, the unit
' cost and the two totals. AddSale copies those boxes into a row and ClearsubSt resets them. Every
' lookup shares myConn, closing and reopening it with myStrConn, so a reader must be closed before
' another method reopens the connection.
Imports DevComponents.DotNetBar
Imports DevExpress.XtraGrid
Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "Event Control"


    ''' <summary>
    ''' Commits the input boxes to the Salestlink table. It refuses to run without a room and a
    ''' stock code, and checks room stock when the cut location is a room. It then either overwrites
    ''' a matching row or appends a new one. Nothing is written to the database here; the rows live
    ''' only in dsSalest.
    ''' </summary>
    Private Sub AddSale()
        Dim i As Integer
        Dim Dr As DataRow
        Dim sqlSelect As String
        Dim sdr As OleDb.OleDbDataReader

        ' Index 0 of the room combo is treated as no room chosen.
        If (ComboRoomcodest.SelectedIndex = 0) Then
            MessageBox.Show("ไม่มีการเลือกห้องพักโปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If (TxtStcode.TextLength = 0) Then
            MessageBox.Show("ไม่มีการป้อนรหัสสินค้าโปรดตรวจสอบ ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Only cut locations whose first letter is R require the item to be registered for the
        ' chosen room in Stcoderoom; any other location skips this query.
        If (Mid(ComboCutlocation.Text, 1, 1) = "R") Then
            Dim scmd As New OleDb.OleDbCommand
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlSelect = "Select *  From Stcoderoom  Where Stcode=? "
            sqlSelect = sqlSelect & " And Roomcode=? "
            With scmd
                .CommandType = CommandType.Text
                .CommandText = sqlSelect
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtStcode.Text)
                .Parameters.AddWithValue("?", ComboRoomcodest.Text)
                sdr = .ExecuteReader
            End With
            ' Read moves to the first row, and HasRows then tells whether the code and room pair
            ' exists at all.
            Call sdr.Read()
            If (sdr.HasRows = False) Then
                MessageBox.Show("ไม่พบข้อมูลคลังสินค้าในห้องพักนี้โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                sdr.Close()
                myConn.Close()
                Exit Sub
            End If
            sdr.Close()
            myConn.Close()
        End If

        ' A row counts as a duplicate only when Roomcode, Stcode and Item all match. ClearsubSt
        ' resets TxtItem to 0 and rows added below are numbered from 1, so a match needs TxtItem
        ' to hold an existing row's Item.
        For i = 0 To dsSalest.Tables("Salestlink").Rows.Count - 1
            If (dsSalest.Tables("Salestlink").Rows(i).Item("Roomcode") = ComboRoomcodest.Text) And _
            (dsSalest.Tables("Salestlink").Rows(i).Item("Stcode") = TxtStcode.Text) And _
             (dsSalest.Tables("Salestlink").Rows(i).Item("Item") = TxtItem.Value) Then
                ' Answering No leaves both the row and the boxes untouched. Yes overwrites every
                ' field except Roomcode and Item, clears the inputs and returns without reapplying
                ' the room filter.
                If MessageBox.Show("ข้อมูลซ้ำต้องการแก้ไขหรือไม่ ?", "Message", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
                dsSalest.Tables("Salestlink").Rows(i).Item("Stcode") = TxtStcode.Text
                dsSalest.Tables("Salestlink").Rows(i).Item("Stdes") = TxtStdes.Text
                dsSalest.Tables("Salestlink").Rows(i).Item("Stitem") = TxtStitem.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Stcount") = TxtStcount.Text
                dsSalest.Tables("Salestlink").Rows(i).Item("Cutlocation") = Mid(ComboCutlocation.Text, 1, 1)
                dsSalest.Tables("Salestlink").Rows(i).Item("Stcut") = TxtStcut.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Cuttype") = TxtCuttype.Text
                dsSalest.Tables("Salestlink").Rows(i).Item("Costtype") = TxtCosttype.Text
                dsSalest.Tables("Salestlink").Rows(i).Item("Stquan") = TxtStquan.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Cutquan") = TxtCutquan.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Stcost") = TxtStcost.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Stpricetype") = Mid(ComboStpricetype.Text, 1, 1)
                dsSalest.Tables("Salestlink").Rows(i).Item("Stprice") = TxtStprice.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Sumstcost") = TxtSumstcost.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Sumstprice") = TxtSumstprice.Value
                dsSalest.Tables("Salestlink").Rows(i).Item("Incomecode") = TxtIncomecode.Text
                dsSalest.Tables("Salestlink").Rows(i).Item("Stusercode") = myUserCode
                dsSalest.Tables("Salestlink").Rows(i).Item("Saleday") = TxtSaleday.DateTime
                Call ClearsubSt()
                Exit Sub
            End If
        Next

        Dr = dsSalest.Tables("Salestlink").NewRow
        Dr("Roomcode") = ComboRoomcodest.Text
        ' Item numbers follow the rows the grid currently displays; for example, three visible
        ' rows give the new row Item 4.
        Dr("Item") = GridViewSt.RowCount + 1
        Dr("Stcode") = TxtStcode.Text
        Dr("Stdes") = TxtStdes.Text
        Dr("Stitem") = TxtStitem.Value
        Dr("Stcount") = TxtStcount.Text
        Dr("Cutlocation") = Mid(ComboCutlocation.Text, 1, 1)
        Dr("Stcut") = TxtStcut.Value
        Dr("Cuttype") = TxtCuttype.Text
        Dr("Costtype") = TxtCosttype.Text
        Dr("Stquan") = TxtStquan.Value
        Dr("Cutquan") = TxtCutquan.Value
        Dr("Stcost") = TxtStcost.Value
        Dr("Stpricetype") = Mid(ComboStpricetype.Text, 1, 1)
        Dr("Stprice") = TxtStprice.Value
        Dr("Sumstcost") = TxtSumstcost.Value
        Dr("Sumstprice") = TxtSumstprice.Value
        Dr("Incomecode") = TxtIncomecode.Text
        Dr("Stusercode") = myUserCode
        Dr("Saleday") = TxtSaleday.DateTime
        dsSalest.Tables("Salestlink").Rows.Add(Dr)
        Call ClearsubSt()
        ' The filter keeps only the chosen room's rows in the default view, and rebinding the grid
        ' makes it show that filtered view.
        dsSalest.Tables("Salestlink").DefaultView.RowFilter = " Roomcode='" & ComboRoomcodest.Text & "' "
        GridControlSt.DataSource = dsSalest.Tables("Salestlink")
    End Sub

    ''' <summary>
    ''' Resets every input to its empty state: quantity to 1, the other numbers to 0, text to blank,
    ''' both combos to their first entry and the sale day to now. Focus returns to TxtStcode, so
    ''' leaving it empty later runs ShowStcode, which returns at once for an empty code.
    ''' </summary>
    Private Sub ClearsubSt()
        TxtStcode.Text = ""
        TxtStdes.Text = ""
        TxtStitem.Value = 0
        TxtItem.Value = 0
        TxtStcount.Text = ""
        ComboCutlocation.SelectedIndex = 0
        TxtStcut.Value = 0
        TxtCuttype.Text = ""
        TxtCosttype.Text = ""
        TxtStquan.Value = 1
        TxtCutquan.Value = 0
        TxtStcost.Value = 0
        ' If this changes the price type index, SelectedIndexChanged calls ShowStprice. Because
        ' TxtStcode was already cleared above, that call exits without a lookup.
        ComboStpricetype.SelectedIndex = 0
        TxtStprice.Value = 0
        TxtSumstprice.Value = 0
        TxtSumstcost.Value = 0
        TxtIncomecode.Text = ""
        TxtSaleday.DateTime = Date.Now
        TxtStcode.Focus()
    End Sub

    ''' <summary>
    ''' Opens the code search dialog modally, and once it returns looks up whatever code is in
    ''' myFormParameterStrA. An empty value leaves the boxes unchanged.
    ''' </summary>
    Private Sub BtnSeekStcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekStcode.Click
        Dim FrmSeek As New Frm_seekstcode
        FrmSeek.Location = New System.Drawing.Point(159, 101)
        FrmSeek.ShowDialog(Me)
        Call ShowStcode(myFormParameterStrA)
        TxtStcode.Focus()
    End Sub

    ''' <summary>
    ''' Fills the inputs for SeekCode using the variant currently in TxtStitem, and falls back to
    ''' variant 1 if that variant is not found. The price column is chosen by the first letter of
    ''' the price type, PriceA to PriceE; any other letter keeps the previous price. When neither
    ''' query finds a row the boxes stay as they were, but CalculateCost still runs.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String)
        '[Load in form detail]
        Dim sqlSelect As String
        Dim sdr As OleDb.OleDbDataReader
        Dim scmd As New OleDb.OleDbCommand
        Try
            If (SeekCode.Length = 0) Then Exit Sub
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlSelect = "Select * From View_stcode Where Stcode=?"
            ' The variant number is concatenated into the SQL text, so only the code is bound to
            ' the ? placeholder.
            sqlSelect = sqlSelect & " And Stitem=" & (TxtStitem.Value)
            With scmd
                .CommandType = CommandType.Text
                .CommandText = sqlSelect
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                sdr = .ExecuteReader
            End With
            Call sdr.Read()
            If sdr.HasRows = True Then
                TxtStcode.Text = sdr("Stcode")
                TxtStdes.Text = sdr("Stdes")
                TxtStitem.Text = sdr("Stitem")
                TxtStcount.Text = sdr("Stcount")
                ComboCutlocation.SelectedIndex = 0
                TxtStcut.Value = sdr("Stcut")
                TxtCuttype.Text = sdr("Cuttype")
                TxtCosttype.Text = sdr("Costtype")
                ' Cutquan is seeded from the item's Stquan, but CalculateCost, called at the end,
                ' recomputes it as TxtStquan times TxtStcut.
                TxtCutquan.Value = sdr("Stquan")
                If Mid(ComboStpricetype.Text, 1, 1) = "A" Then
                    TxtStprice.Value = sdr("PriceA")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "B" Then
                    TxtStprice.Value = sdr("PriceB")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "C" Then
                    TxtStprice.Value = sdr("PriceC")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "D" Then
                    TxtStprice.Value = sdr("PriceD")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "E" Then
                    TxtStprice.Value = sdr("PriceE")
                End If
                ' The total price equals the unit price at this point. CalculateCost later
                ' multiplies it by the quantity; for example, a price of 50 with quantity 3 gives
                ' 150.
                TxtSumstprice.Value = TxtStprice.Value
                TxtIncomecode.Text = sdr("Incomecode")
                sdr.Close()
            Else
                ' The first reader must be closed before the same command and connection run the
                ' fallback query.
                sdr.Close()
                sqlSelect = "Select * From View_stcode Where Stcode=?"
                sqlSelect = sqlSelect & " And Stitem=1"
                With scmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlSelect
                    .Connection = myConn
                    ' Parameters are cleared because the command still holds the code parameter
                    ' from the first query.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", SeekCode)
                    sdr = .ExecuteReader
                End With
                Call sdr.Read()
                If sdr.HasRows = True Then
                    TxtStcode.Text = sdr("Stcode")
                    TxtStdes.Text = sdr("Stdes")
                    TxtStitem.Text = sdr("Stitem")
                    TxtStcount.Text = sdr("Stcount")
                    ComboCutlocation.SelectedIndex = 0
                    TxtStcut.Value = sdr("Stcut")
                    TxtCuttype.Text = sdr("Cuttype")
                    TxtCosttype.Text = sdr("Costtype")
                    TxtCutquan.Value = sdr("Stquan")
                    If Mid(ComboStpricetype.Text, 1, 1) = "A" Then
                        TxtStprice.Value = sdr("PriceA")
                    ElseIf Mid(ComboStpricetype.Text, 1, 1) = "B" Then
                        TxtStprice.Value = sdr("PriceB")
                    ElseIf Mid(ComboStpricetype.Text, 1, 1) = "C" Then
                        TxtStprice.Value = sdr("PriceC")
                    ElseIf Mid(ComboStpricetype.Text, 1, 1) = "D" Then
                        TxtStprice.Value = sdr("PriceD")
                    ElseIf Mid(ComboStpricetype.Text, 1, 1) = "E" Then
                        TxtStprice.Value = sdr("PriceE")
                    End If
                    TxtSumstprice.Value = TxtStprice.Value
                    TxtIncomecode.Text = sdr("Incomecode")
                    sdr.Close()
                End If
            End If
            ' CalculateCost closes and reopens myConn itself when it needs a cost lookup, so the
            ' connection is closed here only afterwards.
            Call CalculateCost()
            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a missing column or a value a box cannot take, is reported and
            ' the connection is closed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Derives the cut quantity, unit cost and both totals from the boxes. mChkLoop is False while
    ''' this runs and is set back to True in Finally, even after an error. For example, Stquan 3,
    ''' Stcut 2, cost type 1 and Stdcost 10 give Cutquan 6, Stcost 20 and Sumstcost 60.
    ''' </summary>
    Private Sub CalculateCost()
        Dim sqlSelect, mStatuscost As String
        Dim sdr As OleDb.OleDbDataReader
        Dim scmd As New OleDb.OleDbCommand
        Try
            mChkLoop = False
            '--Cut quan
            TxtCutquan.Value = TxtStquan.Value * TxtStcut.Value
            '--Cost
            If TxtStquan.Value > 0 Then
                ' When the quantity is 0 or less, the unit cost is left as it was, although the
                ' totals below are still recomputed.
                mStatuscost = Mid(TxtCosttype.Text, 1, 1)
                ' Cost is looked up only for cut types starting with Y; any other cut type sets
                ' the cost to 0. The first letter of Costtype picks the method: 1 reads Stdcost, 2
                ' averages receipts, and 3 gives 0. Any other letter keeps the current cost.
                If Mid(TxtCuttype.Text, 1, 1) = "Y" Then
                    If (mStatuscost = "1") Then
                        sqlSelect = "Select  *  From View_stcode  Where  Stcode=?"
                        sqlSelect = sqlSelect & " And Stitem=" & (TxtStitem.Value)
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With scmd
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", TxtStcode.Text)
                            sdr = .ExecuteReader
                        End With
                        Call sdr.Read()
                        If (sdr.HasRows = True) Then
                            Try
                                ' If Stdcost cannot be multiplied, for example because it is null,
                                ' the cost falls back to 0.
                                TxtStcost.Value = TxtStcut.Value * sdr("Stdcost")
                            Catch
                                TxtStcost.Value = 0
                            End Try
                        End If
                        sdr.Close()
                    End If

                    If (mStatuscost = "2") Then
                        ' The average unit cost is the total received Amount over the total
                        ' Addquan for the code, between myDatebegin and the TxtDays date. For
                        ' example, 200 over 40 units gives 5, and times Stcut 2 gives a cost of
                        ' 10. An aggregate with no matching receipts still returns one row with a
                        ' null Costs, which the inner Catch turns into 0.
                        sqlSelect = "Select (Sum(Amount)/Sum(Addquan) ) as Costs " & _
                                        " From View_recvst Where Stcode=?"
                        ' The dates are formatted into the SQL text by SeekDate rather than passed
                        ' as parameters.
                        sqlSelect = sqlSelect & " And Days Between " & SeekDate(myDatebegin) & _
                                          " And " & SeekDate(TxtDays.DateTime.Date)
                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With
                        With scmd
                            .CommandType = CommandType.Text
                            .CommandText = sqlSelect
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("?", TxtStcode.Text)
                            sdr = .ExecuteReader
                        End With
                        Call sdr.Read()
                        If (sdr.HasRows = True) Then
                            Try
                                TxtStcost.Value = TxtStcut.Value * sdr("Costs")
                            Catch
                                TxtStcost.Value = 0
                            End Try
                        End If
                        sdr.Close()
                    End If

                    If (mStatuscost = "3") Then
                        TxtStcost.Value = 0
                    End If
                Else
                    TxtStcost.Value = 0
                End If
            End If
            '--SumCost
            TxtSumstcost.Value = TxtStcost.Value * TxtStquan.Value
            '--SumPrice
            TxtSumstprice.Value = TxtStprice.Value * TxtStquan.Value
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box, even unchanged, reruns the lookup and overwrites the variant, price
    ''' and cost boxes.
    ''' </summary>
    Private Sub TxtStcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStcode.Leave
        Call ShowStcode(TxtStcode.Text)
    End Sub

    Private Sub TxtStquan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStquan.Leave
        ' Leaving the quantity box refreshes the cut quantity, the cost and both totals.
        Call CalculateCost()
    End Sub

    Private Sub ComboStpricetype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStpricetype.SelectedIndexChanged
        ' A new price type reloads the price for the code already entered.
        Call ShowStprice(TxtStcode.Text)
    End Sub

    ''' <summary>
    ''' Reloads the price for SeekCode and the current variant, then passes to CalculateCost. When
    ''' the pair is not found, nothing changes apart from that recalculation.
    ''' </summary>
    Private Sub ShowStprice(ByVal SeekCode As String)
        '[Load in form detail]
        Dim sqlSelect As String
        Dim sdr As OleDb.OleDbDataReader
        Dim scmd As New OleDb.OleDbCommand
        Try
            If (SeekCode.Length = 0) Then Exit Sub
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The code and the variant currently shown are both matched here.
            sqlSelect = "Select * From View_stcode Where Stcode=?"
            sqlSelect = sqlSelect & " And Stitem=?"
            With scmd
                .CommandType = CommandType.Text
                .CommandText = sqlSelect
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                .Parameters.AddWithValue("?", TxtStitem.Value)
                sdr = .ExecuteReader
            End With
            Call sdr.Read()
            If sdr.HasRows = True Then
                '--Cut quan
                TxtCutquan.Value = sdr("Stquan") * TxtStquan.Value
                '--Select Price
                If Mid(ComboStpricetype.Text, 1, 1) = "A" Then
                    TxtStprice.Value = sdr("PriceA")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "B" Then
                    TxtStprice.Value = sdr("PriceB")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "C" Then
                    TxtStprice.Value = sdr("PriceC")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "D" Then
                    TxtStprice.Value = sdr("PriceD")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "E" Then
                    TxtStprice.Value = sdr("PriceE")
                End If
                '--Sum price
                TxtSumstprice.Value = TxtStprice.Value * TxtStquan.Value
                TxtIncomecode.Text = sdr("Incomecode")
                sdr.Close()
            End If
            Call CalculateCost()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The search dialog receives the current code and description in its labels. Its choice is
    ''' then read from myFormParameterStrA, and focus moves to TxtStitem.
    ''' </summary>
    Private Sub BtnSeekStcount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekStcount.Click
        Dim FrmSeek As New Frm_seekstcount
        FrmSeek.Location = New System.Drawing.Point(159, 101)
        FrmSeek.LabelStcode.Text = TxtStcode.Text
        FrmSeek.LabelStdes.Text = TxtStdes.Text
        FrmSeek.ShowDialog(Me)
        Call ShowStcount(myFormParameterStrA)
        TxtStitem.Focus()
    End Sub

    Private Sub TxtStitem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStitem.Leave
        ' TxtStitem.Value is converted to text for ShowStcount, which turns it back into a number
        ' with CDec.
        Call ShowStcount(TxtStitem.Value)
    End Sub

    ''' <summary>
    ''' Loads variant SeekCode of the item in TxtStcode. Unlike ShowStcode, it fills the count box
    ''' from Usecount, leaves the code, description, cut type and cost type untouched, and has no
    ''' fallback to variant 1. A non-numeric SeekCode makes CDec throw, and the Catch reports it.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        '[Load in form detail]
        Dim sqlSelect As String
        Dim sdr As OleDb.OleDbDataReader
        Dim scmd As New OleDb.OleDbCommand
        Try
            If (SeekCode.Length = 0) Then Exit Sub
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlSelect = "Select * From View_stcode Where Stcode=? "
            sqlSelect = sqlSelect & " And Stitem=?"
            With scmd
                .CommandType = CommandType.Text
                .CommandText = sqlSelect
                .Connection = myConn
                .Parameters.AddWithValue("?", TxtStcode.Text)
                .Parameters.AddWithValue("?", CDec(SeekCode))
                sdr = .ExecuteReader
            End With
            Call sdr.Read()
            If sdr.HasRows = True Then
                TxtStitem.Text = sdr("Stitem")
                TxtStcount.Text = sdr("Usecount")
                ComboCutlocation.SelectedIndex = 0
                TxtStcut.Value = sdr("Stcut")
                TxtCutquan.Value = sdr("Stquan")
                If Mid(ComboStpricetype.Text, 1, 1) = "A" Then
                    TxtStprice.Value = sdr("PriceA")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "B" Then
                    TxtStprice.Value = sdr("PriceB")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "C" Then
                    TxtStprice.Value = sdr("PriceC")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "D" Then
                    TxtStprice.Value = sdr("PriceD")
                ElseIf Mid(ComboStpricetype.Text, 1, 1) = "E" Then
                    TxtStprice.Value = sdr("PriceE")
                End If
                ' The total price is set to the unit price here; CalculateCost then scales it by
                ' the quantity.
                TxtSumstprice.Value = TxtStprice.Value
                TxtIncomecode.Text = sdr("Incomecode")
                sdr.Close()
            End If
            Call CalculateCost()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' On close, the shared myFormParameterStrC is cleared and the form's two temporary connections
    ''' are closed.
    ''' </summary>
    Private Sub Frm_sale_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myFormParameterStrC = ""
        mTempGuestConn.Close()
        mTempStConn.Close()
    End Sub

    ''' <summary>
    ''' Double-clicking a grid row and pressing the remove button both run the same Referst routine.
    ''' </summary>
    Private Sub GridViewSt_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewSt.DoubleClick
        Call Referst()
    End Sub

    Private Sub BtnRemoveSaleitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveSaleitem.Click
        Call Referst()
    End Sub
End Class
