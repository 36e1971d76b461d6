' Checks room availability for a sale and keeps the sale form's nights, room prices, tax and
' outstanding balance in step with its date fields and grids. Date edits flow through SetQuanDay
' or SetDay, which write the night count into every room row and then call CalAmount. CalAmount
' prices the focused room row, refreshes the column totals and hands over to CalTax, which splits
' out tax and computes what is still owed. The form-level flag mChkLoop is shared by all of these:
' when it is False, SetQuanDay, CalAmount and CalTax return at once, so code that changes fields
' in bulk clears it first and sets it back afterwards. FuncCalRoomremain stands apart from that
' chain and checks each night of the stay against the database.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the stay can be booked, and also when the room type is blank or not listed
    ''' in Roomtypecode, in which case no check is done. Otherwise, for each night it first rejects
    ''' the sale if the given room already has an in-house sale, then checks the free count for the
    ''' room type. On either failure it shows a message, clears KeyPreview and returns False.
    ''' </summary>
    Public Function FuncCalRoomremain(ByVal ChkRoomtypecode, ByVal Roomqeq, ByVal mRoomcode, ByVal mRSVDocno) As Boolean
        'ฟังก์ชั่นใส่ Roomqeq ไว้ เนื่องจากหน้าขายจะเช็คห้องว่างจะต้องใส่ ในช่อง Roomqeq ติดลบ เพื่อให้ห้องว่าง
        Dim CmdRoom As System.Data.OleDb.OleDbCommand
        Dim ChkDate As DateTime
        Dim myCmdStr As String
        Dim myDr As System.Data.OleDb.OleDbDataReader
        Dim counlast As Integer
        Dim Counstart As Integer
        Dim mGnouse As Integer
        Dim mGall As Integer
        Dim mGRSV As Integer

        ' A blank type skips the check but still turns mChkLoop back on, so the calculation chain
        ' keeps working.
        If Trim(ChkRoomtypecode).Length = 0 Then
            mChkLoop = True
            Return True
        End If

        ' เช็คประเภทห้องเท่าประกาศไว้ไหม
        CmdRoom = New System.Data.OleDb.OleDbCommand()
        myCmdStr = "Select Count(*) As Chktype  From Roomtypecode Where Roomtypecode = ?"
        With CmdRoom
            .CommandType = CommandType.Text
            .CommandText = myCmdStr
            .Connection = myModule.myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("?", CStr(ChkRoomtypecode))
            myDr = .ExecuteReader
        End With
        myDr.Read()
        ' A missing or zero count means the type is unknown, and the check is skipped rather than
        ' failing the sale.
        If IsDBNull(myDr("Chktype")) Then
            myDr.Close()

            mChkLoop = True
            Return True
        ElseIf myDr("Chktype") = 0 Then
            myDr.Close()

            mChkLoop = True
            Return True
        End If
        myDr.Close()

        ' The total number of rooms of the type, like the 'NOU' count below, is the same for every
        ' night, so both are read once before the loop.
        myCmdStr = "Select Count(*) As GAll From Roomcode Where Roomtypecode = ?"
        With CmdRoom
            .CommandType = CommandType.Text
            .CommandText = myCmdStr
            .Connection = myModule.myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("?", CStr(ChkRoomtypecode))
            myDr = .ExecuteReader
        End With
        myDr.Read()
        If Not IsDBNull(myDr("GAll")) Then
            mGall = myDr("GAll")
        Else
            mGall = 0
        End If
        myDr.Close()


        myCmdStr = "Select Count(*) As GNouse From Roomcode Where Roomtypecode = ? "
        myCmdStr = myCmdStr & "And Roomstatus='NOU'"
        With CmdRoom
            .CommandType = CommandType.Text
            .CommandText = myCmdStr
            .Connection = myModule.myConn
            .Parameters.Clear()
            .Parameters.AddWithValue("?", CStr(ChkRoomtypecode))
            myDr = .ExecuteReader
        End With
        myDr.Read()
        If Not IsDBNull(myDr("GNouse")) Then
            mGnouse = myDr("GNouse") 'จำนวนห้องนอกระบบ
        Else
            mGnouse = 0
        End If
        myDr.Close()

        ' Counstart and counlast are reset inside the loop for each night. If the end date is not
        ' after the start date, the loop never runs and True is returned.
        ChkDate = TxtBeginday.DateTime
        Counstart = 0
        counlast = 0

        ' Every date from arrival up to the day before departure is checked, because the guest
        ' leaves on the departure date. It returns on the first night that fails, so only that
        ' night is reported.
        While ChkDate < TxtEndday.DateTime.Date


            'เช็คในระบบว่ามีการเข้าพักไหม
            myCmdStr = "Select * From View_sale Where " & SeekDate(ChkDate)
            ' Between Beginday And Endday together with <> Endday keeps the nights where Beginday
            ' <= date < Endday. A stay from the 1st to the 3rd covers the 1st and 2nd but not the
            ' 3rd, so a guest leaving on a day does not block a new arrival that day. The two type
            ' queries below use the same rule.
            myCmdStr = myCmdStr & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(ChkDate) & " <> Endday "
            myCmdStr = myCmdStr & "And Roomcode = ?"
            With CmdRoom
                .CommandType = CommandType.Text
                .CommandText = myCmdStr
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(mRoomcode))
                myDr = .ExecuteReader
            End With
            myDr.Read()

            ' Any in-house sale already on this exact room for the night fails the check before
            ' the type counts are read.
            If myDr.HasRows Then
                MessageBox.Show("ห้องพัก " & mRoomcode & " มีการเข้าพักในวันที่  " & ChkDate.Date, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myDr.Close()
                Me.KeyPreview = False

                Return False
            End If
            myDr.Close()


            ' The linked reservation's total Roomquan, summed over its 'R' rows for any date or
            ' type, is added to the free count below. With no reservation number it stays 0.
            mGRSV = 0
            If Trim(mRSVDocno).Length > 0 Then 'ใบจอง
                myCmdStr = "Select Sum(Roomquan) As GRSV From View_rsv Where Docno = ? "
                myCmdStr = myCmdStr & "And Rsvstatus = 'R'"
                With CmdRoom
                    .CommandType = CommandType.Text
                    .CommandText = myCmdStr
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("?", CStr(mRSVDocno))
                    myDr = .ExecuteReader
                End With
                myDr.Read()
                If Not IsDBNull(myDr("GRSV")) Then
                    mGRSV = myDr("GRSV") 'จำนวนห้องจอง
                Else
                    mGRSV = 0
                End If
                myDr.Close()
            End If


            'เช็คประเภทห้องในระบบ ในช่วงที่เลือก
            myCmdStr = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(ChkDate)
            myCmdStr = myCmdStr & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(ChkDate) & " <> Endday "
            myCmdStr = myCmdStr & "And Roomtypecode = ?"
            With CmdRoom
                .CommandType = CommandType.Text
                .CommandText = myCmdStr
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", CStr(ChkRoomtypecode))
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If Not IsDBNull(myDr("GRSV")) Then
                Counstart = myDr("GRSV") 'จำนวนห้องจอง
            Else
                Counstart = 0
            End If
            myDr.Close()

            'เช็คคิวห้องพัก
            myCmdStr = "Select Count(*) As GIN From View_sale Where " & SeekDate(ChkDate)
            myCmdStr = myCmdStr & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(ChkDate) & " <> Endday "
            myCmdStr = myCmdStr & "And Roomtypecode = ?"
            With CmdRoom
                .CommandType = CommandType.Text
                .CommandText = myCmdStr
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", CStr(ChkRoomtypecode))
                myDr = .ExecuteReader
            End With
            myDr.Read()
            ' ถ้าจำนวนห้องที่ต้องการ ให้ลบกับคิว ได้ ผลลัพธ์น้อยกว่า จำนวนห้อง
            If Not IsDBNull(myDr("GIN")) Then
                counlast = myDr("GIN")
            Else
                counlast = 0
            End If
            myDr.Close()
            ' Free rooms = all rooms - 'NOU' rooms - rooms reserved that night - rooms in house
            ' that night + the linked reservation. With 10 rooms, 1 'NOU', 3 reserved, 4 in house
            ' and 2 on the linked reservation, 10-1-3-4+2 = 4 remain, so a request for 5 fails and
            ' the message shows 4.
            If (mGall - mGnouse - Counstart - counlast + mGRSV) < Roomqeq Then
                ' จำนวนห้อง - คนเข้าพัก
                MessageBox.Show("จำนวนห้องพักแบบ " & ChkRoomtypecode & " ไม่พอในวันที่ " & ChkDate.Date & " จำนวนคงเหลือ : " & (mGall - mGnouse - Counstart - counlast + mGRSV), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.KeyPreview = False

                Return False
            End If

            ChkDate = DateAdd(DateInterval.Day, 1, ChkDate) 'เพิ่มวัน


        End While


        Return True

    End Function

    ''' <summary>
    ''' Appends a payment row with default values: type '1', today's date and time, a zero amount,
    ''' the current user and myTransdays. mChkLoop is off while the cells are written and back on at
    ''' the end. Unlike removal, this does not call CalAmount.
    ''' </summary>
    Private Sub BtnAddItemremain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAddItemremain.Click
        mChkLoop = False
        GridViewRecvPay.AddNewRow()
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Receivetype"), "1")
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Item"), GridViewRecvPay.RowCount)
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Daypay"), Date.Now)
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Timepay"), Timenow())
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Paytype"), "1")
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Paypart"), "")
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Accnumber"), "")
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Accday"), Date.Now)
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Paymoney"), 0.0)
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Userpay"), myUserCode)
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Roundcode"), "")
        GridViewRecvPay.SetFocusedRowCellValue(GridViewRecvPay.Columns("Transdays"), myTransdays)
        ' A second new row is opened and deleted at once, so the filled row is the one left in the
        ' grid.
        GridViewRecvPay.AddNewRow()
        GridViewRecvPay.DeleteRow(GridViewRecvPay.FocusedRowHandle)

        mChkLoop = True
    End Sub


    ''' <summary>
    ''' Totals are recalculated after the delete so the paid and remaining amounts no longer include
    ''' the removed row.
    ''' </summary>
    Private Sub BtnRemoveItemremain_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRemoveItemremain.Click
        GridViewRecvPay.DeleteRow(GridViewRecvPay.FocusedRowHandle)
        CalAmount()
    End Sub

    Private Sub ComboRoomcodeGuest_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboRoomcodeGuest.SelectedIndexChanged
        ' Shows only the guests of the room picked in the combo, matched on the combo's text.
        dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = " Roomcode='" & ComboRoomcodeGuest.Text & "' "
        GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")
    End Sub

    Private Sub ComboRoomcodest_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboRoomcodest.SelectedIndexChanged
        dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & ComboRoomcodest.Text & "'"
        GridControlSt.DataSource = dsSalest.Tables("Salestlink")
    End Sub

    ''' <summary>
    ''' Derives the night count from the two dates and pushes it into every room row. The method is
    ''' skipped while mChkLoop is False, which is how SetDay stops its own TxtEndday change from
    ''' coming back here.
    ''' </summary>
    Private Sub SetQuanDay()
        If mChkLoop = False Then
            Return
        End If
        ' An arrival after the check-in time myTimechkin counts nights as the plain day
        ' difference, and an arrival at or before it adds one. From the 1st to the 3rd with
        ' check-in at 14:00, arriving at 15:00 gives 2 nights and arriving at 10:00 gives 3.
        If CDate(TxtBeginday.Text & " " & TxtBegintime.Text) > CDate(TxtBeginday.Text & " " & myTimechkin) Then
            TxtTotalnight.Value = DateDiff(DateInterval.Day, TxtBeginday.DateTime.Date, TxtEndday.DateTime.Date)
        Else
            TxtTotalnight.Value = DateDiff(DateInterval.Day, TxtBeginday.DateTime.Date, TxtEndday.DateTime.Date) + 1
        End If


        ' Each row is reached by moving focus, because SetFocusedRowCellValue writes only to the
        ' focused row. Focus ends on the first row, so CalAmount prices that row.
        GridViewRoom.MoveFirst()
        For I As Integer = 0 To GridViewRoom.RowCount - 1


            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Night"), TxtTotalnight.Value)

            GridViewRoom.MoveNext()
        Next

        GridViewRoom.MoveFirst()
        CalAmount()

    End Sub

    ''' <summary>
    ''' Works in the opposite direction to SetQuanDay: it moves the end date from the night count
    ''' using the same check-in time rule. For 3 nights from the 1st, an arrival at or before
    ''' check-in ends on the 3rd and a later arrival ends on the 4th.
    ''' </summary>
    Private Sub SetDay()
        ' Clearing mChkLoop stops the TxtEndday change from running SetQuanDay, which would
        ' otherwise recompute nights from the dates just set.
        mChkLoop = False
        If CDate(TxtBeginday.Text & " " & TxtBegintime.Text) > CDate(TxtBeginday.Text & " " & myTimechkin) Then
            TxtEndday.DateTime = DateAdd(DateInterval.Day, Convert.ToDouble(TxtTotalnight.Value), TxtBeginday.DateTime)
        Else
            TxtEndday.DateTime = DateAdd(DateInterval.Day, Convert.ToDouble(TxtTotalnight.Value - 1), TxtBeginday.DateTime)
        End If

        mChkLoop = True


        GridViewRoom.MoveFirst()
        For I As Integer = 0 To GridViewRoom.RowCount - 1


            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Night"), TxtTotalnight.Value)

            GridViewRoom.MoveNext()
        Next

        GridViewRoom.MoveFirst()
        CalAmount()
    End Sub

    Private Sub TxtTotalnight_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTotalnight.Leave

        SetDay()
    End Sub

    ''' <summary>
    ''' Prices the focused room row from View_roomrate, refreshes the form totals, then hands over
    ''' to CalTax. Only the focused row is repriced; other rows keep the values already in their
    ''' cells.
    ''' </summary>
    Private Sub CalAmount()
        If mChkLoop = False Then
            Return
        End If
        Dim CmdCalAmount As New System.Data.OleDb.OleDbCommand
        Dim myCmdStr As String
        Dim myDr As System.Data.OleDb.OleDbDataReader

        Dim myRoomNighte As Decimal
        Dim mBfcost As Decimal
        Dim mBreakfastprice As Decimal
        Dim mRoomcost As Decimal
        Dim mRoomprice As Decimal
        Dim myPrice As Decimal
        Dim mRoomtotalamount As Decimal
        Dim myAmountall As Decimal
        Dim mStamount As Decimal
        Dim mStcostamount As Decimal
        Try

            myRoomNighte = TxtTotalnight.Value

            ' The shared connection is closed if it is open and reopened from myStrConn before the
            ' rate lookup.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myCmdStr = "Select * From View_roomrate Where Roomcode = ?"
            myCmdStr = myCmdStr & " And Pricetype = ?"
            With CmdCalAmount
                .CommandType = CommandType.Text
                .CommandText = myCmdStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", Convert.ToString(GridViewRoom.GetFocusedRowCellValue("Roomcode")))
                ' Only the first character of the price type, and later of ABF, is compared, so
                ' these columns may hold a code followed by other text.
                .Parameters.AddWithValue("?", Mid(GridViewRoom.GetFocusedRowCellValue("Roompricetype"), 1, 1))
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                mRoomcost = myDr("Roomcost")
                mRoomprice = myDr("Roomprice")
                ' Breakfast cost and price come from the rate only when ABF starts with 'Y'. With
                ' no matching rate row, every amount is 0.
                If Mid(GridViewRoom.GetFocusedRowCellValue("ABF"), 1, 1) = "Y" Then
                    mBfcost = myDr("Bfcost")
                    mBreakfastprice = myDr("Roombfprice")
                Else
                    mBfcost = 0
                    mBreakfastprice = 0
                End If
            Else
                mRoomcost = 0
                mRoomprice = 0
                mBfcost = 0
                mBreakfastprice = 0
            End If
            myDr.Close()
            '----------------------------------------------
            If Mid(GridViewRoom.GetFocusedRowCellValue("ABF"), 1, 1) = "N" Then
                myPrice = mRoomprice
            Else
                myPrice = mRoomprice + mBreakfastprice
            End If

            mRoomtotalamount = myPrice * TxtTotalnight.Value

            mStamount = GridViewRoom.GetFocusedRowCellValue("Stamount")
            mStcostamount = GridViewRoom.GetFocusedRowCellValue("Stcostamount")
            myAmountall = mRoomtotalamount + mStamount
            ' mChkLoop is off while the row cells are written, so handlers that test it skip their
            ' work, and it is on again before the totals are read.
            mChkLoop = False
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomprice"), mRoomprice)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roombfprice"), mBreakfastprice)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Price"), myPrice)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Night"), myRoomNighte)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomamount"), mRoomtotalamount)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Saleamount"), myAmountall)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Roomcost"), mRoomcost * TxtTotalnight.Value)
            GridViewRoom.SetFocusedRowCellValue(GridViewRoom.Columns("Bfcost"), mBfcost * TxtTotalnight.Value)

            mChkLoop = True
            GridViewRoom.UpdateTotalSummary()

            ' The column totals of the per-night prices are multiplied by the focused night count;
            ' SetQuanDay and SetDay write the same night count into every row.
            mTotalroomprice = Roomprice.SummaryItem.SummaryValue * myRoomNighte
            mTotalbfprice = Roombfprice.SummaryItem.SummaryValue * myRoomNighte

            TxtTotalroomamount.Value = Roomamount.SummaryItem.SummaryValue
            TxtTotalstamount.Value = Stamount.SummaryItem.SummaryValue
            TxtTotalsaleamount.Value = Saleamount.SummaryItem.SummaryValue

            ' The services filter is widened to every room just long enough to sum their cost,
            ' then set back to the room chosen in ComboRoomcodest.
            dsSalest.Tables("Salestlink").DefaultView.RowFilter = " Roomcode Like '%' "
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")
            GridViewSt.UpdateTotalSummary()

            mTotalstcost = Sumstcost.SummaryItem.SummaryValue

            dsSalest.Tables("Salestlink").DefaultView.RowFilter = " Roomcode='" & ComboRoomcodest.Text & "' "
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")


            Call CalTax()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Turns the sale total into a pre-tax amount, tax and a grand total according to the first
    ''' character of ComboTaxtype. It then subtracts the reservation, deposit and payments to get
    ''' the remaining balance.
    ''' </summary>
    Private Sub CalTax()
        If mChkLoop = False Then
            Return
        End If
        Dim myTaxtype As String
        Try

            mTotalamount = TxtTotalsaleamount.Value + TxtServicechartmoney.Value
            myTaxtype = Mid(ComboTaxtype.Text, 1, 1)
            ' Type '1' treats the amount as tax-inclusive: 1070 at 7% gives tax of 1070*7/107 = 70
            ' and 1000 before tax.
            If myTaxtype = "1" Then
                TxtTotalall.Value = CDec(mTotalamount) - TxtTotalreduce.Value
                TxtTotaltax.Value = (TxtTotalall.Value * TxtTaxrate.Value) / (100 + TxtTaxrate.Value)
                TxtTotaltrade.Value = TxtTotalall.Value - TxtTotaltax.Value
            End If
            ' Type '2' adds tax on top: 1000 at 7% gives tax of 70 and a total of 1070. Type '3'
            ' charges no tax. Any other first character leaves the three boxes as they were.
            If myTaxtype = "2" Then
                TxtTotaltrade.Value = CDec(mTotalamount) - TxtTotalreduce.Value
                TxtTotaltax.Value = (TxtTotaltrade.Value * TxtTaxrate.Value) / 100
                TxtTotalall.Value = TxtTotaltrade.Value + TxtTotaltax.Value
            End If
            If myTaxtype = "3" Then
                TxtTotalall.Value = CDec(mTotalamount) - TxtTotalreduce.Value
                TxtTotaltax.Value = 0
                TxtTotaltrade.Value = TxtTotalall.Value
            End If

            GridViewRecvDiposit.UpdateTotalSummary()
            TxtTotaldiposit.Value = Paymoney.SummaryItem.SummaryValue

            GridViewRecvPay.UpdateTotalSummary()
            TxtTotalpay.Value = PayPaymoney.SummaryItem.SummaryValue

            ' Example: a total of 1070, a reservation of 200, a deposit of 300 and payments of 100
            ' leave 470. The result goes negative when more has been paid than is owed.
            TxtTotalremain.Value = (TxtTotalall.Value - TxtTotalrsv.Value) - TxtTotaldiposit.Value - TxtTotalpay.Value


            ' The labels copy the formatted text of the boxes just set.
            LabelTotalall.Text = TxtTotalall.Text
            LabelTotalrsv.Text = TxtTotalrsv.Text
            LabelTotaldiposit.Text = TxtTotaldiposit.Text
            LabelTotalpay.Text = TxtTotalpay.Text
            LabelTotalremain.Text = TxtTotalremain.Text

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Editing either date recomputes nights and prices unless mChkLoop is off.
    ''' </summary>
    Private Sub TxtBeginday_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtBeginday.EditValueChanged
        SetQuanDay()
    End Sub


    Private Sub TxtEndday_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtEndday.EditValueChanged
        SetQuanDay()

    End Sub

    ''' <summary>
    ''' mChkrunbill is set to 'Y' before RunBilldoc runs.
    ''' </summary>
    Private Sub BtnRunBill_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnRunBill.Click
        mChkrunbill = "Y"
        Call RunBilldoc()
        TxtTaxdoc.Focus()
    End Sub

End Class
