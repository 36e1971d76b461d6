' Lookup and validation handlers for a reservation form. A customer lookup fills the guest fields
' and joins phone and fax numbers into text. A room-type lookup fills the focused grid row from a
' price view and then checks availability night by night. A duplicate check blanks a repeated room
' type, and a payment-grid handler picks a round code from the pay time. Every query reopens the
' shared myConn from myStrConn and closes it afterwards, and values pass to and from the search
' dialogs through the shared myFormParameterStr fields. mChkLoop is cleared while ShowRoomtypecode
' writes grid cells, so code that tests it (CheckDup, GridViewPay_CellValueChanged) returns early
' during those writes.
Imports DevExpress
Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the customer search dialog modally, then loads whatever code the dialog left in
    ''' myFormParameterStrA; an empty code makes ShowArcode return without changing the form.
    ''' </summary>
    Private Sub BtnSeekAr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekAr.Click

        Dim frmseekarcode As New Frm_seekarcode With {.Location = New Point(159, 101)}
        frmseekarcode.ShowDialog(Me)

        ' ShowDialog blocks until the search form closes, so the shared parameter is read only
        ' after the user has finished choosing.
        ShowArcode(myFormParameterStrA)
        TxtRsvcode.Focus()

    End Sub
    ''' <summary>
    ''' Fills the customer fields from the first Arcode row matching SeekCode. It then builds the
    ''' telephone and fax boxes from that customer's Arphone rows, keeping at most two numbers of
    ''' each kind, joined by commas.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)

        Dim myCommand As New OleDb.OleDbCommand
        Dim GetSQL, GetFaxno, GetTelno As String
        Dim mReader As OleDb.OleDbDataReader
        Dim GetFaxcnt, GetTelcnt As Integer

        Try
            ' An empty code returns before the connection is touched; a Nothing SeekCode raises
            ' here inside the Try and is reported by the message box.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            ' The connection must be closed before its ConnectionString can be reassigned, so an
            ' open connection left by earlier code is closed first.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' The ? is an OleDb positional placeholder, so parameters bind in the order they are
            ' added and the @Arcode name is only a label.
            GetSQL = "Select * From Arcode Where Arcode=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = GetSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", SeekCode)
            End With

            mReader = myCommand.ExecuteReader

            ' Only the first matching row is read; when there are no rows the whole fill is
            ' skipped and the form keeps its current values.
            mReader.Read()

            If mReader.HasRows Then

                ' A DBNull column fails the implicit conversion to String and jumps to the Catch,
                ' leaving the fields filled so far in place.
                TxtRsvcode.Text = mReader("Arcode")
                TxtRsvtitle.Text = mReader("Artitle")
                TxtRsvname.Text = mReader("Arname")
                TxtRsvaddr1.Text = mReader("Arcallname")
                TxtRsvaddr1.Text = mReader("Araddr1")
                TxtRsvaddr2.Text = mReader("Araddr2")
                TxtRsvemail.Text = mReader("Aremail")
                ComboRsvpricetype.Text = mReader("Arpricetype")
                ' The first reader is closed before the same command and connection run the phone
                ' query, because the connection allows only one open reader.
                mReader.Close()

                '-Read Arphone
                GetSQL = "Select * From Arphone Where Arcode=?"
                With myCommand
                    .CommandType = CommandType.Text
                    .CommandText = GetSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Arcode", SeekCode)
                End With

                mReader = myCommand.ExecuteReader

                ' Both lists start empty, and each has its own counter that caps it at two
                ' numbers.
                GetFaxno = ""
                GetTelno = ""
                GetFaxcnt = 0
                GetTelcnt = 0
                ' Each phone row feeds exactly one list: type "4" goes to the fax text and every
                ' other type to the telephone text. Each entry is prefixed with a comma and, when
                ' Arphoneext is not empty, followed by "-" and the extension.
                Do While mReader.Read

                    'Read TELNO
                    If mReader("Arphonetype") <> "4" Then
                        GetFaxcnt = GetFaxcnt + 1
                        ' The counter is incremented before the test, so "< 3" keeps the first two
                        ' rows. For example, telephone rows A, B and C with no extensions give
                        ' ",A,B".
                        If GetFaxcnt < 3 Then
                            GetTelno = GetTelno & "," + mReader("Arphoneno")
                            If mReader("Arphoneext").Length <> 0 Then GetTelno = GetTelno & "-" & mReader("Arphoneext")
                        End If
                    End If

                    '-Read Fax
                    If mReader("Arphonetype") = "4" Then
                        GetTelcnt = GetTelcnt + 1
                        If GetTelcnt < 3 Then
                            GetFaxno = GetFaxno & "," + mReader("Arphoneno")
                            If mReader("Arphoneext").Length <> 0 Then GetFaxno = GetFaxno & "-" & mReader("Arphoneext")
                        End If
                    End If
                Loop

                ' Mid starting at position 2 drops the leading comma, so ",A-12,B" becomes
                ' "A-12,B". A box whose list stayed empty keeps its previous text.
                If GetTelno.Length > 0 Then TxtRsvtel.Text = Mid(GetTelno, 2, GetTelno.Length)
                If GetFaxno.Length > 0 Then
                    TxtRsvfax.Text = Mid(GetFaxno, 2, GetFaxno.Length)
                    myConn.Close()
                End If

            End If

            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Passes the stay dates to the room search dialog through the shared parameters, then loads
    ''' the chosen room type into the focused grid row.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit4.ButtonClick

        myFormParameterStrB = TxtBeginday.DateTime
        myFormParameterStrC = TxtEndday.DateTime

        Dim frmseekroom As New Frm_seekroomrsv With {.Location = New Point(159, 101)}
        frmseekroom.ShowDialog(Me)

        ShowRoomtypecode(myFormParameterStrA)
        mChkLoop = True
    End Sub
    ''' <summary>
    ''' Writes the View_roomtype prices and costs for SeekCode and the selected price type into the
    ''' focused row, with defaults of one room, no breakfast and the form's night count. It then
    ''' checks availability and recalculates totals.
    ''' </summary>
    Private Sub ShowRoomtypecode(ByVal SeekCode As String)

        ' Cleared before any cell is written, so code guarded by mChkLoop ignores the edits made
        ' here until it is set again.
        mChkLoop = False

        Dim myCommand As New OleDb.OleDbCommand
        Dim GetSQL As String
        Dim mReader As OleDb.OleDbDataReader

        Dim mRowhandle As Integer
        Dim mRoomqty As Decimal

        Dim mRemain As Boolean

        Try
            ' Exit Sub here skips the reset at the end of the method, so mChkLoop stays False
            ' until the caller sets it after the dialog.
            If SeekCode.Length = 0 Then Exit Sub

            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            GetSQL = "Select * From View_roomtype Where Roomtypecode=? And " & _
                                                        "Pricetype=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = GetSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", SeekCode)
                ' Only the first character of the price type combo text is matched against the
                ' Pricetype column.
                .Parameters.AddWithValue("@Pricetype", Mid(ComboRsvpricetype.Text, 1, 1))
            End With

            mReader = myCommand.ExecuteReader
            mReader.Read()
            ' When no row matches, only the code and description are blanked; quantity, prices and
            ' costs keep their earlier values and still feed the checks below.
            If mReader.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), mReader("Roomtypecode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), mReader("Roomtypedes"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomquan"), 1)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roompricetype"), mReader("Pricetype"))
                GridView.SetFocusedRowCellValue(GridView.Columns("ABF"), "N")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), mReader("Roomprice"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), mReader("Roombfprice"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Night"), TxtTotalnight.Value)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), mReader("Roomcost"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), mReader("Bfcost"))
            Else
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
            End If

            mReader.Close()
            myConn.Close()

            '-Check RoomRemain
            mRoomqty = GridView.GetFocusedRowCellValue("Roomquan")
            mRemain = True
            mRowhandle = GridView.FocusedRowHandle
            ' FuncCalRoomremain shows its own message when rooms run short. The focused row handle
            ' is saved before the call and restored after it.
            mRemain = FuncCalRoomremain(GridView.GetFocusedRowCellValue("Roomtypecode"), mRoomqty)
            KeyPreview = False
            GridView.FocusedRowHandle = mRowhandle

            ' Set before CalAmount, so any guarded handlers triggered while totals are recomputed
            ' run normally again.
            mChkLoop = True

            '-CalAmount
            CalAmount()
            KeyPreview = True

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        ' Reached after both success and a caught error, so the flag is restored even when a query
        ' fails.
        mChkLoop = True

    End Sub
    ''' <summary>
    ''' Returns True when enough rooms of ChkRoomtypecode remain for Roomqeq rooms on every night of
    ''' the stay. Each night's count is all rooms of the type, minus rooms in status NOU, minus
    ''' reserved rooms summed from View_rsv with status R, minus in-house sales counted in View_sale
    ''' with status I. When an exception is caught, the function ends without a Return and so yields
    ''' False.
    ''' </summary>
    Function FuncCalRoomremain(ByVal ChkRoomtypecode, ByVal Roomqeq) As Boolean

        Dim mCommand As New OleDb.OleDbCommand
        Dim mGetAll, mGetIn, mGetRsve, mGetNoug As Integer
        Dim mStrSQL As String
        Dim MyCal_date As DateTime

        Dim mReader As OleDb.OleDbDataReader

        ' Trim turns Nothing into an empty string, so a missing or blank code is treated as
        ' available without any query.
        If Trim(ChkRoomtypecode).Length = 0 Then
            mChkLoop = True
            Return True
        End If

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            '-Check roomtype file
            mStrSQL = "Select Count(*) As Chktype " & _
                      " From Roomtypecode Where Roomtypecode =?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mStrSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", CStr(ChkRoomtypecode))
            End With

            mReader = mCommand.ExecuteReader
            mReader.Read()

            '-ไม่พบรหัสห้อง
            If IsDBNull(mReader("Chktype")) Then
                mReader.Close()
                myConn.Close()
                mChkLoop = True
                Return True
            End If

            '-ไม่พบรหัสห้อง
            If mReader("Chktype") = 0 Then
                mReader.Close()
                myConn.Close()
                mChkLoop = True
                Return True
            End If
            mReader.Close()

            ' Counts every physical room of the type; this total is the starting figure for each
            ' night's remaining count.
            mStrSQL = "Select Count(*) As GAll From Roomcode Where Roomtypecode =?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mStrSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", CStr(ChkRoomtypecode))
            End With
            mReader = mCommand.ExecuteReader
            mReader.Read()
            If (Not IsDBNull(mReader("GAll"))) Then
                mGetAll = mReader("GAll")
            Else
                mGetAll = 0
            End If
            mReader.Close()

            'ดึงห้องเสีย
            mStrSQL = "Select Count(*) As GNouse From Roomcode Where Roomtypecode =? "
            mStrSQL = mStrSQL & "And Roomstatus='NOU'"

            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mStrSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", CStr(ChkRoomtypecode))
            End With
            mReader = mCommand.ExecuteReader
            mReader.Read()
            If (Not IsDBNull(mReader("GNouse"))) Then
                mGetNoug = mReader("GNouse")
            Else
                mGetNoug = 0
            End If
            mReader.Close()

            ' The totals and out-of-use count are fetched once, while reservations and in-house
            ' sales are queried again for each night.
            MyCal_date = TxtBeginday.DateTime
            mGetRsve = 0
            mGetIn = 0
            ' The loop runs from TxtBeginday up to the day before TxtEndday, because the guest
            ' leaves on the end date. For example, a stay from the 1st to the 3rd checks the 1st
            ' and 2nd.
            Do While MyCal_date < TxtEndday.DateTime.Date

                '- RSV
                mStrSQL = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(MyCal_date)
                mStrSQL = mStrSQL & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(MyCal_date) & " <> Endday "
                mStrSQL = mStrSQL & "And Roomtypecode =?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", CStr(ChkRoomtypecode))
                End With
                mReader = mCommand.ExecuteReader
                mReader.Read()
                If (Not IsDBNull(mReader("GRSV"))) Then
                    ' Reservations are summed by Roomquan because one reservation can hold several
                    ' rooms, whereas in-house sales below are counted as one room per row.
                    mGetRsve = mReader("GRSV")
                Else
                    mGetRsve = 0
                End If
                mReader.Close()

                '-Saleinhouse
                mStrSQL = "Select Count(*) As GIN From View_sale Where " & SeekDate(MyCal_date)
                mStrSQL = mStrSQL & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(MyCal_date) & " <> Endday "
                mStrSQL = mStrSQL & "And Roomtypecode =?"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", CStr(ChkRoomtypecode))
                End With
                mReader = mCommand.ExecuteReader
                mReader.Read()
                If (Not IsDBNull(mReader("GIN"))) Then
                    mGetIn = mReader("GIN")
                Else
                    mGetIn = 0
                End If
                mReader.Close()

                '-Check remain
                If (mGetAll - mGetNoug - mGetRsve - mGetIn) < Roomqeq Then
                    MessageBox.Show("ห้องพักไม่พอในวันที่ " & MyCal_date.Date & " จำนวนคงเหลือ : " & (mGetAll - mGetNoug - mGetRsve - mGetIn), "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Return False
                End If

                ' When TxtBeginday is already on or after the end date, the loop never runs and
                ' the function returns True.
                MyCal_date = DateAdd(DateInterval.Day, 1, MyCal_date)
            Loop

            myConn.Close()
            Return True

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Function
    ''' <summary>
    ''' When LocateRowByMultipleValues returns a row handle of zero or more for the focused row's
    ''' Roomtypecode, warns and resets that row. The reset sets blank or zero values, price type A
    ''' and no breakfast, then recomputes totals. Does nothing while mChkLoop is False or when the
    ''' focused code is empty.
    ''' </summary>
    Private Sub CheckDup()

        If mChkLoop = False Then Exit Sub
        Dim MyCheckSelect(0) As DevExpress.XtraGrid.Columns.GridColumn
        Dim KeyValue(0) As Object
        Dim StringMark, Rowpos As String
        Dim ChkRowLocate, Rowcount, mRowHandle As Integer
        Dim getstring As String

        mRowHandle = GridView.FocusedRowHandle
        Rowcount = GridView.RowCount
        ' Roomtypecode here is the grid column object that serves as the single search key column;
        ' KeyValue holds the matching value.
        MyCheckSelect(0) = Roomtypecode
        getstring = GridView.GetFocusedRowCellValue("Roomtypecode")
        KeyValue(0) = getstring

        ChkRowLocate = LocateRowByMultipleValues(GridView, MyCheckSelect, KeyValue, 0)
        If GridView.GetFocusedRowCellValue("Roomtypecode") <> "" Then
            If ChkRowLocate < 0 Then 'not found
                StringMark = "Not Found"
                Rowpos = mRowHandle
            Else
                StringMark = ChkRowLocate
                Rowpos = mRowHandle
            End If

            If StringMark <> "Not Found" Then
                MessageBox.Show("รหัสประเภทห้องซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                GridView.FocusedRowHandle = mRowHandle
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomquan"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roompricetype"), "A")
                GridView.SetFocusedRowCellValue(GridView.Columns("ABF"), "N")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Night"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), 0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), 0)
                ' Zeroes the form-level running values so the cleared row adds nothing when
                ' CalAmount recomputes.
                mPrice = 0
                mRoomcostamount = 0
                mBfcostamount = 0
                mAmount = 0

                CalAmount()

            End If
        End If

        mChkLoop = True
    End Sub


    ''' <summary>
    ''' When Paymoney changes, stores in the row the Roundcode whose Roundbegin to Roundchkend range
    ''' contains the row's Timepay. If nothing matches, it takes the second row of an unfiltered
    ''' Roundcode query, or an empty code when there are fewer than two rows. Totals are
    ''' recalculated afterwards.
    ''' </summary>
    Private Sub GridViewPay_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewPay.CellValueChanged
        Dim mCommand As New OleDb.OleDbCommand
        Dim mStrSQL, mChkFoundth As String
        Dim mReader As OleDb.OleDbDataReader
        Dim mCntcursor As Integer
        Dim mSelStrCode As String

        If mChkLoop = False Then Exit Sub

        If e.Column.Name = "Paymoney" Then
            mCommand = New OleDb.OleDbCommand
            mChkFoundth = "N"

            If myConn.State = ConnectionState.Open Then myConn.Close() ' close connection 
            myConn.ConnectionString = myStrConn  ' Connect to connection 
            myConn.Open()
            Try

            mStrSQL = "Select * From Roundcode Where ? Between Roundbegin  "
            mStrSQL = mStrSQL & " And Roundchkend "

            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mStrSQL
                .Connection = myConn
                .Parameters.Clear()
                ' Convert.ToString turns a Nothing or DBNull Timepay into an empty string, so the
                ' range query still runs and simply may not match.
                .Parameters.AddWithValue("@Timepay", Convert.ToString(GridViewPay.GetFocusedRowCellValue("Timepay")))
            End With
            mReader = mCommand.ExecuteReader
            mReader.Read()
            ' When several rounds contain the time, only the first row the reader returns is used.
            If mReader.HasRows Then
                mSelStrCode = mReader("Roundcode")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Roundcode"), mReader("Roundcode"))
                mChkFoundth = "Y"
            End If
            mReader.Close()

            If mChkFoundth = "N" Then
                mCntcursor = 0
                mSelStrCode = ""

                mStrSQL = "Select * From Roundcode"
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mStrSQL
                    .Connection = myConn
                    .Parameters.Clear()
                End With
                mReader = mCommand.ExecuteReader
                ' The query has no ORDER BY, so the row taken is second in whatever order the
                ' provider returns. For example, rows R1, R2 and R3 give R2, and a single row
                ' leaves the code empty.
                Do While mReader.Read

                    mCntcursor = mCntcursor + 1
                    If mCntcursor = 2 Then
                        If Not IsDBNull(mReader("Roundcode")) Then
                            mSelStrCode = mReader("Roundcode")
                        End If
                    End If

                Loop
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Roundcode"), mSelStrCode)
                mReader.Close()
            End If
            Finally
                ' The Try has no Catch, so the connection is closed here and any error then passes
                ' on to the caller, skipping CalAmount.
                myConn.Close()
            End Try

            ' Runs only for Paymoney edits, after the round code has been written, so totals
            ' reflect the updated row.
            CalAmount()

        End If
    End Sub

End Class
