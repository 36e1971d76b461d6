' Saves a new sale document and all its child rows to the database in a single OleDb transaction.
' AddData checks the form's state, allocates running numbers when configured, and walks the room
' grid; for each room it filters and walks the guest and service grids before inserting the
' header, deposit and payment rows, the reservation status and a log entry. It then commits. Every
' statement shares myConn, myTrans and one reused command. QuoteSql escapes text for the
' string-built SQL. The detail loops must run before the header insert because they accumulate the
' room and breakfast cost totals that the header stores.
Imports BradaRen.myModule
Imports System.Data.OleDb

Imports System.Management
Imports System.Security.Cryptography
Imports System.Windows.Forms

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    'สำหรับ Function ในการบันทึกข้อมูล Sale

#Region "Save Data"

    ''' <summary>
    ''' Returns silently without saving unless mCanadd is True, mySaleMode is "I" and a document
    ''' number is present. It also returns if the user answers No. Any exception in the save path
    ''' rolls back the transaction, and the connection is always closed in Finally.
    ''' </summary>
    Private Sub AddData()
        If mCanadd = False Then
            Exit Sub
        End If
        ' One command object is reused for every statement, and each use reassigns its text,
        ' connection and transaction. A statement that left out the transaction would fail while
        ' the transaction is open.
        Dim myTrans As OleDb.OleDbTransaction
        Dim MyCommand As New OleDb.OleDbCommand
        Dim MySql As String
        Dim MyReader As OleDb.OleDbDataReader

        Dim i As Integer
        ' ylastfolio and ylasttemp hold the incremented running counters written back to the Docno
        ' table. ynoabf, ynost and ynorecv are loop indexes that also become the Item numbers, at
        ' index + 1.
        Dim ylasttemp As Integer
        Dim ylastfolio As Integer
        Dim ynoabf As Integer
        Dim ynost As Integer
        Dim ynorecv As Integer


        ' Only insert mode saves here; in any other mode the method does nothing.
        If mySaleMode <> "I" Then
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The user must confirm before anything touches the database. Answering No exits before
        ' the Try, so the cursor and connection are left as they were.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            ' CalAmount runs before the connection opens and before any total is read, so whatever
            ' it updates is in place when the SQL below is built.
            CalAmount()

            With myConn
                ' Any open connection is closed and reopened with myStrConn, so the transaction
                ' below starts on a freshly opened connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            ' Every later command is enlisted in this ReadCommitted transaction. The Catch
            ' rollback then undoes the inserts and the counter updates together.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)


            ' This checks for a duplicate document number. For example, a Docno of INV'1 is sent
            ' as 'INV''1' after QuoteSql doubles the quote.
            MySql = "Select * From Salehead Where Docno='" & QuoteSql(TxtDocno.Text) & "'"
            With MyCommand
                .CommandType = CommandType.Text
                .CommandText = MySql
                .Connection = myConn
                .Transaction = myTrans
                MyReader = .ExecuteReader
            End With

            ' HasRows is True if the query matched anything. On a duplicate the user is warned and
            ' Exit Sub still runs Finally, so the connection closes without a commit.
            MyReader.Read()
            If MyReader.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            MyReader.Close()

            'หา Temp running no.
            If myRunDoc = "Y" Then
                ' The document number is regenerated only when both myRunDoc and mChkrundoc are
                ' "Y". In that case the typed TxtDocno is replaced with prefix plus
                ' RunDigit(counter + 1), taken from the first Docno row.
                If mChkrundoc = "Y" Then


                    MySql = "Select * From Docno"
                    With MyCommand
                        .CommandType = CommandType.Text
                        .CommandText = MySql
                        .Connection = myConn
                        .Transaction = myTrans
                        MyReader = .ExecuteReader
                    End With
                    MyReader.Read()
                    If MyReader.HasRows = True Then
                        ' Worked example: if Foliodocref is "SL" and Foliodocrun is 41, TxtDocno
                        ' becomes "SL" & RunDigit(42), and 42 is written back below.
                        TxtDocno.Text = CType(MyReader("Foliodocref") & RunDigit((MyReader("Foliodocrun") + 1)), String)
                        ylastfolio = CType(MyReader("Foliodocrun"), Integer)
                        ylastfolio = ylastfolio + 1
                        ' The reader is closed before ExecuteNonQuery because an OleDb connection
                        ' allows only one open data reader at a time.
                        MyReader.Close()
                        ' The Update has no Where clause, so every row of Docno receives the new
                        ' counter.
                        MySql = "Update Docno Set Foliodocrun=" & ylastfolio & ""
                        With MyCommand
                            .CommandType = CommandType.Text
                            .CommandText = MySql
                            .Connection = myConn
                            .Transaction = myTrans
                            .ExecuteNonQuery()
                        End With


                    End If
                    ' This second Close covers the path where Docno returned no rows. Closing an
                    ' already closed reader has no effect.
                    MyReader.Close()
                End If
            End If

            'หา Tax Running no
            If myRunDoc = "Y" Then
                ' The tax document number is allocated only when myRunDoc and mChkrunbill are both
                ' "Y". The counter it uses depends on the first character of the tax type.
                If mChkrunbill = "Y" Then
                    MySql = "Select * From Docno"
                    With MyCommand
                        .CommandType = CommandType.Text
                        .CommandText = MySql
                        .Connection = myConn
                        .Transaction = myTrans
                        MyReader = .ExecuteReader
                    End With
                    MyReader.Read()
                    If MyReader.HasRows = True Then
                        ' Mid(text, 1, 1) takes the leading code character of the combo text. A
                        ' tax type starting with "3" draws from Tempdocref/Tempdocrun, and any
                        ' other type draws from Taxdocref/Taxdocrun.
                        If Mid(ComboTaxtype.Text, 1, 1) = "3" Then
                            ' For example, a Tempdocrun of 9 yields Tempdocref & RunDigit(10) in
                            ' TxtTaxdoc, and 10 is stored back.
                            TxtTaxdoc.Text = CType(MyReader("Tempdocref") & RunDigit((MyReader("Tempdocrun") + 1)), String)
                            ylasttemp = CType(MyReader("Tempdocrun"), Integer)
                            ylasttemp = ylasttemp + 1
                            MyReader.Close()
                            MySql = "Update Docno Set  Tempdocrun=" & ylasttemp & ""
                            With MyCommand
                                .CommandType = CommandType.Text
                                .CommandText = MySql
                                .Connection = myConn
                                .Transaction = myTrans
                                .ExecuteNonQuery()
                            End With
                        Else
                            ' This path uses the same prefix-plus-next-counter pattern as the temp
                            ' branch, but on the Tax columns.
                            TxtTaxdoc.Text = CType(MyReader("Taxdocref") & RunDigit((MyReader("Taxdocrun") + 1)), String)
                            ylasttemp = CType(MyReader("Taxdocrun"), Integer)
                            ylasttemp = ylasttemp + 1
                            MyReader.Close()
                            MySql = "Update Docno Set Taxdocrun=" & ylasttemp & ""
                            With MyCommand
                                .CommandType = CommandType.Text
                                .CommandText = MySql
                                .Connection = myConn
                                .Transaction = myTrans
                                .ExecuteNonQuery()
                            End With

                        End If

                    End If
                    ' Closes the reader when Docno returned no rows.
                    MyReader.Close()
                End If
            End If
            ' ========================


            'Save Room Detail
            '***************************************************

            mTotalroomcost = 0
            ' Both cost accumulators restart at zero so that the header totals reflect only the
            ' rooms saved in this call.
            mTotalbfcost = 0
            ' The loop reads the focused row and advances with MoveNext at the bottom, so it
            ' depends on starting from the first row. A path that skipped the MoveNext would save
            ' the same room twice.
            GridViewRoom.MoveFirst()

            For i = 0 To GridViewRoom.RowCount - 1
                ' Rows with an empty Roomcode are not saved, but the loop still moves past them.
                If GridViewRoom.GetFocusedRowCellValue("Roomcode").Length > 0 Then
                    MySql = "Insert Into Saledetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Roompricetype,ABF,"
                    MySql = MySql & " Roomprice,Roombfprice,Price,Night,Roomamount,Stamount,Stcostamount,Saleamount,Roomcost,Bfcost,Totalpax)"
                    MySql = MySql & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRoom.GetFocusedRowCellValue("Roomcode")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRoom.GetFocusedRowCellValue("Roomtypecode")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRoom.GetFocusedRowCellValue("Roomtypedes")) & "',"
                    ' Only the first character of the price type and ABF cells is stored, as a
                    ' one-letter code.
                    MySql = MySql & "'" & QuoteSql(Mid(GridViewRoom.GetFocusedRowCellValue("Roompricetype"), 1, 1)) & "',"
                    MySql = MySql & "'" & QuoteSql(Mid(GridViewRoom.GetFocusedRowCellValue("ABF"), 1, 1)) & "',"
                    ' Numeric cells are inserted unquoted, using their default string form.
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Roomprice") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Roombfprice") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Price") & ","
                    ' Night takes the header's total nights for every room rather than a value
                    ' from the room row.
                    MySql = MySql & "" & TxtTotalnight.Value & ","

                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Roomamount") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Stamount") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Stcostamount") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Saleamount") & ","

                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Roomcost") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Bfcost") & ","
                    MySql = MySql & "" & GridViewRoom.GetFocusedRowCellValue("Totalpax") & ")"
                    With MyCommand
                        .CommandType = CommandType.Text
                        .CommandText = MySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                    ' Worked example: two saved rooms with Roomcost values of 800 and 1200 leave
                    ' mTotalroomcost at 2000, which the header stores as Totalroomcost.
                    mTotalroomcost = mTotalroomcost + GridViewRoom.GetFocusedRowCellValue("Roomcost")
                    mTotalbfcost = mTotalbfcost + GridViewRoom.GetFocusedRowCellValue("Bfcost")

                    ' Filtering the guest table's default view to the current room and rebinding
                    ' the grid makes GridViewGuest show only that room's guests. Its RowCount then
                    ' bounds the inner loop.
                    dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "' "
                    GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")


                    '***************************************************
                    'Save Guest Detail
                    'on calling save  , show save last datarow
                    GridViewGuest.MoveFirst()
                    ' Item is the position in the filtered view plus one, and blank rows still
                    ' take a position. If guest row 1 is blank and row 2 has a name, the saved
                    ' guest gets Item 2.
                    For ynoabf = 0 To GridViewGuest.RowCount - 1
                        ' A guest is saved if either its code or its name is non-empty. Both
                        ' lengths are read because VB's Or evaluates both sides.
                        If GridViewGuest.GetFocusedRowCellValue("Guestcode").Length > 0 _
                        Or GridViewGuest.GetFocusedRowCellValue("Guestname").Length > 0 Then
                            MySql = "Insert Into Saleguestname (Docno,Roomcode,Item,Guestcode,Guesttitle,Guestname, "
                            MySql = MySql & " Guestaddr1 , Guestaddr2 , Guesttel ,Guestfax ,Guestemail , Nationcode ,"
                            MySql = MySql & " Occcode , IDCard , PassportNo , VisaNo , Carregno , Guestbirthday , Arr , Dep , Bytrans , Guestcomment)"
                            MySql = MySql & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Roomcode")) & "',"
                            ' Item numbering restarts at 1 for each room because the loop index
                            ' restarts.
                            MySql = MySql & "" & ynoabf + 1 & ","
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestcode")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guesttitle")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestname")) & "',"

                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestaddr1")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestaddr2")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guesttel")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestfax")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestemail")) & "',"

                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Nationcode")) & "',"

                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Occcode")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("IDCard")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("PassportNo")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("VisaNo")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Carregno")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestbirthday")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Arr")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Dep")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Bytrans")) & "',"

                            MySql = MySql & "'" & QuoteSql(GridViewGuest.GetFocusedRowCellValue("Guestcomment")) & "')"
                            With MyCommand
                                .CommandType = CommandType.Text
                                .CommandText = MySql
                                .Connection = myConn
                                .Transaction = myTrans
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' This advance runs for saved and skipped guests alike, keeping the index
                        ' and the focused row in step.
                        GridViewGuest.MoveNext()
                    Next

                    '***************************************************
                    'Save Service Detail
                    'on calling save  , show save last datarow

                    dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "' "
                    GridControlSt.DataSource = dsSalest.Tables("Salestlink")
                    GridViewSt.MoveFirst()
                    For ynost = 0 To GridViewSt.RowCount - 1
                        ' Only rows with a service code are inserted and passed to Cutstock.
                        If GridViewSt.GetFocusedRowCellValue("Stcode").Length > 0 Then
                            MySql = "Insert Into Salestlink(Docno,Roomcode,Item,Stcode,Stdes,Stitem,"
                            MySql = MySql & "Stcount,Cutlocation,Stcut,Cuttype,Costtype,Stquan,Cutquan,Stcost,Stpricetype,"
                            MySql = MySql & "Stprice,Sumstcost,Sumstprice,Incomecode,Stusercode,Saleday)"
                            MySql = MySql & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Roomcode")) & "',"
                            ' The service Item is the row's position within the room's filtered
                            ' list, starting at 1.
                            MySql = MySql & "" & ynost + 1 & ","
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Stcode")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Stdes")) & "',"
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Stitem") & ","
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Stcount")) & "',"

                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Cutlocation")) & "',"
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Stcut") & ","
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Cuttype")) & "',"
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Costtype")) & "',"
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Stquan") & ","
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Cutquan") & ","
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Stcost") & ","
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Stpricetype")) & "',"
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Stprice") & ","
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Sumstcost") & ","
                            MySql = MySql & "" & GridViewSt.GetFocusedRowCellValue("Sumstprice") & ","
                            MySql = MySql & "'" & QuoteSql(GridViewSt.GetFocusedRowCellValue("Incomecode")) & "',"
                            ' Stusercode is always the logged-in user's code, not a grid value.
                            MySql = MySql & "'" & QuoteSql(myUserCode) & "',"
                            ' Saleday goes through CheckDate, as the header and receipt dates do.
                            MySql = MySql & "'" & CheckDate(GridViewSt.GetFocusedRowCellValue("Saleday")) & "')"
                            With MyCommand
                                .CommandType = CommandType.Text
                                .CommandText = MySql
                                .Connection = myConn
                                .Transaction = myTrans
                                .ExecuteNonQuery()
                            End With

                            'หาก Post คิดสต๊อคสินค้า
                            Call Cutstock(myTrans)
                        End If
                        GridViewSt.MoveNext()
                    Next
                    '***************************************************
                End If
                ' This advances to the next room only after that room's guests and services are
                ' written.
                GridViewRoom.MoveNext()
            Next

            ' The header goes in after all detail rows, so it can store the cost totals those
            ' loops accumulated.
            MySql = "Insert Into Salehead(Docno,Days,Times,Usercode,Salecode,Rsvdocno,Chktype,Beginday,Begintime,Endday,Endtime,"
            MySql = MySql & "Totalnight,Saletype,Dateline,Taxtype,Taxrate,Taxdoc,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,Aremail,"
            MySql = MySql & "Arpricetype, Comments,Totalroomprice,Totalbfprice,Totalroomamount,Totalstamount,Totalsaleamount, "
            MySql = MySql & "Servicechartpercent,Servicechartmoney,Totalamount,Totalreducepercent,Totalreduce,Totalall,Totaltrade,"
            MySql = MySql & "Totaltax,Totalrsv,Totaldiposit,Totalpay,Totalremain,Totalroomcost,Totalbfcost,Totalstcost,Totalcost,Salestatus,Arstatus)"
            MySql = MySql & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
            ' Date controls pass through CheckDate before being quoted. Time and text boxes pass
            ' through QuoteSql.
            MySql = MySql & "'" & CheckDate(TxtDays.DateTime) & "',"
            MySql = MySql & "'" & QuoteSql(TxtTimes.Text) & "',"
            MySql = MySql & "'" & QuoteSql(myUserCode) & "',"
            MySql = MySql & "'" & QuoteSql(TxtSalecode.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtRsvdocno.Text) & "',"
            ' Check type, sale type, tax type and AR price type are stored as the first character
            ' of each combo's text.
            MySql = MySql & "'" & QuoteSql(Mid(ComboChktype.Text, 1, 1)) & "',"
            MySql = MySql & "'" & CheckDate(TxtBeginday.DateTime) & "',"
            MySql = MySql & "'" & QuoteSql(TxtBegintime.Text) & "',"
            MySql = MySql & "'" & CheckDate(TxtEndday.DateTime) & "',"
            MySql = MySql & "'" & QuoteSql(TxtEndtime.Text) & "',"
            MySql = MySql & "" & TxtTotalnight.Value & ","
            MySql = MySql & "'" & QuoteSql(Mid(ComboSaletype.Text, 1, 1)) & "',"
            MySql = MySql & "'" & CheckDate(TxtDateline.DateTime) & "',"
            MySql = MySql & "'" & QuoteSql(Mid(ComboTaxtype.Text, 1, 1)) & "',"
            MySql = MySql & "" & TxtTaxrate.Value & ","
            MySql = MySql & "'" & QuoteSql(TxtTaxdoc.Text) & "',"


            MySql = MySql & "'" & QuoteSql(TxtArcode.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtArtitle.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtArname.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtAraddr1.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtAraddr2.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtArtel.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtArfax.Text) & "',"
            MySql = MySql & "'" & QuoteSql(TxtAremail.Text) & "',"

            MySql = MySql & "'" & QuoteSql(Mid(ComboArpricetype.Text, 1, 1)) & "',"

            MySql = MySql & "'" & QuoteSql(TxtComments.Text) & "',"
            ' mTotalroomprice, mTotalbfprice and mTotalamount are class-level values that this
            ' method reads but does not set.
            MySql = MySql & "" & mTotalroomprice & ","
            MySql = MySql & "" & mTotalbfprice & ","
            MySql = MySql & "" & TxtTotalroomamount.Value & ","
            MySql = MySql & "" & TxtTotalstamount.Value & ","
            MySql = MySql & "" & TxtTotalsaleamount.Value & ","


            MySql = MySql & "" & TxtServicechartpercent.Value & ","
            MySql = MySql & "" & TxtServicechartmoney.Value & ","
            MySql = MySql & "" & mTotalamount & ","
            MySql = MySql & "" & TxtTotalreducepercent.Value & ","
            MySql = MySql & "" & TxtTotalreduce.Value & ","

            MySql = MySql & "" & TxtTotalall.Value & ","
            MySql = MySql & "" & TxtTotaltrade.Value & ","
            MySql = MySql & "" & TxtTotaltax.Value & ","
            MySql = MySql & "" & TxtTotalrsv.Value & ","
            MySql = MySql & "" & TxtTotaldiposit.Value & ","
            MySql = MySql & "" & TxtTotalpay.Value & ","
            MySql = MySql & "" & TxtTotalremain.Value & ","

            MySql = MySql & "" & mTotalroomcost & ","
            MySql = MySql & "" & mTotalbfcost & ","
            MySql = MySql & "" & mTotalstcost & ","
            ' Total cost adds room, breakfast and service cost. For example, 2000 + 300 + 150
            ' gives 2450.
            mTotalcost = mTotalroomcost + mTotalbfcost + mTotalstcost
            MySql = MySql & "" & mTotalcost & ","

            ' A new sale is stored with Salestatus 'I'.
            MySql = MySql & "'I',"

            'หากเปน Voucher ไมต้องเปน AR.
            If Mid(ComboSaletype.Text, 1, 1) = "2" Then
                mArstatus = "N"
            Else
                mArstatus = "Y"
            End If

            MySql = MySql & "'" & mArstatus & "')"

            With MyCommand
                .CommandType = CommandType.Text
                .CommandText = MySql
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With

            'Save Receive Deposit
            '***************************************************
            GridViewRecvDiposit.MoveFirst()
            For ynorecv = 0 To GridViewRecvDiposit.RowCount - 1
                If GridViewRecvDiposit.GetFocusedRowCellValue("Paymoney") > 0 Then
                    MySql = "Insert Into Receivemoney(Docno,Receivetype,Item,Daypay,Timepay,Paytype, "
                    MySql = MySql & " Paypart,Accnumber,Accday,Paymoney,Userpay,Roundcode,Transdays )"
                    MySql = MySql & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                    MySql = MySql & "'2',"
                    MySql = MySql & "" & ynorecv + 1 & ","
                    ' Dates come from the grid cells through CheckDate, and the payment type is
                    ' cut to its first character.
                    MySql = MySql & "'" & CheckDate(GridViewRecvDiposit.GetFocusedRowCellValue("Daypay")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvDiposit.GetFocusedRowCellValue("Timepay")) & "',"
                    MySql = MySql & "'" & QuoteSql(Mid(GridViewRecvDiposit.GetFocusedRowCellValue("Paytype"), 1, 1)) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvDiposit.GetFocusedRowCellValue("Paypart")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvDiposit.GetFocusedRowCellValue("Accnumber")) & "',"
                    MySql = MySql & "'" & CheckDate(GridViewRecvDiposit.GetFocusedRowCellValue("Accday")) & "',"
                    MySql = MySql & "" & GridViewRecvDiposit.GetFocusedRowCellValue("Paymoney") & ","
                    MySql = MySql & "'" & QuoteSql(GridViewRecvDiposit.GetFocusedRowCellValue("Userpay")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvDiposit.GetFocusedRowCellValue("Roundcode")) & "',"
                    MySql = MySql & "'" & CheckDate(GridViewRecvDiposit.GetFocusedRowCellValue("Transdays")) & "' )"

                    With MyCommand
                        .CommandType = CommandType.Text
                        .CommandText = MySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewRecvDiposit.MoveNext()
            Next


            'Save Receive Pay
            '***************************************************
            GridViewRecvPay.MoveFirst()
            ' Payments reuse the Receivemoney insert with Receivetype '3'. Because ynorecv
            ' restarts at 0, payment Items start at 1 independently of the deposits, and the type
            ' tells the two sets apart under the same Docno.
            For ynorecv = 0 To GridViewRecvPay.RowCount - 1
                If GridViewRecvPay.GetFocusedRowCellValue("Paymoney") > 0 Then
                    MySql = "Insert Into Receivemoney(Docno,Receivetype,Item,Daypay,Timepay,Paytype, "
                    MySql = MySql & " Paypart,Accnumber,Accday,Paymoney,Userpay,Roundcode,Transdays )"
                    MySql = MySql & " Values ('" & QuoteSql(TxtDocno.Text) & "',"
                    MySql = MySql & "'3',"
                    MySql = MySql & "" & ynorecv + 1 & ","
                    MySql = MySql & "'" & CheckDate(GridViewRecvPay.GetFocusedRowCellValue("Daypay")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvPay.GetFocusedRowCellValue("Timepay")) & "',"
                    MySql = MySql & "'" & QuoteSql(Mid(GridViewRecvPay.GetFocusedRowCellValue("Paytype"), 1, 1)) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvPay.GetFocusedRowCellValue("Paypart")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvPay.GetFocusedRowCellValue("Accnumber")) & "',"
                    MySql = MySql & "'" & CheckDate(GridViewRecvPay.GetFocusedRowCellValue("Accday")) & "',"
                    MySql = MySql & "" & GridViewRecvPay.GetFocusedRowCellValue("Paymoney") & ","
                    MySql = MySql & "'" & QuoteSql(GridViewRecvPay.GetFocusedRowCellValue("Userpay")) & "',"
                    MySql = MySql & "'" & QuoteSql(GridViewRecvPay.GetFocusedRowCellValue("Roundcode")) & "',"
                    MySql = MySql & "'" & CheckDate(GridViewRecvPay.GetFocusedRowCellValue("Transdays")) & "' )"

                    With MyCommand
                        .CommandType = CommandType.Text
                        .CommandText = MySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewRecvPay.MoveNext()
            Next


            '========  ถ้าจองได้มา   Update จองเป็น Yes

            If TxtRsvdocno.TextLength > 0 Then
                MySql = "Update RSVhead Set Rsvstatus='A' "
                MySql = MySql & " Where Docno='" & QuoteSql(TxtRsvdocno.Text) & "' "
                With MyCommand
                    .CommandType = CommandType.Text
                    .CommandText = MySql
                    .Connection = myConn
                    .Transaction = myTrans
                    .ExecuteNonQuery()
                End With
            End If

            '===================================
            dsSaleguest.Tables("Saleguestname").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "'"
            GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")
            dsSalest.Tables("Salestlink").DefaultView.RowFilter = "Roomcode='" & GridViewRoom.GetFocusedRowCellValue("Roomcode") & "'"
            GridControlSt.DataSource = dsSalest.Tables("Salestlink")


            ' SaveLog receives the transaction and runs before Commit, so its entry is committed
            ' or rolled back with the sale.
            SaveLog("A", myTrans)
            myTrans.Commit()

            ' After the commit, each grid is returned to its first row for display.
            GridViewRoom.MoveFirst()
            GridViewRecvDiposit.MoveFirst()
            GridViewRecvPay.MoveFirst()


            If mySaleMode <> "I" Then
                If myClearText = "Y" Then ClearText()
            End If


            ' SwitchSaleMode is reached only after a successful commit.
            SwitchSaleMode()


        Catch ex As Exception
            ' The error text is shown before the rollback. The rollback sits in its own Try so
            ' that a second failure cannot escape the handler, such as myTrans still being Nothing
            ' when the failure came before BeginTransaction.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch
            End Try

        Finally
            ' Finally runs on every exit, including the duplicate Exit Sub. It restores the cursor
            ' and closes the shared connection.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Concatenating with "" turns Nothing into an empty string. Each single quote is then doubled
    ''' so the value fits inside a quoted SQL literal; for example, O'Neil becomes O''Neil.
    ''' </summary>
    Private Function QuoteSql(ByVal value As Object) As String
        Return CStr(value & "").Replace("'", "''")
    End Function


#End Region

End Class
