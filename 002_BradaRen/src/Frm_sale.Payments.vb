' Handles the sale form's stock-row editing, its deposit and payment grids, the due date for
' credit sales and the reloading of sale documents. When a time or amount cell changes in the
' deposit grid (GridViewRecvDiposit) or the payment grid (GridViewRecvPay), the handler finds the
' Roundcode row whose Roundbegin to Roundchkend range contains the row's Timepay value. If no
' range matches, it falls back to the second Roundcode row read. It writes that code into the row
' and then calls CalAmount. Every query first closes and reopens the shared connection
' myModule.myConn, and the grid and combo handlers do nothing unless mChkLoop is True. The lookup
' dialogs return their choice through the shared myFormParameterStrA.
Imports System.Data.OleDb

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies every field of the focused GridViewSt row into the matching editors. Each cell must
    ''' hold a value its conversion accepts, because CStr, CDec and CDate raise InvalidCastException
    ''' on a DBNull cell.
    ''' </summary>
    Private Sub Referst()

        Me.ComboRoomcodest.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Roomcode"))
        Me.TxtItem.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Item"))
        Me.TxtStcode.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Stcode"))
        Me.TxtStdes.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Stdes"))
        Me.TxtStitem.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Stitem"))
        Me.TxtStcount.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Stcount"))
        Me.ComboCutlocation.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Cutlocation"))
        Me.TxtStcut.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Stcut"))
        Me.TxtCuttype.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Cuttype"))
        Me.TxtCosttype.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Costtype"))
        Me.TxtStquan.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Stquan"))
        Me.TxtCutquan.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Cutquan"))
        Me.TxtStcost.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Stcost"))
        Me.ComboStpricetype.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Stpricetype"))
        Me.TxtStprice.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Stprice"))
        Me.TxtSumstcost.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Sumstcost"))
        Me.TxtSumstprice.Value = CDec(Me.GridViewSt.GetFocusedRowCellValue("Sumstprice"))
        Me.TxtIncomecode.Text = CStr(Me.GridViewSt.GetFocusedRowCellValue("Incomecode"))

        Me.TxtSaleday.DateTime = CDate(Me.GridViewSt.GetFocusedRowCellValue("Saleday"))


        ' Puts the cursor back on the stock code, so editing the loaded row starts at its first
        ' key field.
        Me.TxtStcode.Focus()

    End Sub


    ''' <summary>
    ''' Keeps the deposit row's Roundcode in step with its Timepay whenever Timepay or Paymoney is
    ''' edited, and then recalculates totals through CalAmount. Edits made while mChkLoop is False
    ''' are ignored.
    ''' </summary>
    Private Sub GridViewRecvDiposit_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewRecvDiposit.CellValueChanged
        If mChkLoop = True Then
            ' Uses e.Value here because the edited cell is Timepay itself.
            If e.Column.Name = "Timepay" Then
                Dim myAdapter As New OleDb.OleDbCommand
                Dim mHave As String = "N"
                Dim myReader As OleDb.OleDbDataReader
                Dim strExec As String
                Dim strRoundcode As String

                ' The shared connection is closed before its ConnectionString is set, because
                ' OleDbConnection refuses to change the string while open. Any reader still open
                ' on it from another method is ended here.
                If myModule.myConn.State = ConnectionState.Open Then myModule.myConn.Close()
                myModule.myConn.ConnectionString = myModule.myStrConn
                myModule.myConn.Open()
                ' The ? is a positional OleDb parameter, and BETWEEN includes both ends. For
                ' example, a Timepay of 10 matches a row with Roundbegin 8 and Roundchkend 10.
                strExec = "Select * From Roundcode Where ? Between Roundbegin  " & _
                                            " And Roundchkend "
                With myAdapter
                    .CommandType = CommandType.Text
                    .CommandText = strExec
                    .Connection = myModule.myConn
                    ' Concatenating with "" turns a Nothing or DBNull value into an empty string,
                    ' so the parameter is always bound as text.
                    .Parameters.AddWithValue("?", "" & e.Value)
                End With
                myReader = myAdapter.ExecuteReader
                With myReader
                    ' Only the first matching row is used, so when several ranges contain the
                    ' value, the row the database returns first wins. The result of Read is not
                    ' checked; HasRows decides instead.
                    .Read()
                    If .HasRows Then
                        strRoundcode = CType(myReader("Roundcode"), String)

                        Me.GridViewRecvDiposit.SetFocusedRowCellValue(Me.GridViewRecvDiposit.Columns("Roundcode"), myReader("Roundcode"))
                        mHave = "Y"
                    End If
                    .Close()
                End With

                ' No range contained the value, so the code falls back to a fixed row of the
                ' Roundcode table.
                If mHave = "N" Then
                    Dim xCount As Integer = 0
                    Dim MxRoundcode As String = ""

                    strExec = "Select * From Roundcode"
                    With myAdapter
                        .CommandType = CommandType.Text
                        .CommandText = strExec
                        .Connection = myModule.myConn
                        ' The command object is reused, so the earlier ? parameter must be
                        ' removed, since this query has no placeholder.
                        .Parameters.Clear()
                    End With
                    myReader = myAdapter.ExecuteReader
                    With myReader
                        While myReader.Read
                            xCount = xCount + 1
                            ' Keeps only the second row in the order the unordered query returns.
                            ' With fewer than two rows, or a null code, MxRoundcode stays "" and
                            ' the cell is set to an empty string.
                            If xCount = 2 Then
                                If Not IsDBNull(myReader("Roundcode")) = True Then MxRoundcode = CType(myReader("Roundcode"), String)
                            End If
                        End While
                        Me.GridViewRecvDiposit.SetFocusedRowCellValue(Me.GridViewRecvDiposit.Columns("Roundcode"), MxRoundcode)
                        .Close()
                    End With

                End If

                ' Runs after Roundcode is written, so the recalculation sees the updated row.
                CalAmount()

            End If

            ' Same lookup as for Timepay, but the edited cell is Paymoney, so the time is read
            ' from the focused row's Timepay cell.
            If e.Column.Name = "Paymoney" Then
                Dim myAdapter As New OleDb.OleDbCommand
                Dim mHave As String = "N"
                Dim myReader As OleDb.OleDbDataReader
                Dim strExec As String
                Dim strRoundcode As String

                If myModule.myConn.State = ConnectionState.Open Then myModule.myConn.Close()
                myModule.myConn.ConnectionString = myModule.myStrConn
                myModule.myConn.Open()
                strExec = "Select * From Roundcode Where ? Between Roundbegin  " & _
                                            " And Roundchkend "
                With myAdapter
                    .CommandType = CommandType.Text
                    .CommandText = strExec
                    .Connection = myModule.myConn
                    .Parameters.AddWithValue("?", "" & Me.GridViewRecvDiposit.GetFocusedRowCellValue("Timepay"))
                End With
                myReader = myAdapter.ExecuteReader
                With myReader
                    .Read()
                    If .HasRows Then
                        strRoundcode = CType(myReader("Roundcode"), String)

                        Me.GridViewRecvDiposit.SetFocusedRowCellValue(Me.GridViewRecvDiposit.Columns("Roundcode"), myReader("Roundcode"))
                        mHave = "Y"
                    End If
                    .Close()
                End With

                If mHave = "N" Then
                    Dim xCount As Integer = 0
                    Dim MxRoundcode As String = ""

                    strExec = "Select * From Roundcode"
                    With myAdapter
                        .CommandType = CommandType.Text
                        .CommandText = strExec
                        .Connection = myModule.myConn
                        .Parameters.Clear()
                    End With
                    myReader = myAdapter.ExecuteReader
                    With myReader
                        While myReader.Read
                            xCount = xCount + 1
                            If xCount = 2 Then
                                If Not IsDBNull(myReader("Roundcode")) = True Then MxRoundcode = CType(myReader("Roundcode"), String)
                            End If
                        End While
                        Me.GridViewRecvDiposit.SetFocusedRowCellValue(Me.GridViewRecvDiposit.Columns("Roundcode"), MxRoundcode)
                        .Close()
                    End With

                End If

                CalAmount()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the person lookup dialog modally. A non-empty myFormParameterStrA afterwards means a
    ''' person was chosen, and it is written to the deposit row's Userpay cell.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        Dim myFrom As New Frm_seekpersoncode
        myFrom.Location = New Point(159, 101)

        myFrom.ShowDialog(Me)

        If myFormParameterStrA.Length > 0 Then
            Me.GridViewRecvDiposit.SetFocusedRowCellValue(Me.GridViewRecvDiposit.Columns("Userpay"), myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Same person lookup as above, but the result goes to the payment grid's Userpay cell.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim myFrom As New Frm_seekpersoncode
        myFrom.Location = New Point(159, 101)

        myFrom.ShowDialog(Me)

        If myFormParameterStrA.Length > 0 Then
            Me.GridViewRecvPay.SetFocusedRowCellValue(Me.GridViewRecvPay.Columns("Userpay"), myFormParameterStrA)
        End If

    End Sub

    ''' <summary>
    ''' Payment-grid version of the deposit handler. Columns are matched by their Name (PayTimepay,
    ''' PayPaymoney), while values are read by field name, so both branches read the field Timepay.
    ''' </summary>
    Private Sub GridViewRecvPay_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewRecvPay.CellValueChanged

        If mChkLoop = False Then Exit Sub
        If e.Column.Name = "PayTimepay" Then
            Dim myAdapter As New OleDb.OleDbCommand
            Dim mHave As String = "N"
            Dim myReader As OleDb.OleDbDataReader
            Dim strExec As String
            Dim strRoundcode As String

            If myModule.myConn.State = ConnectionState.Open Then myModule.myConn.Close()
            myModule.myConn.ConnectionString = myModule.myStrConn
            myModule.myConn.Open()
            strExec = "Select * From Roundcode Where ? Between Roundbegin  " & _
                                        " And Roundchkend "
            With myAdapter
                .CommandType = CommandType.Text
                .CommandText = strExec
                .Connection = myModule.myConn
                ' Reads Timepay from the focused row rather than from e.Value. This works for both
                ' branches because CellValueChanged fires after the edit is stored in the row.
                .Parameters.AddWithValue("?", "" & Me.GridViewRecvPay.GetFocusedRowCellValue("Timepay"))
            End With
            myReader = myAdapter.ExecuteReader
            With myReader
                .Read()
                If .HasRows Then
                    strRoundcode = CType(myReader("Roundcode"), String)

                    Me.GridViewRecvPay.SetFocusedRowCellValue(Me.GridViewRecvPay.Columns("Roundcode"), myReader("Roundcode"))
                    mHave = "Y"
                End If
                .Close()
            End With

            ' Fallback as in the deposit grid: the second row returned, or an empty string if
            ' there is no such row.
            If mHave = "N" Then
                Dim xCount As Integer = 0
                Dim MxRoundcode As String = ""

                strExec = "Select * From Roundcode"
                With myAdapter
                    .CommandType = CommandType.Text
                    .CommandText = strExec
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                End With
                myReader = myAdapter.ExecuteReader
                With myReader
                    While myReader.Read
                        xCount = xCount + 1
                        If xCount = 2 Then
                            If Not IsDBNull(myReader("Roundcode")) = True Then MxRoundcode = CType(myReader("Roundcode"), String)
                        End If
                    End While
                    Me.GridViewRecvPay.SetFocusedRowCellValue(Me.GridViewRecvPay.Columns("Roundcode"), MxRoundcode)
                    .Close()
                End With

            End If

            ' Totals are recalculated only after Roundcode has been written.
            CalAmount()


        End If

        ' An amount change repeats the same Roundcode lookup from the row's current Timepay, so
        ' the amount is totalled under the correct code.
        If e.Column.Name = "PayPaymoney" Then
            Dim myAdapter As New OleDb.OleDbCommand
            Dim mHave As String = "N"
            Dim myReader As OleDb.OleDbDataReader
            Dim strExec As String
            Dim strRoundcode As String

            If myModule.myConn.State = ConnectionState.Open Then myModule.myConn.Close()
            myModule.myConn.ConnectionString = myModule.myStrConn
            myModule.myConn.Open()
            strExec = "Select * From Roundcode Where ? Between Roundbegin  " & _
                                        " And Roundchkend "
            With myAdapter
                .CommandType = CommandType.Text
                .CommandText = strExec
                .Connection = myModule.myConn
                .Parameters.AddWithValue("?", "" & Me.GridViewRecvPay.GetFocusedRowCellValue("Timepay"))
            End With
            myReader = myAdapter.ExecuteReader
            With myReader
                .Read()
                If .HasRows Then
                    strRoundcode = CType(myReader("Roundcode"), String)

                    Me.GridViewRecvPay.SetFocusedRowCellValue(Me.GridViewRecvPay.Columns("Roundcode"), myReader("Roundcode"))
                    mHave = "Y"
                End If
                .Close()
            End With

            If mHave = "N" Then
                Dim xCount As Integer = 0
                Dim MxRoundcode As String = ""

                strExec = "Select * From Roundcode"
                With myAdapter
                    .CommandType = CommandType.Text
                    .CommandText = strExec
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                End With
                myReader = myAdapter.ExecuteReader
                With myReader
                    While myReader.Read
                        xCount = xCount + 1
                        If xCount = 2 Then
                            If Not IsDBNull(myReader("Roundcode")) = True Then MxRoundcode = CType(myReader("Roundcode"), String)
                        End If
                    End While
                    Me.GridViewRecvPay.SetFocusedRowCellValue(Me.GridViewRecvPay.Columns("Roundcode"), MxRoundcode)
                    .Close()
                End With

            End If

            CalAmount()


        End If


    End Sub

    ''' <summary>
    ''' When the sale type text starts with "2", sets the due date TxtDateline to the document date
    ''' plus the customer's Arcreditday. For example, 30 credit days put the due date 30 days after
    ''' TxtDays, with the time of day dropped by .Date.
    ''' </summary>
    Private Sub ComboSaletype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSaletype.SelectedIndexChanged

        If mChkLoop = False Then Exit Sub

        If Mid(Me.ComboSaletype.Text, 1, 1) = "2" Then
            Dim myAdapter As New OleDb.OleDbCommand
            Dim myReader As OleDb.OleDbDataReader
            Dim strExec As String
            Dim mcreditday As Integer

            If myModule.myConn.State = ConnectionState.Open Then myModule.myConn.Close()
            myModule.myConn.ConnectionString = myModule.myStrConn
            myModule.myConn.Open()
            strExec = "Select * From Arcode Where Arcode=? "
            With myAdapter
                .CommandType = CommandType.Text
                .CommandText = strExec
                .Connection = myModule.myConn
                ' The customer code is taken from TxtArcode as it stands, so it must be filled in
                ' before the sale type is chosen for the lookup to find a row.
                .Parameters.AddWithValue("?", Me.TxtArcode.Text)
            End With
            myReader = myAdapter.ExecuteReader
            With myReader
                .Read()
                ' AndAlso reads Arcreditday only when a row exists. With no customer row, or a
                ' null credit-day value, TxtDateline keeps its previous value.
                If .HasRows AndAlso Not IsDBNull(myReader("Arcreditday")) Then
                    mcreditday = CType(myReader("Arcreditday"), Integer)

                    Me.TxtDateline.DateTime = DateAdd(DateInterval.Day, mcreditday, Me.TxtDays.DateTime.Date)


                End If
                .Close()
            End With

        End If

    End Sub

    ''' <summary>
    ''' Both the deposit and the payment buttons switch to TabPage2, where the grids are edited.
    ''' </summary>
    Private Sub BtnAdddipsit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdddipsit.Click
        Me.TabControl.SelectedTab = Me.TabPage2
    End Sub

    Private Sub BtnAddPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPay.Click
        Me.TabControl.SelectedTab = Me.TabPage2
    End Sub

    ''' <summary>
    ''' Opens the sale search dialog and then loads the document whose number the dialog left in
    ''' myFormParameterStrA. ShowDocno is called even if the dialog was closed without choosing
    ''' anything.
    ''' </summary>
    Private Sub BtnSeekDoc_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeekDoc.Click
        Dim myFrom As New Frm_seeksale
        myFrom.Location = New Point(159, 101)

        myFrom.ShowDialog(Me)

        Me.ShowDocno(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Leaving the document number reloads that document only while TxtTaxdoc is blank, so a form
    ''' that already shows a tax document is not overwritten.
    ''' </summary>
    Private Sub TxtDocno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        If Trim(Me.TxtTaxdoc.Text).Length = 0 Then Me.ShowDocno(Me.TxtDocno.Text)
    End Sub

End Class
