' Recalculates the focused room row of the move grid and the bill totals that follow from it.
' CalAmount reads the row's prices, costs and breakfast flag plus mTotalnight, and writes the
' derived price and amounts back into the row. It then refreshes the grid's column summaries,
' copies them into form-level totals and passes them to CalTax. CalTax and CalTaxNew turn those
' totals into trade, tax, grand total and remaining amount by mTaxtype, and return at once while
' mChkLoop is False or the grid is empty.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Partial Public Class Frm_roommove
    Inherits System.Windows.Forms.Form

    'หาจำนวนเงินรวม
    Private Sub CalAmount()
        Dim _Night As Decimal
        Dim _Roomprice As Decimal
        Dim _Price As Decimal
        Dim _Bfprice As Decimal
        Dim _Roomamount As Decimal
        Dim _Stamount As Decimal
        Dim _Stcostamount As Decimal
        Dim _Saleamount As Decimal
        Dim _roomcost As Decimal
        Dim _bfcost As Decimal

        ' With no rows there is no focused row to read, so every total keeps its previous value.
        If GridView1.RowCount = 0 Then
            Exit Sub
        End If

        Try
            _Roomprice = GridView1.GetFocusedRowCellValue("Roomprice")
            _Bfprice = GridView1.GetFocusedRowCellValue("Roombfprice")
            _Night = mTotalnight
            _roomcost = GridView1.GetFocusedRowCellValue("Roomcost")
            _bfcost = GridView1.GetFocusedRowCellValue("Bfcost")

            ' Only the first character of ABF is tested. "N" leaves breakfast out, and any other
            ' value adds it. With Roomprice 1000, Roombfprice 200, ABF "Y" and 3 nights, Price is
            ' 1200 and Roomamount is 3600. With Stamount 500, Saleamount is 4100.
            If Mid(GridView1.GetFocusedRowCellValue("ABF"), 1, 1) = "N" Then
                _Price = _Roomprice
            Else
                _Price = _Roomprice + _Bfprice
            End If
            _Roomamount = _Price * _Night
            _Stamount = GridView1.GetFocusedRowCellValue("Stamount")
            _Stcostamount = GridView1.GetFocusedRowCellValue("Stcostamount")
            _Saleamount = _Roomamount + _Stamount

            ' mChkLoop stays False while the cells are written, and CalTax exits on False. It is
            ' set back to True before CalTax is called below.
            mChkLoop = False

            GridView1.SetFocusedRowCellValue(GridView1.Columns("Roomprice"), _Roomprice)
            GridView1.SetFocusedRowCellValue(GridView1.Columns("Roombfprice"), _Bfprice)

            GridView1.SetFocusedRowCellValue(GridView1.Columns("Price"), _Price)

            GridView1.SetFocusedRowCellValue(GridView1.Columns("Night"), _Night)
            GridView1.SetFocusedRowCellValue(GridView1.Columns("Roomamount"), _Roomamount)
            GridView1.SetFocusedRowCellValue(GridView1.Columns("Saleamount"), _Saleamount)

            GridView1.SetFocusedRowCellValue(GridView1.Columns("Roomcost"), _roomcost)
            GridView1.SetFocusedRowCellValue(GridView1.Columns("Bfcost"), _bfcost)

            mChkLoop = True

            ' The summaries are refreshed first so the SummaryValue reads include the values just
            ' written.
            GridView1.UpdateTotalSummary()
            mTotalroomprice = Roomprice.SummaryItem.SummaryValue
            mTotalbfprice = Roombfprice.SummaryItem.SummaryValue
            mTotalroomamount = Roomamount.SummaryItem.SummaryValue
            mTotalstamount = Stamount.SummaryItem.SummaryValue
            mTotalsaleamount = Saleamount.SummaryItem.SummaryValue

            CalTax()
        Catch ex As Exception
            ' Any failure in the reads, the casts or CalTax shows a warning and closes myConn.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    'คำนวณภาษี
    Private Sub CalTax()
        If mChkLoop = False Then
            Exit Sub
        End If

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Try

            ' The service charge is added to the grid's sale total before tax.
            mTotalamount = mTotalsaleamount + mServicechartmoney

            ' Type 1 treats the total as tax-inclusive. For 1070 at rate 7, tax is 70 and trade is
            ' 1000.
            If mTaxtype = "1" Then
                'US.T.AMOUNT - US.T.REDUCE
                mTotalall = mTotalamount - mTotalreduce
                'US.T.AMOUNT TAX_R/ 100+TAX_R 
                mTotaltax = (mTotalall * mTaxrate) / (100 + mTaxrate)
                mTotaltrade = mTotalall - mTotaltax
            End If

            ' Type 2 adds tax on top. For a trade of 1000 at rate 7, tax is 70 and the total is
            ' 1070.
            If mTaxtype = "2" Then
                mTotaltrade = mTotalamount - mTotalreduce
                mTotaltax = (mTotaltrade * mTaxrate) / 100
                mTotalall = mTotaltrade + mTotaltax
            End If

            ' For type 3 there is no tax. With any other type code, the three totals keep their
            ' earlier values.
            If mTaxtype = "3" Then
                mTotalall = mTotalamount - mTotalreduce
                mTotaltax = 0
                mTotaltrade = mTotalall
            End If

            ' The remaining balance subtracts the reservation, deposit and payment amounts from
            ' the grand total.
            mTotalremain = mTotalall - mTotalrsv - mTotaldiposit - mTotalpay

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    'คำนวณภาษีใหม่ ลดราคาท้ายบิล
    Private Sub CalTaxNew()
        If mChkLoop = False Then
            Exit Sub
        End If

        If GridView1.RowCount = 0 Then
            Exit Sub
        End If
        Try

            ' This variant uses neither the service charge nor mTotalreduce, and the remaining
            ' balance equals the grand total.
            mTotalamount = mTotalsaleamount

            If mTaxtype = "1" Then
                'US.T.AMOUNT - US.T.REDUCE
                mTotalall = mTotalamount
                'US.T.AMOUNT TAX_R/ 100+TAX_R 
                mTotaltax = (mTotalall * mTaxrate) / (100 + mTaxrate)
                mTotaltrade = mTotalall - mTotaltax
            End If

            If mTaxtype = "2" Then
                mTotaltrade = mTotalamount
                mTotaltax = (mTotaltrade * mTaxrate) / 100
                mTotalall = mTotaltrade + mTotaltax
            End If

            If mTaxtype = "3" Then
                mTotalall = mTotalamount
                mTotaltax = 0
                mTotaltrade = mTotalall
            End If

            mTotalremain = mTotalall

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub

End Class
