' Maintains a goods-receipt document on this form: it loads a header row and its detail rows,
' looks up stock items, item units and supplier details, and recalculates line and document
' totals. A single shared connection, myConn, is closed if open, reopened from myStrConn and
' closed again by every loader. The lookup buttons open a search dialog, then read the chosen code
' from myFormParameterStrA. Edits to grid cells feed CellValueChanged, which runs CalAmount for
' the focused row and then CalTax for the totals. mChkLoop lets that handler be switched off while
' the code writes cells itself.
Imports System.Data.OleDb

Partial Public Class Frm_recvst
    Inherits System.Windows.Forms.Form

#Region "ShowData"
    ''' <summary>
    ''' Fills the header controls and binds the detail grid for one document number, and switches
    ''' the caption to edit mode. An empty code, or a number with no header row, leaves the form as
    ''' it was.
    ''' </summary>
    Private Sub ShowRecvst(ByVal SeekCode As String)

        Dim myCmd As New OleDbCommand
        Dim myReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            ' The connection is shared by all loaders, so it is reset before reuse in case an
            ' earlier call left it open.
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mySql As String = "Select * From Recvsthead Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' OleDb binds "?" placeholders by position, not by name, so the order of
                ' AddWithValue calls is what counts.
                .Parameters.AddWithValue("@Docno", SeekCode)
                myReader = .ExecuteReader
            End With
            'Reader
            myReader.Read()
            If myReader.HasRows Then
                ' SaveData later reads this caption through ChkMode to choose between adding and
                ' editing.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtDocno.Text = myReader.Item("Docno")
                TxtRefdoc.Text = myReader.Item("Refdoc")
                TxtTimes.Text = myReader.Item("Times")
                TxtDays.DateTime = myReader.Item("Days")
                TxtApcode.Text = myReader.Item("Apcode")
                TxtApname.Text = myReader.Item("Apname")
                TxtApaddr1.Text = myReader.Item("Apaddr1")
                TxtApaddr2.Text = myReader.Item("Apaddr2")
                TxtAptel.Text = myReader.Item("Aptel")
                TxtApfax.Text = myReader.Item("Apfax")
                ' The stored type codes start at 1 and the combo indexes start at 0, so code 1
                ' selects the first item.
                ComboRecvtype.SelectedIndex = Int(myReader.Item("Recvtype")) - 1
                ComboTaxtype.SelectedIndex = Int(myReader.Item("Taxtype")) - 1
                TxtTaxrate.Value = myReader.Item("Taxrate")
                TxtTotalamount.Value = myReader.Item("Totalamount")
                TxtReducepercent.Value = myReader.Item("Reducepercent")
                TxtTotalreduce.Value = myReader.Item("Totalreduce")
                TxtTotalall.Value = myReader.Item("Totalall")
                TxtTotaltrade.Value = myReader.Item("Totaltrade")
                TxtTotaltax.Value = myReader.Item("Totaltax")
                TxtComments.Text = myReader.Item("Comments")
                ' The reader must be closed before the adapter runs another query on the same
                ' connection.
                myReader.Close()
                mySql = "Select * From Recvstdetail Where Docno=?"
                Dim myDa As New OleDbDataAdapter(mySql, myConn)
                myDa.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                Dim myDs As New DataSet
                myDa.Fill(myDs, "Recvstdetail")
                GridControl.DataSource = myDs.Tables("Recvstdetail")
            End If
            myReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "ControlDetail"
    ''' <summary>
    ''' Recalculates the focused row whenever one of the priced columns changes. Nothing happens
    ''' while mChkLoop is False.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If mChkLoop = True Then
            If e.Column.Name = "Stcode" Then
                Dim painame As String = e.Value.ToString()
                ' Fills the item's details into the row, including Quan 1, before amounts are
                ' recalculated.
                ShowStcode(painame)
                CalAmount()
                CalTax()
            End If
            If e.Column.Name = "Quan" Then
                Dim myQuan As Decimal
                Dim myStcut As Decimal
                Dim myTotal As Decimal
                myStcut = CDec(GridView.GetFocusedRowCellValue("Stcut").ToString())
                myQuan = CDec(GridView.GetFocusedRowCellValue("Quan").ToString())

                ' Quantity in base units: Quan 3 with Stcut 12 gives Addquan 36.
                myTotal = myQuan * myStcut
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), myTotal)
                CalAmount()
                CalTax()
            End If
            If e.Column.Name = "Cost" Then
                CalAmount()
                CalTax()
            End If
            If e.Column.Name = "Reduceitempercent" Then
                Dim myReduceitempercent As Decimal
                Dim myReduce As Decimal
                Dim mySumcost As Decimal
                myReduceitempercent = CDec(GridView.GetFocusedRowCellValue("Reduceitempercent").ToString())
                mySumcost = CDec(GridView.GetFocusedRowCellValue("Sumcost").ToString())

                ' Line discount from a percentage: Sumcost 500 at 10 gives Reduceitem 50, and that
                ' write then reaches the Reduceitem branch below.
                myReduce = (mySumcost * myReduceitempercent) / 100
                GridView.SetFocusedRowCellValue(GridView.Columns("Reduceitem"), myReduce)
                CalAmount()
                CalTax()
            End If
            If e.Column.Name = "Reduceitem" Then
                CalAmount()
                CalTax()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the focused row: Addquan = Quan × Stcut, Sumcost = Quan × Cost, Amount = Sumcost
    ''' − Reduceitem. For example, Quan 4, Cost 25 and Reduceitem 10 give Sumcost 100 and Amount 90.
    ''' Summaries are refreshed afterwards so CalTax sees the new column totals.
    ''' </summary>
    Private Sub CalAmount()
        Try
            Dim myAdd As Decimal
            Dim myQuan As Decimal
            Dim myStcut As Decimal
            Dim mySum As Decimal
            Dim myCost As Decimal
            Dim myReduceitem As Decimal
            'QuanxStcut
            myQuan = CDec(GridView.GetFocusedRowCellValue("Quan").ToString())
            myCost = CDec(GridView.GetFocusedRowCellValue("Cost").ToString())
            myStcut = CDec(GridView.GetFocusedRowCellValue("Stcut").ToString())
            myAdd = myQuan * myStcut
            GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), myAdd)
            mySum = myQuan * myCost
            GridView.SetFocusedRowCellValue(GridView.Columns("Sumcost"), mySum)
            ' With mChkLoop False, any CellValueChanged raised by the Amount write is ignored by
            ' the handler.
            mChkLoop = False
            myReduceitem = CDec(GridView.GetFocusedRowCellValue("Reduceitem").ToString())
            myAdd = mySum - myReduceitem
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), myAdd)
            mChkLoop = True
            GridView.UpdateTotalSummary()
        Catch ex As Exception
            ' Restores the flag so that a failure partway through does not leave the grid handler
            ' switched off.
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Derives the document totals from the Amount column summary and the header discount, using
    ''' the first character of the tax-type text. Any exception is discarded, and other type codes
    ''' leave the totals untouched.
    ''' </summary>
    Private Sub CalTax()
        Try
            GridView.UpdateTotalSummary()
            Dim mySumcost As Decimal = CDec(Sumcost.SummaryItem.SummaryValue)
            Dim myReduceitem2 As Decimal = CDec(Reduceitem.SummaryItem.SummaryValue)
            TxtTotalamount.Value = CDec(Amount.SummaryItem.SummaryValue)

            ' Type 1, prices include tax: amount 1070, discount 0 and rate 7 give tax 1070×7/107 =
            ' 70 and trade value 1000.
            If Mid(ComboTaxtype.Text, 1, 1) = "1" Then
                TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
            End If

            ' Type 2, tax is added on top: trade value 1000 at rate 7 gives tax 70 and a total of
            ' 1070.
            If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                TxtTotaltrade.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / (100)
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
            End If

            ' Type 3 carries no tax, so the trade value equals the total.
            If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                TxtTotalall.Value = TxtTotalamount.Value - TxtTotalreduce.Value
                TxtTotaltrade.Value = TxtTotalall.Value
                TxtTotaltax.Value = 0
            End If
        Catch
        End Try
    End Sub

    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        CalTax()
    End Sub
    Private Sub TxtReducepercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReducepercent.Leave
        ' Document discount from a percentage: amount 1000 at 5 gives 50, and the totals are then
        ' recomputed.
        TxtTotalreduce.Value = (TxtTotalamount.Value * TxtReducepercent.Value) / 100
        CalTax()
    End Sub
    Private Sub TxtTaxrate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalTax()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTax()
    End Sub

    ''' <summary>
    ''' Picks a stock code through the search dialog and fills the row. Writing Stcode afterwards
    ''' raises CellValueChanged, which repeats the lookup and recalculates amounts. An empty result
    ''' leaves the cell alone.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit2_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit2.ButtonClick
        Dim frm As New Frm_seekstcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ShowStcode(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Copies the item's description, unit and count data into the focused row, starting at
    ''' quantity 1, so Addquan equals Stcut. Only the item's row with Stitem 1 is read.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand
        Dim myReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mySql As String = "Select * From View_stcode Where Stcode=? And Stitem=1"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", SeekCode)
                myReader = .ExecuteReader
            End With
            'Reader
            myReader.Read()
            If myReader.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), myReader.Item("Stdes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myReader.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), myReader.Item("Stcut"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), myReader.Item("Stcount"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), myReader.Item("Cuttype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 1.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), myReader.Item("Stcut") * 1.0)
            End If
            myReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Lets the user choose a unit for the focused row's item. The dialog is shown the row's
    ''' current code and description, and the chosen unit number is written back to Stitem.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit5_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit5.ButtonClick
        Dim frm As New Frm_seekstcount
        frm.Location = New Point(159, 101)
        frm.LabelStcode.Text = GridView.GetFocusedRowCellValue("Stcode").ToString()
        frm.LabelStdes.Text = GridView.GetFocusedRowCellValue("Stdes").ToString()
        frm.ShowDialog(Me)
        ShowStcount(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen unit to the focused row. SeekCode is checked only for emptiness. The
    ''' query itself takes the row's Stcode and myFormParameterStrA, converted with CDec, so a
    ''' non-numeric value ends in the warning message.
    ''' </summary>
    Private Sub ShowStcount(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand
        Dim myReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mySql, myQuan, myStcode As String
            myStcode = GridView.GetFocusedRowCellValue("Stcode").ToString()
            mySql = "Select * From Stcodedetail Where Stcode =?"
            mySql = mySql & " And Stitem =?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Stcode", myStcode)
                .Parameters.AddWithValue("@Stitem", CDec(myFormParameterStrA))
                myReader = .ExecuteReader
            End With
            myQuan = GridView.GetFocusedRowCellValue("Quan").ToString()
            'Reader
            myReader.Read()
            If myReader.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), myReader.Item("Stitem"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), myReader.Item("Stcut"))
                ' The detail table's Usecount column feeds the grid's Stcount column.
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), myReader.Item("Usecount"))
                ' Base quantity is rescaled by the row's existing Quan: Stcut 12 with Quan "2"
                ' gives 24.
                GridView.SetFocusedRowCellValue(GridView.Columns("Addquan"), myReader.Item("Stcut") * (myQuan))
            End If
            myReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Looks the supplier up only when a code has been typed, so leaving the box empty changes
    ''' nothing.
    ''' </summary>
    Private Sub TxtApcode_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtApcode.Leave
        If TxtApcode.Text.Length > 0 Then
            ShowApcode(TxtApcode.Text)
        End If
    End Sub

    Private Sub BtnSeekAp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSeekAp.Click
        Dim frm As New Frm_seekapcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        ' If the dialog leaves myFormParameterStrA empty, ShowApcode returns without changing the
        ' form.
        ShowApcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Fills the supplier's name and address, then builds the phone and fax boxes from the
    ''' supplier's phone rows. The phone boxes are only overwritten when matching rows exist.
    ''' </summary>
    Private Sub ShowApcode(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand
        Dim myReader As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Dim mySql As String = "Select * From Apcode Where Apcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("@Apcode", SeekCode)
                myReader = .ExecuteReader
            End With
            'Reader
            myReader.Read()
            If myReader.HasRows Then
                TxtApcode.Text = myReader.Item("Apcode")
                TxtApname.Text = myReader.Item("Apname")
                TxtApaddr1.Text = myReader.Item("Apaddr1")
                TxtApaddr2.Text = myReader.Item("Apaddr2")
                myReader.Close()


                mySql = "Select * From Apphone Where Apcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    ' The command still holds the first query's parameter, so it is cleared to
                    ' keep exactly one value for the single placeholder.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Apcode", SeekCode)
                    myReader = .ExecuteReader
                End With


                Dim myFax, myTel As String
                Dim myLimitfax, myLimittel As Integer
                myFax = ""
                myTel = ""
                myLimitfax = 0
                myLimittel = 0
                ' Rows with type "4" go to fax and all others to phone, keeping at most two of
                ' each. The counter names are crossed: myLimitfax counts phone rows. Each entry is
                ' prefixed with a comma and gets "-ext" when an extension exists.
                Do While myReader.Read()
                    If myReader.Item("Apphonetype") <> "4" Then
                        myLimitfax += 1
                        If myLimitfax < 3 Then
                            myTel = myTel & "," + (myReader.Item("Apphoneno"))
                            If Not (myReader.Item("Apphoneext").ToString().Length = 0) Then
                                myTel = myTel & "-" & (myReader.Item("Apphoneext"))
                            End If
                        End If
                    End If
                    If myReader.Item("Apphonetype") = "4" Then
                        myLimittel += 1
                        If myLimittel < 3 Then
                            myFax = myFax & "," + (myReader.Item("Apphoneno"))
                            If Not (myReader.Item("Apphoneext").ToString().Length = 0) Then
                                myFax = myFax & "-" & (myReader.Item("Apphoneext"))
                            End If
                        End If
                    End If
                Loop
                If myTel.ToString.Length > 0 Then
                    ' Drops the leading comma: ",11-5,22" becomes "11-5,22".
                    TxtAptel.Text = Mid(myTel, 2, myTel.ToString.Length)
                End If
                If myFax.ToString.Length > 0 Then
                    TxtApfax.Text = Mid(myFax, 2, myFax.ToString.Length)
                End If
            End If
            myReader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message(), "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#Region "AddEditData"
    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Does nothing unless adding or editing is allowed. The caption mode then decides whether to
    ''' insert a new document or update the loaded one.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then
            Exit Sub
        End If
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
#End Region
End Class
