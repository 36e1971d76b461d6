' Recalculates the room lines and money totals of a reservation form whenever a room grid cell is
' edited, and opens a search dialog to load a reservation. Each edit goes through the
' CellValueChanged handler, which recomputes the focused row (CalAmount), reloads unit prices for
' a new price type, or only refreshes the totals. Unit prices and costs come from View_roomtype,
' matched on room type code and the first character of the price type, over the shared connection
' in myModule; each routine closes and reopens that connection before its query. The form flag
' mChkLoop gates the handler: routines clear it while they write cells, so their own writes do not
' start another calculation, and they set it back afterwards. CalAmount ends by calling CalCost,
' which walks every row and leaves focus on the first row.
Imports System.Data
Imports System.Data.OleDb

Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form

#Region "Cal"

    ''' <summary>
    ''' Acts only while mChkLoop is True, so cell writes made by CalAmount and ReCalAmount, which
    ''' clear the flag, pass through here without starting another calculation. The name of the
    ''' edited column picks the recalculation.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If mChkLoop = True Then
            If e.Column.Name = "Roomtypecode" Then
                ShowRoomtypecode(e.Value.ToString)
            End If

            ' A typed Price is used as the final nightly price, breakfast included or not: amount
            ' = Price × Roomquan × TxtTotalnight, e.g. 1,200 × 3 rooms × 2 nights = 7,200.
            If e.Column.Name = "Price" Then
                Dim mQuan, mPrice, mNight As Decimal
                mQuan = GridView.GetFocusedRowCellValue("Roomquan")
                mPrice = GridView.GetFocusedRowCellValue("Price")
                mNight = TxtTotalnight.Value
                Me.mPrice = mPrice
                mAmount = (Me.mPrice * mQuan) * mNight
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), mAmount)

                ' TxtTotalroomamount takes the Roomamount summary and TxtTotalrsv takes the
                ' Paymoney summary of the payment grid. Net is room total minus TxtTotalreduce,
                ' and remain is net minus paid: 7,200 − 200 = 7,000, and 7,000 − 3,000 paid leaves
                ' 4,000. The labels copy the formatted text.
                GridView.UpdateTotalSummary()
                TxtTotalroomamount.Value = Roomamount.SummaryItem.SummaryValue
                GridViewPay.UpdateTotalSummary()
                TxtTotalrsv.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalmoney.Value = TxtTotalroomamount.Value - TxtTotalreduce.Value
                TxtTotalremain.Value = TxtTotalmoney.Value - TxtTotalrsv.Value
                LabelTotalmoney.Text = TxtTotalmoney.Text
                LabelTotalrsv.Text = TxtTotalrsv.Text
                LabelTotalremain.Text = TxtTotalremain.Text
            End If

            If e.Column.Name = "Roomquan" Then
                ' The handle is saved because CalAmount ends in CalCost, which walks the grid and
                ' leaves focus on the first row. Restoring it makes the reads below act on the
                ' edited row.
                Dim rowhandle As Integer = GridView.FocusedRowHandle
                CalAmount()
                GridView.FocusedRowHandle = rowhandle
                Dim mQuan As Decimal = GridView.GetFocusedRowCellValue("Roomquan")
                Dim mLoop As Boolean = True
                ' The room type code and the new quantity go to FuncCalRoomremain, and focus is
                ' set back to the edited row once more afterwards.
                mLoop = FuncCalRoomremain((GridView.GetFocusedRowCellValue("Roomtypecode")), mQuan)
                GridView.FocusedRowHandle = rowhandle
            End If

            If e.Column.Name = "ABF" Then
                CalAmount()
            End If

            If e.Column.Name = "Night" Then
                CalAmount()
            End If

            ' A new price type reloads the row's unit room price, breakfast price and unit costs
            ' from the view, then recomputes the row. OleDb ? placeholders are positional, so the
            ' parameters must be added in the same order as the marks.
            If e.Column.Name = "Roompricetype" Then
                Dim CmdQ As New OleDbCommand
                With myModule.myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myModule.myStrConn
                    .Open()
                End With
                Dim str As String
                str = "Select * From View_roomtype Where Roomtypecode=? "
                str &= " And Pricetype=?"
                Dim rdr As OleDbDataReader
                With CmdQ
                    .CommandType = CommandType.Text
                    .CommandText = str
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", "" & GridView.GetFocusedRowCellValue("Roomtypecode"))
                    .Parameters.AddWithValue("@Pricetype", Mid(GridView.GetFocusedRowCellValue("Roompricetype"), 1, 1))
                    rdr = .ExecuteReader
                End With
                rdr.Read()
                ' With no matching view row, the row's prices stay as they were and nothing is
                ' recalculated. Writing these four columns raises this handler again, but no
                ' branch here handles them.
                If (rdr.HasRows) Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), rdr.Item("Roomprice"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), rdr.Item("Roombfprice"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), rdr.Item("Roomcost"))
                    GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), rdr.Item("Bfcost"))
                    CalAmount()
                End If
                rdr.Close()
            End If


            ' A Roomamount written with the flag still True, or typed by the user, only refreshes
            ' the totals and leaves the row's other cells alone.
            If e.Column.Name = "Roomamount" Then
                GridView.UpdateTotalSummary()
                TxtTotalroomamount.Value = Roomamount.SummaryItem.SummaryValue
                GridViewPay.UpdateTotalSummary()
                TxtTotalrsv.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalmoney.Value = TxtTotalroomamount.Value - TxtTotalreduce.Value
                TxtTotalremain.Value = TxtTotalmoney.Value - TxtTotalrsv.Value
                LabelTotalmoney.Text = TxtTotalmoney.Text
                LabelTotalrsv.Text = TxtTotalrsv.Text
                LabelTotalremain.Text = TxtTotalremain.Text
            End If

        End If

    End Sub


    ''' <summary>
    ''' Recomputes the focused row's Price, Roomamount and cost cells, then the form totals and
    ''' CalCost's totals. CheckDup runs first, and the method stops if mChkLoop is False after it.
    ''' </summary>
    Private Sub CalAmount()
        CheckDup()
        If mChkLoop = False Then Exit Sub

        Dim CmdQ As New OleDbCommand

        ' The shared connection is closed if open, given the module's connection string and opened
        ' again, so the query runs on a freshly opened connection.
        With myModule.myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myModule.myStrConn
            .Open()
        End With

        Try
            Dim Str As String
            Str = "Select * From View_roomtype Where Roomtypecode=? "
            Str &= " And Pricetype=?"
            Dim rdr As OleDbDataReader
            With CmdQ
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", "" & GridView.GetFocusedRowCellValue("Roomtypecode"))
                .Parameters.AddWithValue("@Pricetype", Mid(GridView.GetFocusedRowCellValue("Roompricetype"), 1, 1))
                rdr = .ExecuteReader
            End With
            Dim mRoombfprice, mRoomamount, mQuan, mPrice, mNight, mRoomcost, mBfcost As Decimal
            rdr.Read()
            ' With no view row, the unit costs keep the zero that Decimal locals start with, so
            ' both cost amounts become 0.
            If (rdr.HasRows) Then
                mRoomcost = rdr.Item("Roomcost")
                mBfcost = rdr.Item("Bfcost")
            End If
            rdr.Close()


            ' The flag is cleared before the cells are written, so the writes below do not run the
            ' Price or Roomamount branches of the grid handler.
            mChkLoop = False
            mQuan = GridView.GetFocusedRowCellValue("Roomquan")
            mPrice = GridView.GetFocusedRowCellValue("Roomprice")

            mChkLoop = False
            mRoombfprice = GridView.GetFocusedRowCellValue("Roombfprice")
            mNight = TxtTotalnight.Value
            mRoomamount = GridView.GetFocusedRowCellValue("Roomamount")
            mChkLoop = False

            ' The nightly price includes breakfast unless ABF starts with "N". With Roomprice
            ' 1,000, Roombfprice 200 and ABF "Y" it is 1,200, and 2 nights × 3 rooms give an
            ' amount of 7,200.
            If Mid(GridView.GetFocusedRowCellValue("ABF"), 1, 1) = "N" Then
                Me.mPrice = mPrice
            Else
                Me.mPrice = mPrice + mRoombfprice
            End If
            mAmount = (Me.mPrice * mNight) * mQuan

            ' Costs use the unit costs read from the view, because the Roomcost and Bfcost cells
            ' are overwritten here with totals: a unit room cost of 600 × 3 rooms × 2 nights =
            ' 3,600.
            mRoomcostamount = (mQuan * mNight) * mRoomcost
            mBfcostamount = (mQuan * mNight) * mBfcost

            GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Me.mPrice)
            GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), mAmount)
            GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), mRoomcostamount)
            GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), mBfcostamount)

            ' The flag is set back before CalCost is called, since CalCost does nothing while it
            ' is False.
            mChkLoop = True

            GridView.UpdateTotalSummary()
            TxtTotalroomamount.Value = Roomamount.SummaryItem.SummaryValue
            GridViewPay.UpdateTotalSummary()
            TxtTotalrsv.Value = Paymoney.SummaryItem.SummaryValue
            TxtTotalmoney.Value = TxtTotalroomamount.Value - TxtTotalreduce.Value
            TxtTotalremain.Value = TxtTotalmoney.Value - TxtTotalrsv.Value
            LabelTotalmoney.Text = TxtTotalmoney.Text
            LabelTotalrsv.Text = TxtTotalrsv.Text
            LabelTotalremain.Text = TxtTotalremain.Text
            CalCost()

        Catch ex As Exception
            ' On failure the flag is set back so the grid handler keeps working, and the shared
            ' connection is closed.
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes every row the way CalAmount does, but keeps mChkLoop False for the whole pass and
    ''' also writes TxtTotalnight into each row's Night column. It does not call CheckDup or
    ''' CalCost, and focus ends on the first row.
    ''' </summary>
    Private Sub ReCalAmount()
        Try
            mChkLoop = False
            Dim cmdQ As New OleDbCommand

            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With

            Dim mBfcost, mRoomcost, mQuan, mNight, mPrice, mRoombfprice, mRoomamount As Decimal

            GridView.MoveFirst()
            ' All reads and writes work on the focused row, so the loop steps focus from the first
            ' row with MoveNext, RowCount times. Rows with a blank room type code are skipped.
            For i As Integer = 0 To GridView.RowCount - 1
                If Trim(GridView.GetFocusedRowCellValue("Roomtypecode")).Length > 0 Then
                    Dim str As String
                    str = "Select * From View_roomtype Where Roomtypecode=? "
                    str &= " And Pricetype=?"

                    Dim rdr As OleDbDataReader
                    With cmdQ
                        .CommandType = CommandType.Text
                        .CommandText = str
                        .Connection = myModule.myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", "" & GridView.GetFocusedRowCellValue("Roomtypecode"))
                        .Parameters.AddWithValue("@Pricetype", Mid(GridView.GetFocusedRowCellValue("Roompricetype"), 1, 1))
                        rdr = .ExecuteReader
                    End With

                    ' Reset on each row, so a row with no view match gets zero cost instead of the
                    ' previous row's cost.
                    mRoomcost = 0
                    mBfcost = 0
                    rdr.Read()
                    If rdr.HasRows Then
                        mRoomcost = rdr.Item("Roomcost")
                        mBfcost = rdr.Item("Bfcost")
                    End If
                    rdr.Close()

                    mQuan = GridView.GetFocusedRowCellValue("Roomquan")

                    mPrice = GridView.GetFocusedRowCellValue("Roomprice")
                    mRoombfprice = GridView.GetFocusedRowCellValue("Roombfprice")
                    mNight = TxtTotalnight.Value
                    mRoomamount = GridView.GetFocusedRowCellValue("Roomamount")


                    If Mid(GridView.GetFocusedRowCellValue("ABF"), 1, 1) = "N" Then
                        Me.mPrice = mPrice
                    Else
                        Me.mPrice = mPrice + mRoombfprice
                    End If
                    mAmount = (Me.mPrice * mNight) * mQuan

                    mRoomcostamount = (mQuan * mNight) * mRoomcost
                    mBfcostamount = (mQuan * mNight) * mBfcost

                    GridView.SetFocusedRowCellValue(GridView.Columns("Night"), mNight)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Price"), Me.mPrice)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), mAmount)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), mRoomcostamount)
                    GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), mBfcostamount)
                End If
                GridView.MoveNext()
            Next
            GridView.MoveFirst()

            GridView.UpdateTotalSummary()
            TxtTotalroomamount.Value = Roomamount.SummaryItem.SummaryValue
            GridViewPay.UpdateTotalSummary()
            TxtTotalrsv.Value = Paymoney.SummaryItem.SummaryValue
            TxtTotalmoney.Value = TxtTotalroomamount.Value - TxtTotalreduce.Value

            TxtTotalremain.Value = TxtTotalmoney.Value - TxtTotalrsv.Value

            LabelTotalmoney.Text = TxtTotalmoney.Text
            LabelTotalrsv.Text = TxtTotalrsv.Text
            LabelTotalremain.Text = TxtTotalremain.Text

            ' The flag is set back only after every row and the totals are written. The Catch also
            ' sets it back if any step fails.
            mChkLoop = True


        Catch ex As Exception
            mChkLoop = True
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myModule.myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds four form-level sums across the grid: room price, breakfast price, room cost and
    ''' breakfast cost. It returns at once while mChkLoop is False.
    ''' </summary>
    Private Sub CalCost()
        If mChkLoop = False Then Exit Sub

        Dim CmdQ As New OleDbCommand

        With myModule.myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myModule.myStrConn
            .Open()
        End With
        Dim mBfcost, mRoomcost, mQuan, mPrice, mNight, mRoombfprice As Decimal

        Dim mtmppricetotal, mtmpbfpricetotal, mtmpcosttotal, mtmpbfcosttotal As Decimal
        ' The totals are zeroed first so that repeated calls do not add onto earlier results.
        mtmppricetotal = 0
        Me.mTotalroompriceAll = 0
        mtmpbfpricetotal = 0
        Me.mTotalbfpriceAll = 0
        mtmpcosttotal = 0
        Me.mTotalroomcostAll = 0
        mtmpbfcosttotal = 0
        Me.mTotalbfcostAll = 0

        GridView.MoveFirst()
        For i As Integer = 0 To GridView.RowCount - 1
            If GridView.GetFocusedRowCellValue("Roomtypecode") <> "" Then
                Dim str As String
                str = "Select * From View_roomtype Where Roomtypecode=? "
                str &= " And Pricetype=?"
                Dim rdr As OleDbDataReader
                With CmdQ
                    .CommandType = CommandType.Text
                    .CommandText = str
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", "" & GridView.GetFocusedRowCellValue("Roomtypecode"))
                    .Parameters.AddWithValue("@Pricetype", Mid(GridView.GetFocusedRowCellValue("Roompricetype"), 1, 1))
                    rdr = .ExecuteReader
                End With
                mRoomcost = 0
                mBfcost = 0
                rdr.Read()
                If (rdr.HasRows) Then
                    mRoomcost = rdr.Item("Roomcost")
                    mBfcost = rdr.Item("Bfcost")
                End If
                rdr.Close()

                mQuan = GridView.GetFocusedRowCellValue("Roomquan")
                mPrice = GridView.GetFocusedRowCellValue("Roomprice")
                ' For ABF "N", both the breakfast price and the breakfast cost count as zero here.
                ' The room price sum uses Roomprice, not the combined Price column.
                If Mid(GridView.GetFocusedRowCellValue("ABF"), 1, 1) = "N" Then
                    mRoombfprice = 0
                    mBfcost = 0
                Else
                    mRoombfprice = GridView.GetFocusedRowCellValue("Roombfprice")
                End If
                mNight = TxtTotalnight.Value

                ' Each sum adds unit × quantity × nights. Roomprice 1,000 and Roombfprice 200 with
                ' 3 rooms and 2 nights add 6,000 to the room price sum and 1,200 to the breakfast
                ' sum.
                mtmppricetotal = (mPrice * mQuan) * mNight
                Me.mTotalroompriceAll += mtmppricetotal
                mtmpbfpricetotal = (mRoombfprice * mQuan) * mNight
                Me.mTotalbfpriceAll += mtmpbfpricetotal
                mtmpcosttotal = (mRoomcost * mQuan) * mNight
                Me.mTotalroomcostAll += mtmpcosttotal
                mtmpbfcosttotal = (mBfcost * mQuan) * mNight
                Me.mTotalbfcostAll += mtmpbfcosttotal

            End If
            GridView.MoveNext()
        Next

        ' Focus stays on the first row. A caller that needs the edited row must restore its
        ' handle, as the Roomquan branch does.
        GridView.MoveFirst()

    End Sub

#End Region

    ''' <summary>
    ''' Opens the reservation search dialog modally at a fixed position and disposes it once it
    ''' closes, then loads a reservation and moves focus to the document number box.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim FrmSeekrsv As New Frm_seekrsv
        FrmSeekrsv.Location = New Point(159, 101)
        FrmSeekrsv.ShowDialog(Me)
        FrmSeekrsv.Dispose()

        ' ShowRSV receives whatever value myModule.myFormParameterStrA holds after the dialog has
        ' closed.
        ShowRSV(myModule.myFormParameterStrA)

        TxtDocno.Focus()
    End Sub

End Class
