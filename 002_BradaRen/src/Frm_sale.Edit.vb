Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports DevExpress.XtraEditors
Imports System.Drawing.Color

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region " Procedure "


    ''' <summary>
    ''' Saves changes to an existing sale document as one database transaction. It checks the mode,
    ''' the user's rights and the required fields, then asks for confirmation. It reopens the
    ''' connection and reads the old header. It deletes the old detail, guest and service rows and
    ''' rebuilds them from the grids. In checkout it may take the next receipt number. It then
    ''' rewrites Salehead, replaces the deposit and payment rows, marks the reservation, writes the
    ''' log and commits. Any exception rolls everything back.
    ''' </summary>
    Private Sub EditData()

        ' One command object is reused for every statement, and each use sets CommandText,
        ' Connection and Transaction again, so every statement runs inside Mytransaction on
        ' myConn.
        Dim cmdTmp As New OleDbCommand
        ' arstatus is the value written back to Salehead.Salestatus: "O" in checkout mode,
        ' otherwise the status already stored on the document.
        Dim Str, Cmt, arstatus As String
        Dim Mytransaction As OleDbTransaction
        Dim myDataReader As OleDbDataReader
        Dim i, n, m As Integer
        ' mTaxdocno keeps the receipt number already stored on the document. If it is not blank,
        ' no new number is taken from the Docno table.
        Dim mOldSalestatus, mTaxdocno As String
        ' These hold the Docno counters after adding one, and that value is written back as the
        ' new counter.
        Dim mOldTempDocrun, mOldTaxdocrun As Integer

        'มีการป้อนเลขที่เอกสาร
        If mySaleMode = "I" Then Return

        ' Without a document number the later queries have nothing to match, so the method stops
        ' before opening the connection.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End If

        ' Checkout mode needs the add right. Without it the method returns quietly, with no
        ' message.
        If mySaleMode = "O" Then
            Cmt = "ต้องการบันทึกข้อมูลนี้หรือไม่ ?"
            'ตรวจสอบสิทธิการบันทึกใหม่
            If mCanadd = False Then
                Return
            End If

        End If
        ' Mode "A" updates an existing document and needs the edit right. It also returns quietly
        ' when that right is missing.
        If mySaleMode = "A" Then
            Cmt = "ต้องการปรับปรุงข้อมูลนี้หรือไม่ ?"
            'ตรวจสอบสิทธิการแก้ไข
            If mCanedit = False Then
                Return
            End If
        End If
        ' เมื่อเช็คเอ้าท์
        If mySaleMode = "O" Then
            ' Checkout needs a receipt number in the box before saving, even though that text may
            ' later be replaced by the stored Taxdoc or by a newly generated number.
            If TxtTaxdoc.Text.Length = 0 Then
                MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! ", _
                                "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
        End If

        ' Answering No ends the method before any database work, so nothing has to be rolled back.
        If (MessageBox.Show(Cmt, "Message", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                Windows.Forms.DialogResult.No) Then
            Return
        End If

        Try
            ' The wait cursor is put back in the Finally block, whatever path the method leaves
            ' by.
            Cursor.Current = Cursors.WaitCursor

            ' ''คำนวณ
            CalAmount()

            ' Any open connection is closed and reopened with myStrConn, so the transaction begins
            ' on a freshly opened connection. Finally closes it again.
            With myConn

                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With

            ' Every later statement joins this ReadCommitted transaction. A failure anywhere
            ' undoes the deletes, the inserts and the counter updates together.
            Mytransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ตรวจสอบความถูกต้อง
            Str = "Select * From Salehead Where Docno='" & QuoteSql(TxtDocno.Text) & "'"
            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                ' This first read only confirms that the header row exists before anything is
                ' deleted.
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            ' Read is called before HasRows is checked. A missing document shows a warning and
            ' returns, and Finally still restores the cursor and closes the connection.
            If Not myDataReader.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", _
                  "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If
            ' The reader must be closed before the same connection runs another command, because
            ' an OleDb connection allows only one open reader at a time.
            myDataReader.Close()

            'เช็คสถานะเก่า
            mTaxdocno = ""
            ' The header is read again, this time for its stored status, Taxdoc and Rsvdocno,
            ' which decide what the later steps do.
            Str = "Select * From Salehead Where Docno='" & QuoteSql(TxtDocno.Text) & "'"
            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()

            If myDataReader.HasRows Then

                ' In checkout the status becomes "O" and any receipt number already stored is
                ' shown again in TxtTaxdoc. Saving a checked-out document twice therefore reuses
                ' its number instead of taking a new one.
                If mySaleMode = "O" Then
                    arstatus = "O" 'เช็คเอ้าท์
                    mTaxdocno = Trim(myDataReader("Taxdoc"))
                    If Trim(mTaxdocno).Length > 0 Then
                        TxtTaxdoc.Text = Trim(myDataReader("Taxdoc"))
                    End If
                Else
                    ' In other modes the stored Salestatus is kept unchanged and written back by
                    ' the header update.
                    arstatus = myDataReader("Salestatus")
                End If

                'automatic cacnceled  Advance Reservation  #Log_34#
                Str = "Update RSVhead Set Rsvstatus='R' "
                ' The reservation linked before this edit goes back to status 'R'. Rsvdocno is
                ' read before the reader is closed, and the reader is closed before
                ' ExecuteNonQuery runs on the same connection.
                Str = Str & " Where Docno='" & myDataReader("Rsvdocno") & "' "
                myDataReader.Close()

                With cmdTmp
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = Mytransaction
                    ' Later the reservation now shown on the form is set to 'A'. If the user
                    ' changed the reservation, the old one ends at 'R' and the new one at 'A'. If
                    ' it is unchanged, the net result is 'A'.
                    .ExecuteNonQuery()
                End With

            End If

            'กลับสต็อคของเก่า
            RecallStock(Mytransaction)

            'ลบรายการเก่าออก
            Str = "Delete From Saledetail "
            ' RecallStock runs above, while the old Salestlink rows still exist. All detail, guest
            ' and service rows for the document are then deleted so they can be rebuilt exactly
            ' from the grids.
            Str = Str & "Where Docno='" & QuoteSql(TxtDocno.Text) & "'"

            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                .ExecuteNonQuery()
            End With

            Str = "Delete From Saleguestname "
            Str = Str & "Where Docno='" & QuoteSql(TxtDocno.Text) & "'"

            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                .ExecuteNonQuery()
            End With

            Str = "Delete From Salestlink "
            Str = Str & "Where Docno='" & QuoteSql(TxtDocno.Text) & "'"

            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                .ExecuteNonQuery()
            End With

            ' These two totals are rebuilt only from the room rows saved below. For example, two
            ' rooms with Roomcost 500 and 700 give mTotalroomcost 1200, which is then written to
            ' Salehead.
            mTotalroomcost = 0 : mTotalbfcost = 0

            'บันทึกใหม่  (Detail) ห้องพัก
            GridViewRoom.MoveFirst()
            ' The loop walks the grid by focus: MoveFirst before the loop and MoveNext at its end.
            ' GetFocusedRowCellValue always reads the row that has focus, and i is only a counter.
            For i = 0 To GridViewRoom.RowCount - 1

                ' Rows with an empty Roomcode are skipped, but the focus still moves on at the end
                ' of the loop.
                If GridViewRoom.GetFocusedRowCellValue("Roomcode").Length > 0 Then
                    Str = "Insert Into Saledetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Roompricetype,ABF,"
                    Str = Str & " Roomprice,Roombfprice,Price,Night,Roomamount,Stamount,Stcostamount,Saleamount,Roomcost,Bfcost,Totalpax)"
                    Str = Str & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                    Str = Str & "'" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "',"
                    Str = Str & "'" & GridViewRoom.GetFocusedRowCellValue("Roomtypecode") & "',"
                    Str = Str & "'" & GridViewRoom.GetFocusedRowCellValue("Roomtypedes") & "',"
                    ' Mid keeps only the first character of the combo text, so a value such as "1
                    ' ..." is stored as "1". ABF is stored the same way.
                    Str = Str & "'" & Mid(GridViewRoom.GetFocusedRowCellValue("Roompricetype"), 1, 1) & "',"
                    Str = Str & "'" & Mid(GridViewRoom.GetFocusedRowCellValue("ABF"), 1, 1) & "',"
                    ' Numeric cells are joined in without quotes, so their text form becomes the
                    ' SQL literal as it stands.
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Roomprice") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Roombfprice") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Price") & ","
                    ' The night count comes from the header's TxtTotalnight, so every room row
                    ' gets the same Night value.
                    Str = Str & "" & TxtTotalnight.Value & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Roomamount") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Stamount") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Stcostamount") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Saleamount") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Roomcost") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Bfcost") & ","
                    Str = Str & "" & GridViewRoom.GetFocusedRowCellValue("Totalpax") & ")"

                    With cmdTmp
                        .CommandType = CommandType.Text
                        .CommandText = Str
                        .Connection = myConn
                        .Transaction = Mytransaction
                        .ExecuteNonQuery()
                    End With

                    ' Costs are added only for rooms that were inserted, and they feed
                    ' Totalroomcost and Totalbfcost in the header update.
                    mTotalroomcost = mTotalroomcost + GridViewRoom.GetFocusedRowCellValue("Roomcost")
                    mTotalbfcost = mTotalbfcost + GridViewRoom.GetFocusedRowCellValue("Bfcost")

                    'บันทึกรายการลูกค้า
                    dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "' "
                    ' Rebinding the guest grid to the table filtered by this room's code means
                    ' GridViewGuest now lists only this room's guests. The same grid is therefore
                    ' reused as a per-room cursor.
                    GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")
                    GridViewGuest.MoveFirst()
                    ' Item is n + 1, the grid position, so a skipped blank row leaves a gap. With
                    ' rows 1 and 3 filled and row 2 blank, the items saved are 1 and 3.
                    For n = 0 To GridViewGuest.RowCount - 1
                        ' A guest row is saved when it has either a guest code or a guest name.
                        If GridViewGuest.GetFocusedRowCellValue("Guestcode").Length > 0 Or GridViewGuest.GetFocusedRowCellValue("Guestname").Length > 0 Then

                            Str = "Insert Into Saleguestname (Docno,Roomcode,Item,Guestcode,Guesttitle,Guestname, "
                            Str = Str & " Guestaddr1 , Guestaddr2 , Guesttel ,Guestfax ,Guestemail , Nationcode ,"
                            Str = Str & " Occcode , IDCard , PassportNo , VisaNo , Carregno , Guestbirthday , Arr , Dep , Bytrans , Guestcomment)"
                            Str = Str & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Roomcode") & "',"
                            Str = Str & "" & n + 1 & ","
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guestcode") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guesttitle") & "',"
                            Str = Str & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestname")) & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guestaddr1") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guestaddr2") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guesttel") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guestfax") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guestemail") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Nationcode") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Occcode") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("IDCard") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("PassportNo") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("VisaNo") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Carregno") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Guestbirthday") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Arr") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Dep") & "',"
                            Str = Str & "'" & GridViewGuest.GetFocusedRowCellValue("Bytrans") & "',"
                            Str = Str & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestcomment")) & "')"

                            With cmdTmp
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = Mytransaction
                                .ExecuteNonQuery()
                            End With
                        End If
                        GridViewGuest.MoveNext()
                    Next n

                    'บันทึกรายการค่าใช้จ่าย
                    dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "' "
                    ' The service grid is filtered to the current room in the same way, so each
                    ' Salestlink row is saved under the room it belongs to.
                    GridControlSt.DataSource = dsSalest.Tables("Salestlink")
                    GridViewSt.MoveFirst()
                    ' Item is m + 1 by grid position, with the same gaps as the guest items when
                    ' blank rows are skipped.
                    For m = 0 To GridViewSt.RowCount - 1
                        If GridViewSt.GetFocusedRowCellValue("Stcode").Length > 0 Then
                            Str = "Insert Into Salestlink(Docno,Roomcode,Item,Stcode,Stdes,Stitem,"
                            Str = Str & "Stcount,Cutlocation,Stcut,Cuttype,Costtype,Stquan,Cutquan,Stcost,Stpricetype,"
                            Str = Str & "Stprice,Sumstcost,Sumstprice,Incomecode,Stusercode,Saleday)"
                            Str = Str & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Roomcode") & "',"
                            Str = Str & "" & m + 1 & ","
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Stcode") & "',"
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Stdes") & "',"
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Stitem") & ","
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Stcount") & "',"
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Cutlocation") & "',"
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Stcut") & ","
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Cuttype") & "',"
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Costtype") & "',"
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Stquan") & ","
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Cutquan") & ","
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Stcost") & ","
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Stpricetype") & "',"
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Stprice") & ","
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Sumstcost") & ","
                            Str = Str & "" & GridViewSt.GetFocusedRowCellValue("Sumstprice") & ","
                            Str = Str & "'" & GridViewSt.GetFocusedRowCellValue("Incomecode") & "',"
                            ' Stusercode is always the logged-in user, not a value taken from the
                            ' grid row.
                            Str = Str & "'" & myUserCode & "',"
                            Str = Str & "'" & CheckDate(GridViewSt.GetFocusedRowCellValue("Saleday")) & "')"


                            ' After each service row is inserted, Cutstock runs with the same
                            ' transaction while GridViewSt still has focus on that row.
                            With cmdTmp
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = Mytransaction
                                .ExecuteNonQuery()
                            End With
                            'ทำรายการตัดสต็อค
                            Cutstock(Mytransaction)

                        End If
                        ' MoveNext runs for every service row, saved or skipped, so the loop count
                        ' matches the number of rows in the filtered grid.
                        GridViewSt.MoveNext()
                    Next m

                End If

                ' This advances the room focus even for skipped rows, keeping the focus in step
                ' with i.
                GridViewRoom.MoveNext()
            Next i


            'ดึงเลขที่เอกสาร ใบเสร็จตัวจริง
            If mySaleMode = "O" Then 'เช็คเอ้าท์

                ' A new receipt number is taken only when the document had no stored Taxdoc and
                ' both myRunDoc and mChkrunbill are "Y". Otherwise TxtTaxdoc keeps its current
                ' text.
                If mTaxdocno.length = 0 Then

                    If myRunDoc = "Y" Then
                        If mChkrunbill = "Y" Then

                            ' Only the first row of Docno is read, and the Update below has no
                            ' Where clause, so Docno is used as a table of counters.
                            Str = "Select * From Docno"

                            With cmdTmp
                                .CommandType = CommandType.Text
                                .CommandText = Str
                                .Connection = myConn
                                .Transaction = Mytransaction
                                myDataReader = .ExecuteReader
                            End With

                            myDataReader.Read()
                            If myDataReader.HasRows Then

                                ' Tax type "3" uses the Tempdocref/Tempdocrun pair, and any other
                                ' type uses Taxdocref/Taxdocrun. For example, a counter of 41
                                ' gives the prefix followed by RunDigit(42), and 42 is stored
                                ' back.
                                If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                                    TxtTaxdoc.Text = (myDataReader("Tempdocref") & _
                                    RunDigit(myDataReader("Tempdocrun") + 1))
                                    mOldTempDocrun = myDataReader("Tempdocrun")
                                    mOldTempDocrun = mOldTempDocrun + 1

                                    ' The reader is closed before the counter update runs on the
                                    ' same connection.
                                    myDataReader.Close()

                                    ' The increment is written inside the transaction, so a
                                    ' rollback also undoes the number that was taken.
                                    Str = "Update Docno Set  " & _
                                           "Tempdocrun=" & mOldTempDocrun & ""

                                    With cmdTmp
                                        .CommandType = CommandType.Text
                                        .CommandText = Str
                                        .Connection = myConn
                                        .Transaction = Mytransaction
                                        .ExecuteNonQuery()
                                    End With

                                Else

                                    ' Same steps for the other tax types: the prefix plus RunDigit
                                    ' of the next counter, with the counter then moved forward by
                                    ' one.
                                    TxtTaxdoc.Text = (myDataReader("Taxdocref") & _
                                     RunDigit(myDataReader("Taxdocrun") + 1))
                                    mOldTaxdocrun = myDataReader("Taxdocrun")
                                    mOldTaxdocrun = mOldTaxdocrun + 1

                                    myDataReader.Close()

                                    Str = "Update Docno Set " & _
                                           "Taxdocrun=" & mOldTaxdocrun & ""

                                    With cmdTmp
                                        .CommandType = CommandType.Text
                                        .CommandText = Str
                                        .Connection = myConn
                                        .Transaction = Mytransaction
                                        .ExecuteNonQuery()
                                    End With
                                End If

                            End If
                            ' Closing again covers the case with no Docno row, and it has no
                            ' effect when the reader is already closed.
                            myDataReader.Close()
                        End If
                    End If
                End If
            End If

            ' Every header field is rewritten from the form controls and the form-level totals in
            ' one statement, keyed by the document number.
            Str = "Update  Salehead Set "
            Str = Str & " Days='" & CheckDate(TxtDays.DateTime) & "',"
            Str = Str & "Times='" & TxtTimes.Text & "',"
            Str = Str & "Usercode='" & myUserCode & "',"

            Str = Str & "Salecode='" & TxtSalecode.Text & "',"
            Str = Str & "Rsvdocno='" & TxtRsvdocno.Text & "',"
            Str = Str & "Chktype='" & Mid(ComboChktype.Text, 1, 1) & "',"
            Str = Str & "Beginday='" & CheckDate(TxtBeginday.DateTime) & "',"
            Str = Str & "Begintime='" & TxtBegintime.Text & "',"
            Str = Str & "Endday='" & CheckDate(TxtEndday.DateTime) & "',"
            Str = Str & "Endtime='" & TxtEndtime.Text & "',"

            Str = Str & "Totalnight=" & TxtTotalnight.Value & ","
            Str = Str & "Saletype='" & Mid(ComboSaletype.Text, 1, 1) & "',"
            Str = Str & "Dateline='" & CheckDate(TxtDateline.DateTime) & "',"
            Str = Str & "Taxtype='" & Mid(ComboTaxtype.Text, 1, 1) & "',"
            Str = Str & "Taxrate=" & TxtTaxrate.Value & ","

            ' By this point TxtTaxdoc holds either the typed number, the number already stored, or
            ' a newly generated one.
            Str = Str & "Taxdoc='" & TxtTaxdoc.Text & "',"
            Str = Str & "Arcode='" & TxtArcode.Text & "',"
            Str = Str & "Artitle='" & TxtArtitle.Text & "',"
            Str = Str & "Arname='" & TxtArname.Text & "',"
            Str = Str & "Araddr1='" & TxtAraddr1.Text & "',"

            Str = Str & "Araddr2='" & TxtAraddr2.Text & "',"
            Str = Str & "Artel='" & TxtArtel.Text & "',"
            Str = Str & "Arfax='" & TxtArfax.Text & "',"
            Str = Str & "Aremail='" & TxtAremail.Text & "',"
            Str = Str & "Arpricetype='" & Mid(ComboArpricetype.Text, 1, 1) & "',"

            Str = Str & "Comments='" & TxtComments.Text & "',"
            ' mTotalroomprice, mTotalbfprice, mTotalamount and mTotalstcost are not set in this
            ' method, so they carry whatever values the form holds at this point.
            Str = Str & "Totalroomprice=" & mTotalroomprice & ","
            Str = Str & "Totalbfprice=" & mTotalbfprice & ","
            Str = Str & "Totalroomamount=" & TxtTotalroomamount.Value & ","
            Str = Str & "Totalstamount=" & TxtTotalstamount.Value & ","

            Str = Str & "Totalsaleamount=" & TxtTotalsaleamount.Value & ","
            Str = Str & "Servicechartpercent=" & TxtServicechartpercent.Value & ","
            Str = Str & "Servicechartmoney=" & TxtServicechartmoney.Value & ","
            Str = Str & "Totalamount=" & mTotalamount & ","

            Str = Str & "Totalreducepercent=" & TxtTotalreducepercent.Value & ","
            Str = Str & "Totalreduce=" & TxtTotalreduce.Value & ","
            Str = Str & "Totalall=" & TxtTotalall.Value & ","
            Str = Str & "Totaltrade=" & TxtTotaltrade.Value & ","
            Str = Str & "Totaltax=" & TxtTotaltax.Value & ","

            Str = Str & "Totalrsv=" & TxtTotalrsv.Value & ","
            Str = Str & "Totaldiposit=" & TxtTotaldiposit.Value & ","
            Str = Str & "Totalpay=" & TxtTotalpay.Value & ","

            Str = Str & "Totalremain=" & TxtTotalremain.Value & ","
            Str = Str & "Totalroomcost=" & mTotalroomcost & ","
            Str = Str & "Totalbfcost=" & mTotalbfcost & ","
            Str = Str & "Totalstcost=" & mTotalstcost & ","
            ' Total cost is the sum of the three cost totals. For example, 1200 + 300 + 150 gives
            ' 1650.
            mTotalcost = mTotalroomcost + mTotalbfcost + mTotalstcost
            Str = Str & "Totalcost=" & mTotalcost & ","
            ' arstatus comes from the header read near the start of the method, or is "O" in
            ' checkout.
            Str = Str & "Salestatus='" & arstatus & "',"

            ' Sale type "2" sets Arstatus to "N", and every other type sets "Y". The result is
            ' also left in the form field mArstatus.
            If Mid(ComboSaletype.Text, 1, 1) = "2" Then
                mArstatus = "N"
            Else
                mArstatus = "Y"
            End If

            Str = Str & "Arstatus='" & mArstatus & "' "

            Str = Str & " Where Docno='" & QuoteSql(TxtDocno.Text) & "'"

            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                .ExecuteNonQuery()
            End With

            'ลบรายการรับมัดจำ และรับชำระเงิน
            Str = "Delete From Receivemoney "
            ' Only receipts of type '2', the deposits, are removed here. Type '3' is replaced
            ' separately below, and any other receive type is left untouched.
            Str = Str & "Where Docno='" & QuoteSql(TxtDocno.Text) & "'"
            Str = Str & " And Receivetype='2' "
            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                .ExecuteNonQuery()
            End With

            'บันทึกรายการรับมัดจำ
            GridViewRecvDiposit.MoveFirst()
            For i = 0 To GridViewRecvDiposit.RowCount - 1
                ' Deposit rows with Paymoney of zero or less are not saved. Item is the grid
                ' position i + 1, so skipped rows leave gaps.
                If GridViewRecvDiposit.GetFocusedRowCellValue("Paymoney") > 0 Then

                    Str = "Insert Into Receivemoney(Docno,Receivetype,Item,Daypay,Timepay,Paytype, "
                    Str = Str & " Paypart,Accnumber,Accday,Paymoney,Userpay,Roundcode,Transdays )"
                    Str = Str & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                    ' The receive type is fixed at '2', matching the rows deleted just above.
                    Str = Str & "'2',"
                    Str = Str & "" & i + 1 & ","
                    Str = Str & "'" & CheckDate(GridViewRecvDiposit.GetFocusedRowCellValue("Daypay")) & "',"
                    Str = Str & "'" & GridViewRecvDiposit.GetFocusedRowCellValue("Timepay") & "',"
                    Str = Str & "'" & Mid(GridViewRecvDiposit.GetFocusedRowCellValue("Paytype"), 1, 1) & "',"
                    Str = Str & "'" & GridViewRecvDiposit.GetFocusedRowCellValue("Paypart") & "',"
                    Str = Str & "'" & GridViewRecvDiposit.GetFocusedRowCellValue("Accnumber") & "',"
                    Str = Str & "'" & CheckDate(GridViewRecvDiposit.GetFocusedRowCellValue("Accday")) & "',"
                    Str = Str & "" & GridViewRecvDiposit.GetFocusedRowCellValue("Paymoney") & ","
                    Str = Str & "'" & GridViewRecvDiposit.GetFocusedRowCellValue("Userpay") & "',"
                    Str = Str & "'" & GridViewRecvDiposit.GetFocusedRowCellValue("Roundcode") & "',"
                    Str = Str & "'" & CheckDate(GridViewRecvDiposit.GetFocusedRowCellValue("Transdays")) & "' )"

                    With cmdTmp
                        .CommandType = CommandType.Text
                        .CommandText = Str
                        .Connection = myConn
                        .Transaction = Mytransaction
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewRecvDiposit.MoveNext()
            Next i

            'ลบรายการรับชำระเงิน
            Str = "Delete From Receivemoney "
            Str = Str & "Where Docno='" & QuoteSql(TxtDocno.Text) & "'"
            ' Only payments of type '3' are deleted before being rebuilt from GridViewRecvPay.
            Str = Str & " And Receivetype='3' "
            With cmdTmp
                .CommandType = CommandType.Text
                .CommandText = Str
                .Connection = myConn
                .Transaction = Mytransaction
                .ExecuteNonQuery()
            End With

            'บันทึกรายการรับชำระเงิน
            GridViewRecvPay.MoveFirst()
            For i = 0 To GridViewRecvPay.RowCount - 1
                ' Only positive payments are inserted, numbered by grid position.
                If GridViewRecvPay.GetFocusedRowCellValue("Paymoney") > 0 Then

                    Str = "Insert Into Receivemoney(Docno,Receivetype,Item,Daypay,Timepay,Paytype, "
                    Str = Str & " Paypart,Accnumber,Accday,Paymoney,Userpay,Roundcode,Transdays )"
                    Str = Str & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                    ' The type is fixed at '3', so these rows are picked up by the next save's
                    ' delete step.
                    Str = Str & "'3',"
                    Str = Str & "" & i + 1 & ","
                    Str = Str & "'" & CheckDate(GridViewRecvPay.GetFocusedRowCellValue("Daypay")) & "',"
                    Str = Str & "'" & GridViewRecvPay.GetFocusedRowCellValue("Timepay") & "',"
                    Str = Str & "'" & Mid(GridViewRecvPay.GetFocusedRowCellValue("Paytype"), 1, 1) & "',"
                    Str = Str & "'" & GridViewRecvPay.GetFocusedRowCellValue("Paypart") & "',"
                    Str = Str & "'" & GridViewRecvPay.GetFocusedRowCellValue("Accnumber") & "',"
                    Str = Str & "'" & CheckDate(GridViewRecvPay.GetFocusedRowCellValue("Accday")) & "',"
                    Str = Str & "" & GridViewRecvPay.GetFocusedRowCellValue("Paymoney") & ","
                    Str = Str & "'" & GridViewRecvPay.GetFocusedRowCellValue("Userpay") & "',"
                    Str = Str & "'" & GridViewRecvPay.GetFocusedRowCellValue("Roundcode") & "',"
                    Str = Str & "'" & CheckDate(GridViewRecvPay.GetFocusedRowCellValue("Transdays")) & "' )"

                    With cmdTmp
                        .CommandType = CommandType.Text
                        .CommandText = Str
                        .Connection = myConn
                        .Transaction = Mytransaction
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewRecvPay.MoveNext()
            Next i

            'แสดงeachline
            dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "'"
            ' After the loops, the guest and service grids are filtered again to the room that
            ' GridViewRoom has focus on at the end of the room loop.
            GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")

            dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "'"
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")

            '====complete advance reservation ='A'
            If TxtRsvdocno.TextLength > 0 Then
                ' The reservation now linked is marked 'A' after the previously linked one was
                ' reset to 'R'.
                Str = "Update RSVhead Set Rsvstatus='A' "
                Str = Str & " Where Docno='" & TxtRsvdocno.Text & "' "

                With cmdTmp
                    .CommandType = CommandType.Text
                    .CommandText = Str
                    .Connection = myConn
                    .Transaction = Mytransaction
                    .ExecuteNonQuery()
                End With

            End If


            'save log file
            SaveLog("E", Mytransaction)
            'commit structure 

            Mytransaction.Commit()

            ' Once the commit succeeds, the grids return to their first rows.
            GridViewRoom.MoveFirst()
            GridViewRecvDiposit.MoveFirst()
            GridViewRecvPay.MoveFirst()
            ' The form is cleared only outside modes "O" and "A", and only when myClearText is
            ' "Y".
            If Not mySaleMode = "O" And Not mySaleMode = "A" Then
                If myClearText = "Y" Then
                    ClearText()
                End If
            End If

        Catch ex As Exception
            ' Any exception shows its message and then tries to roll back. The inner Try swallows
            ' a failed rollback, such as when the connection failed to open and Mytransaction was
            ' never set.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & _
            ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Roll back the transaction. 
            Try
                Mytransaction.Rollback()
            Catch
            End Try

        Finally
            ' This always runs, including after the early Return when the header is missing, so
            ' the cursor is restored and the connection closed on every path.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

#End Region


End Class
