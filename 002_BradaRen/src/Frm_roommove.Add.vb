' Moves the lines of one room from an existing folio onto a new folio and re-totals both folio
' headers, all inside one OleDb transaction. AddData first checks the entry boxes and confirms
' with the user. It then reads the old Salehead into form-level m* fields and loads that room's
' Saledetail, Saleguestname and Salestlink rows into three grids. It may draw the new folio and
' receipt numbers from the Docno counters, inserts a new Salehead with zero totals, and rewrites
' each grid row's Docno to the new folio. It then re-sums both folios into their headers before
' logging and committing, and SetCommandParameters binds the positional values for every command.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_roommove
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every write after validation shares one transaction, so a failure at any step rolls back the
    ''' new header, the moved rows, the counter bumps and both header updates together. The method
    ''' returns with no change when mCanadd is False, a required box is empty, the user declines,
    ''' the old folio is not found, GridView holds exactly one row, or the room has no detail lines.
    ''' </summary>
    Private Sub AddData()
        ' When mCanadd is False the method returns silently, before any validation message or
        ' prompt.
        If mCanadd = False Then
            Exit Sub
        End If

        ' One command object is reused for every statement. Each use resets CommandText,
        ' Connection, Transaction and the parameter list, so values from the previous statement
        ' never carry over.
        Dim myCmd As New OleDbCommand
        ' This stays Nothing until BeginTransaction further down, so the reads that assign it to
        ' their command run with no transaction.
        Dim objTrans As OleDbTransaction

        Dim mDa As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mCount As Integer
        ' This counts the rows of GridView and starts at 0.
        Dim I As Decimal
        Dim mSql As String
        Dim myRead As OleDbDataReader

        ' These locals hold one guest row at a time while the Saleguestname loop copies it into
        ' the update parameters.
        Dim Guestcode, Guestname, mGuesttitle As String
        Dim GuestBirthday, GuestTel, GuestFax As String
        Dim GuestIDno, GuestAddr1, GuestAddr2 As String
        Dim GuestEmail, CarRegno As String
        Dim GuestPassportNo, GuestVisaNo As String

        Dim GuestNationcode As String
        Dim GuestOccCode As String
        Dim mArr, mDep, mBytrans As String
        Dim GuestComment As String

        ' These hold the values of one GridView1 row for the Saledetail update and are reassigned
        ' on each pass.
        Dim Roomcode, Roomtypecode, Roomtypedes, Roompricetype, ABF As String
        Dim Price, Roomprice, Roombfprice As Decimal
        Dim Night, Roomamount, Stamount, StCostamount, SaleAmount, RoomCost, Bfcost As Decimal
        Dim TotalPax As Decimal

        Dim Docno As String
        Dim Item_GuestNameandProgram As Integer

        ' The four checks run in this order and stop at the first empty box, each with its own
        ' message. TxtDocrun and TxtTaxdoc must be filled even when the Docno counters will
        ' overwrite them later.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนอ้างถึงเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtRoomcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักที่ต้องการแยก โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtDocrun.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtTaxdoc.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Answering No leaves the database untouched, because no connection has been opened yet.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", _
       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            ' The Finally block restores the default cursor, including after every early Exit Sub
            ' inside this Try.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' The shared connection is closed first if it is already open, so the connection
                ' string can be reassigned. Finally closes it again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' This first read only proves the old folio exists. The same query runs again below to
            ' load its columns.
            mSql = "Select * From Salehead Where Docno=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                ' OleDb binds '?' markers by position, so the values passed here must follow the
                ' marker order in mSql.
                SetCommandParameters(myCmd, TxtDocno.Text)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            ' An unknown folio number ends the method here, and Finally still closes the
            ' connection.
            If myRead.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myRead.Close()
            ' The query is reopened to copy the old folio's header columns into the form-level m*
            ' fields. The new header insert reuses them, and the totals steps later overwrite
            ' several of them.
            mSql = "Select * From Salehead Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                SetCommandParameters(myCmd, TxtDocno.Text)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            If myRead.HasRows Then
                mDays = myRead!Days
                mTimes = myRead!Times
                mUsercode = myRead!Usercode
                mSalecode = myRead!Salecode
                mRsvdocno = myRead!Rsvdocno
                mChktype = myRead!Chktype
                mBeginday = myRead!Beginday
                mBegintime = myRead!Begintime
                mEndday = myRead!Endday
                mEndtime = myRead!Endtime
                mTotalnight = myRead!Totalnight
                mSaletype = myRead!Saletype
                mDateline = myRead!Dateline
                mTaxtype = myRead!Taxtype
                mTaxrate = myRead!Taxrate
                mTaxdoc = myRead!Taxdoc
                mArcode = myRead!Arcode
                mArtitle = myRead!Artitle
                mArname = myRead!Arname
                mAraddr1 = myRead!Araddr1
                mAraddr2 = myRead!Araddr2
                mArtel = myRead!Artel
                mArfax = myRead!Arfax
                mAremail = myRead!Aremail
                mArpricetype = myRead!Arpricetype
                mComments = myRead!Comments
                mTotalroomprice = myRead!Totalroomprice
                mTotalbfprice = myRead!Totalbfprice
                mTotalroomamount = myRead!Totalroomamount
                mTotalstamount = myRead!Totalstamount
                mTotalsaleamount = myRead!Totalsaleamount
                mServicechartpercent = myRead!Servicechartpercent
                mServicechartmoney = myRead!Servicechartmoney
                mTotalamount = myRead!Totalamount
                mTotalreducepercent = myRead!Totalreducepercent
                mTotalreduce = myRead!Totalreduce
                mTotalall = myRead!Totalall
                mTotaltrade = myRead!Totaltrade
                mTotaltax = myRead!Totaltax
                mTotalrsv = myRead!Totalrsv
                mTotaldiposit = myRead!Totaldiposit
                mTotalpay = myRead!Totalpay
                mTotalremain = myRead!Totalremain
                mTotalroomcost = myRead!Totalroomcost
                mTotalbfcost = myRead!Totalbfcost
                mTotalstcost = myRead!Totalstcost
                mTotalcost = myRead!Totalcost
                mSalestatus = myRead!Salestatus
                mArstatus = myRead!Arstatus
            End If
            myRead.Close()

            ' Each table gets its own adapter and DataSet, filled with only this folio's and
            ' room's rows and bound to GridControl1, 2 or 3. This happens before the transaction
            ' starts and before any counter is touched.
            mSql = "Select * From Saledetail Where Docno=? And Roomcode=? "
            mDa = New OleDbDataAdapter(mSql, myConn)
            SetCommandParameters(mDa.SelectCommand, TxtDocno.Text, TxtRoomcode.Text)
            mDs = New DataSet()
            mDa.Fill(mDs, "Saledetail")
            ' The DataSet tables stay bound to the grids. The move loops read the values back
            ' through the grid views, not from mDs.
            GridControl1.DataSource = mDs.Tables("Saledetail")

            mSql = "Select * From Saleguestname Where Docno=? And Roomcode=? "
            mDa = New OleDbDataAdapter(mSql, myConn)
            SetCommandParameters(mDa.SelectCommand, TxtDocno.Text, TxtRoomcode.Text)
            mDs = New DataSet()
            mDa.Fill(mDs, "Saleguestname")
            GridControl2.DataSource = mDs.Tables("Saleguestname")

            mSql = "Select * From Salestlink Where Docno=? And Roomcode=? "
            mDa = New OleDbDataAdapter(mSql, myConn)
            SetCommandParameters(mDa.SelectCommand, TxtDocno.Text, TxtRoomcode.Text)
            mDs = New DataSet()
            mDa.Fill(mDs, "Salestlink")
            GridControl3.DataSource = mDs.Tables("Salestlink")


            GridView.MoveFirst()
            If GridView.RowCount <> 0 Then
                For mCount = 0 To GridView.RowCount - 1
                    I = I + 1
                    GridView.MoveNext()
                Next
                GridView.MoveFirst()
            End If

            ' Only a count of exactly one stops the method here. A count of zero, or two or more,
            ' passes this test.
            If I = 1 Then
                MessageBox.Show("ไม่สามารถแยกห้องได้ห้องพักมีห้องเดียว โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' A room code with no line on the folio has nothing to move.
            If GridView1.RowCount = 0 Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' From here on every command is given objTrans, so the counter reads and updates
            ' belong to the same unit of work as the row moves.
            objTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Both flags must be "Y" for the folio number to come from the Docno counter.
            ' Otherwise the number typed into TxtDocrun is used as it stands.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn

                        .Transaction = objTrans

                        SetCommandParameters(myCmd)
                        myRead = .ExecuteReader()
                    End With

                    myRead.Read()
                    If myRead.HasRows Then
                        Dim mConRun As Integer
                        ' The new folio number joins Foliodocref with RunDigit of the next counter
                        ' value. For example, a Foliodocrun of 41 builds the text from
                        ' RunDigit(42), and 42 is written back.
                        TxtDocrun.Text = myRead!Foliodocref & RunDigit(myRead!Foliodocrun + 1)
                        With myRead
                            mConRun = !Foliodocrun
                            mConRun = mConRun + 1
                        End With
                        ' The reader is closed before the update because the same connection then
                        ' runs another command.
                        myRead.Close()
                        ' The Update has no Where clause, so it sets Foliodocrun on every Docno
                        ' row. The value is built into the SQL text, not bound as a parameter.
                        mSql = "Update Docno Set Foliodocrun=" & mConRun & ""
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = objTrans

                            .ExecuteNonQuery()
                        End With
                    End If
                    ' Calling Close again covers the case where Docno returned no row; closing a
                    ' reader that is already closed does nothing.
                    myRead.Close()
                End If
            End If

            ' The receipt number comes from a separate read of Docno under the same two flags.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn

                        .Transaction = objTrans

                        SetCommandParameters(myCmd)
                        myRead = .ExecuteReader()
                    End With
                    myRead.Read()
                    If myRead.HasRows Then
                        ' Tax type "3" takes the Tempdocref/Tempdocrun pair, and every other type
                        ' takes Taxdocref/Taxdocrun. Only the chosen counter is advanced.
                        If mTaxtype = "3" Then
                            Dim mConRun As Integer
                            ' For example, a Tempdocrun of 9 builds the receipt text from
                            ' Tempdocref and RunDigit(10), and 10 is written back.
                            TxtTaxdoc.Text = myRead!Tempdocref & RunDigit(myRead!Tempdocrun + 1)
                            With myRead
                                mConRun = !Tempdocrun
                                mConRun = mConRun + 1
                            End With
                            myRead.Close()
                            mSql = "Update Docno Set  Tempdocrun=" & mConRun & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = objTrans

                                .ExecuteNonQuery()
                            End With
                        Else
                            Dim mConRun As Integer
                            ' This builds the number the same way from the Taxdocref/Taxdocrun
                            ' pair, for every tax type other than "3".
                            TxtTaxdoc.Text = myRead!Taxdocref & RunDigit(myRead!Taxdocrun + 1)
                            With myRead
                                mConRun = !Taxdocrun
                                mConRun = mConRun + 1
                            End With
                            myRead.Close()
                            mSql = "Update Docno Set Taxdocrun=" & mConRun & ""
                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = objTrans

                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    myRead.Close()
                End If
            End If


            ' CalAmount runs after both numbers are settled and before the new header is inserted.
            Call CalAmount()

            ' The new header copies the old folio's header fields but starts with every money
            ' total at zero. The totals are written at the end from the moved rows.
            mSql = "Insert Into Salehead(Docno,Days,Times,Usercode,Salecode,Rsvdocno,Chktype,Beginday,Begintime,Endday,Endtime,"
            mSql = mSql & "Totalnight,Saletype,Dateline,Taxtype,Taxrate,Taxdoc,Arcode,Artitle,Arname,Araddr1,Araddr2,Artel,Arfax,Aremail,"
            mSql = mSql & "Arpricetype, Comments,Totalroomprice,Totalbfprice,Totalroomamount,Totalstamount,Totalsaleamount, "
            mSql = mSql & "Servicechartpercent,Servicechartmoney,Totalamount,Totalreducepercent,Totalreduce,Totalall,Totaltrade,"
            mSql = mSql & "Totaltax,Totalrsv,Totaldiposit,Totalpay,Totalremain,Totalroomcost,Totalbfcost,Totalstcost,Totalcost,Salestatus,Arstatus)"
            ' There are 27 '?' markers in all: Docno, five header fields, twenty date, tax and
            ' customer fields, and Arstatus last. Chktype, Salestatus and the 21 totals are
            ' literals.
            mSql = mSql & " Values (?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            ' Chktype is written as the literal 'I', not copied from mChktype.
            mSql = mSql & "'I',"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            ' Joining 0.0 to a string yields "0", so these 21 lines put a literal 0 into the
            ' VALUES list for Totalroomprice through Totalcost.
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            mSql = mSql & "" & 0.0 & ","
            ' Salestatus is fixed to 'I' in the same way.
            mSql = mSql & "'I',"

            ' Sale type "2" gives the new folio an Arstatus of "N", and any other sale type gives
            ' "Y". This must be set before the parameters are bound below.
            If mSaletype = "2" Then
                mArstatus = "N"
            Else
                mArstatus = "Y"
            End If

            mSql = mSql & "?)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                ' Usercode comes from myUserCode, not from the copied mUsercode. The customer
                ' fields Arcode through Aremail are taken from whichever GridView2 row has focus,
                ' not from the old header's Ar fields, and each date field passes through
                ' CheckDate.
                SetCommandParameters(myCmd, TxtDocrun.Text, CheckDate(mDays), mTimes, myUserCode, mSalecode, mRsvdocno, _
                    CheckDate(mBeginday), mBegintime, CheckDate(mEndday), mEndtime, mTotalnight, mSaletype, _
                    CheckDate(mDateline), mTaxtype, mTaxrate, TxtTaxdoc.Text, _
                    GridView2.GetFocusedRowCellValue("Guestcode"), GridView2.GetFocusedRowCellValue("Guesttitle"), _
                    GridView2.GetFocusedRowCellValue("Guestname"), GridView2.GetFocusedRowCellValue("Guestaddr1"), _
                    GridView2.GetFocusedRowCellValue("Guestaddr2"), GridView2.GetFocusedRowCellValue("Guesttel"), _
                    GridView2.GetFocusedRowCellValue("Guestfax"), GridView2.GetFocusedRowCellValue("Guestemail"), _
                    mArpricetype, mComments, mArstatus)
                .ExecuteNonQuery()
            End With

            ' Each pass reads the focused row, rewrites it and advances with MoveNext, so the loop
            ' visits RowCount rows starting from the first.
            GridView1.MoveFirst()
            If GridView1.RowCount <> 0 Then
                For mCount = 0 To GridView1.RowCount - 1
                    Docno = GridView1.GetFocusedRowCellValue("Docno")
                    Roomcode = GridView1.GetFocusedRowCellValue("Roomcode")
                    Roomtypecode = GridView1.GetFocusedRowCellValue("Roomtypecode")
                    Roomtypedes = GridView1.GetFocusedRowCellValue("Roomtypedes")
                    Roompricetype = GridView1.GetFocusedRowCellValue("Roompricetype")
                    ABF = GridView1.GetFocusedRowCellValue("ABF")
                    Roomprice = GridView1.GetFocusedRowCellValue("Roomprice")
                    Roombfprice = GridView1.GetFocusedRowCellValue("Roombfprice")
                    Price = GridView1.GetFocusedRowCellValue("Price")
                    Night = GridView1.GetFocusedRowCellValue("Night")
                    Roomamount = GridView1.GetFocusedRowCellValue("Roomamount")
                    Stamount = GridView1.GetFocusedRowCellValue("Stamount")
                    StCostamount = GridView1.GetFocusedRowCellValue("Stcostamount")
                    SaleAmount = GridView1.GetFocusedRowCellValue("Saleamount")
                    RoomCost = GridView1.GetFocusedRowCellValue("Roomcost")
                    Bfcost = GridView1.GetFocusedRowCellValue("Bfcost")
                    TotalPax = GridView1.GetFocusedRowCellValue("Totalpax")
                    ' Every column is written back with the grid's own values. Only Docno changes,
                    ' to the new folio, so the line moves without any change to its amounts.
                    mSql = "Update Saledetail Set "
                    mSql = mSql & "Docno=?, "
                    mSql = mSql & "Roomcode=?, "
                    mSql = mSql & "Roomtypecode=?, "
                    mSql = mSql & "Roomtypedes=?, "
                    mSql = mSql & "Roompricetype=?, "
                    mSql = mSql & "ABF=?, "
                    mSql = mSql & "Roomprice=?, "
                    mSql = mSql & "Roombfprice=?, "
                    mSql = mSql & "Price=?, "
                    mSql = mSql & "Night=?, "
                    mSql = mSql & "Roomamount=?, "
                    mSql = mSql & "Stamount=?, "
                    mSql = mSql & "Stcostamount=?, "
                    mSql = mSql & "Saleamount=?, "
                    mSql = mSql & "Roomcost=?, "
                    mSql = mSql & "Bfcost=?, "
                    mSql = mSql & "Totalpax=? "
                    ' Rows are matched by old folio and room code only, so a single pass updates
                    ' every Saledetail row of that room still under the old folio.
                    mSql = mSql & "  Where Docno=? And Roomcode=? "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = objTrans

                        ' There are 19 values: 17 for the SET list, starting with TxtDocrun, then
                        ' the old folio and the room code for the Where clause.
                        SetCommandParameters(myCmd, TxtDocrun.Text, Roomcode, Roomtypecode, Roomtypedes, Roompricetype, ABF, _
                            Roomprice, Roombfprice, Price, Night, Roomamount, Stamount, StCostamount, SaleAmount, _
                            RoomCost, Bfcost, TotalPax, TxtDocno.Text, Roomcode)
                        .ExecuteNonQuery()
                    End With
                    GridView1.MoveNext()
                Next
                GridView1.MoveFirst()
            End If

            ' Guest rows move the same way, but each row is matched by old folio, room, Guestcode
            ' and Guestname.
            GridView2.MoveFirst()
            If GridView2.RowCount <> 0 Then
                For mCount = 0 To GridView2.RowCount - 1
                    Docno = GridView2.GetFocusedRowCellValue("Docno")
                    Roomcode = GridView2.GetFocusedRowCellValue("Roomcode")
                    ' Item is read as an Integer, and the same variable is reused for the
                    ' Salestlink loop below.
                    Item_GuestNameandProgram = GridView2.GetFocusedRowCellValue("Item")
                    Guestcode = GridView2.GetFocusedRowCellValue("Guestcode")
                    mGuesttitle = GridView2.GetFocusedRowCellValue("Guesttitle")
                    Guestname = GridView2.GetFocusedRowCellValue("Guestname")
                    GuestAddr1 = GridView2.GetFocusedRowCellValue("Guestaddr1")
                    GuestAddr2 = GridView2.GetFocusedRowCellValue("Guestaddr2")
                    GuestTel = GridView2.GetFocusedRowCellValue("Guesttel")
                    GuestFax = GridView2.GetFocusedRowCellValue("Guestfax")
                    GuestEmail = GridView2.GetFocusedRowCellValue("Guestemail")
                    GuestNationcode = GridView2.GetFocusedRowCellValue("Nationcode")
                    GuestOccCode = GridView2.GetFocusedRowCellValue("Occcode")
                    GuestIDno = GridView2.GetFocusedRowCellValue("IDCard")
                    GuestPassportNo = GridView2.GetFocusedRowCellValue("PassportNo")
                    GuestVisaNo = GridView2.GetFocusedRowCellValue("VisaNo")
                    CarRegno = GridView2.GetFocusedRowCellValue("Carregno")
                    GuestBirthday = GridView2.GetFocusedRowCellValue("Guestbirthday")
                    mArr = GridView2.GetFocusedRowCellValue("Arr")
                    mDep = GridView2.GetFocusedRowCellValue("Dep")
                    mBytrans = GridView2.GetFocusedRowCellValue("Bytrans")
                    GuestComment = GridView2.GetFocusedRowCellValue("Guestcomment")

                    mSql = "Update Saleguestname Set "
                    mSql = mSql & "Docno=?, "
                    mSql = mSql & "Roomcode=?, "
                    mSql = mSql & "Item=? ,"
                    mSql = mSql & "Guestcode=?, "
                    mSql = mSql & "Guesttitle=?, "
                    mSql = mSql & "Guestname=?, "
                    mSql = mSql & "Guestaddr1=?, "
                    mSql = mSql & "Guestaddr2=?, "
                    mSql = mSql & "Guesttel=?, "
                    mSql = mSql & "Guestfax=?, "
                    mSql = mSql & "Guestemail=?, "
                    mSql = mSql & "Nationcode=?, "
                    mSql = mSql & "Occcode=?, "
                    mSql = mSql & "IDCard=?, "
                    mSql = mSql & "PassportNo=?, "
                    mSql = mSql & "VisaNo=?, "
                    mSql = mSql & "Carregno=?, "
                    mSql = mSql & "Guestbirthday=?, "
                    mSql = mSql & "Arr=?, "
                    mSql = mSql & "Dep=?,"
                    mSql = mSql & "Bytrans=?, "
                    mSql = mSql & "Guestcomment=? "
                    ' The SET list writes back the same name it matches on, so a guest row is
                    ' found by code and name together.
                    mSql = mSql & "  Where Docno=? And Roomcode=? And Guestcode=? "
                    mSql = mSql & " And Guestname=? "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = objTrans

                        ' There are 26 values: 22 for the SET list, then the four Where values in
                        ' marker order.
                        SetCommandParameters(myCmd, TxtDocrun.Text, Roomcode, Item_GuestNameandProgram, Guestcode, mGuesttitle, _
                            Guestname, GuestAddr1, GuestAddr2, GuestTel, GuestFax, GuestEmail, GuestNationcode, _
                            GuestOccCode, GuestIDno, GuestPassportNo, GuestVisaNo, CarRegno, GuestBirthday, _
                            mArr, mDep, mBytrans, GuestComment, TxtDocno.Text, Roomcode, Guestcode, Guestname)
                        .ExecuteNonQuery()
                    End With
                    ' After the loop, MoveFirst puts GridView2 back on its first row.
                    GridView2.MoveNext()
                Next
                GridView2.MoveFirst()
            End If

            ' An extra-charge row is matched by old folio, room, Stcode and Item. The values
            ' travel through the form-level m* fields.
            GridView3.MoveFirst()
            If GridView3.RowCount <> 0 Then
                For mCount = 0 To GridView3.RowCount - 1
                    Docno = GridView3.GetFocusedRowCellValue("Docno")
                    Roomcode = GridView3.GetFocusedRowCellValue("Roomcode")
                    Item_GuestNameandProgram = GridView3.GetFocusedRowCellValue("Item")
                    ' These m* fields are form-level, so after the loop they keep the values of
                    ' the last charge row.
                    mStcode = GridView3.GetFocusedRowCellValue("Stcode")
                    mStdes = GridView3.GetFocusedRowCellValue("Stdes")
                    mStcount = GridView3.GetFocusedRowCellValue("Stcount")

                    mCutlocation = GridView3.GetFocusedRowCellValue("Cutlocation")
                    mCuttype = GridView3.GetFocusedRowCellValue("Cuttype")
                    mCosttype = GridView3.GetFocusedRowCellValue("Costtype")
                    mStpricetype = GridView3.GetFocusedRowCellValue("Stpricetype")
                    mIncomecode = GridView3.GetFocusedRowCellValue("Incomecode")
                    mStusercode = GridView3.GetFocusedRowCellValue("Stusercode")

                    mStitem = GridView3.GetFocusedRowCellValue("Stitem")
                    mStcut = GridView3.GetFocusedRowCellValue("Stcut")
                    mStquan = GridView3.GetFocusedRowCellValue("Stquan")
                    mCutquan = GridView3.GetFocusedRowCellValue("Cutquan")
                    mStcost = GridView3.GetFocusedRowCellValue("Stcost")
                    mStprice = GridView3.GetFocusedRowCellValue("Stprice")
                    mSumstcost = GridView3.GetFocusedRowCellValue("Sumstcost")
                    mSumstprice = GridView3.GetFocusedRowCellValue("Sumstprice")

                    mSql = "Update Salestlink Set "
                    mSql = mSql & "Docno=?, "
                    mSql = mSql & "Roomcode=?, "
                    mSql = mSql & "Item=?,"
                    mSql = mSql & "Stcode=?,"
                    mSql = mSql & "Stdes=?,"
                    mSql = mSql & "Stitem=?,"
                    mSql = mSql & "Stcount=?,"
                    mSql = mSql & "Cutlocation=?,"
                    mSql = mSql & "Stcut=?,"
                    mSql = mSql & "Cuttype=?,"
                    mSql = mSql & "Costtype=?,"
                    mSql = mSql & "Stquan=?,"
                    mSql = mSql & "Cutquan=?,"
                    mSql = mSql & "Stcost=?,"
                    mSql = mSql & "Stpricetype=?,"
                    mSql = mSql & "Stprice=?,"
                    mSql = mSql & "Sumstcost=?,"
                    mSql = mSql & "Sumstprice=?,"
                    mSql = mSql & "Incomecode=?,"
                    mSql = mSql & "Stusercode=? "
                    ' Item is bound from the same Integer read at the top of the pass, for both
                    ' the SET list and the match.
                    mSql = mSql & "  Where Docno=? And Roomcode=? And Stcode=? And Item=? "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = objTrans

                        ' There are 24 values: 20 for the SET list, then old folio, room, Stcode
                        ' and Item.
                        SetCommandParameters(myCmd, TxtDocrun.Text, Roomcode, Item_GuestNameandProgram, mStcode, mStdes, _
                            mStitem, mStcount, mCutlocation, mStcut, mCuttype, mCosttype, mStquan, mCutquan, _
                            mStcost, mStpricetype, mStprice, mSumstcost, mSumstprice, mIncomecode, mStusercode, _
                            TxtDocno.Text, Roomcode, mStcode, Item_GuestNameandProgram)
                        .ExecuteNonQuery()
                    End With
                    GridView3.MoveNext()
                Next
                GridView3.MoveFirst()
            End If

            ' This re-totals the old folio from the Saledetail rows still under TxtDocno after the
            ' move.
            mSql = "Select Sum(Roomprice)As Roomprices,Sum(Roombfprice)As Roombfprices, "
            mSql = mSql & " Sum(Price)As Prices,Sum(Night)As Nights,Sum(Roomamount)As Roomamounts,Sum(Stamount)As Stamounts,"
            mSql = mSql & " Sum(Stcostamount)As Stcostamounts,Sum(Saleamount)As Saleamounts,Sum(Roomcost)As Roomcosts,"
            mSql = mSql & " Sum(Bfcost)As Bfcosts,Sum(Totalpax)As Totalpaxs "
            mSql = mSql & " From Saledetail Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                SetCommandParameters(myCmd, TxtDocno.Text)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            ' An aggregate query with no Group By returns one row even when nothing matched.
            ' HasRows is then true and each sum is DBNull, which the code turns into 0; this
            ' happens when the moved room was all the old folio held.
            If myRead.HasRows Then
                If IsDBNull(myRead!Roomprices) = False Then
                    mTotalroomprice = myRead!Roomprices
                Else
                    mTotalroomprice = 0.0
                End If
                If IsDBNull(myRead!Roombfprices) = False Then
                    mTotalbfprice = myRead!Roombfprices
                Else
                    mTotalbfprice = 0.0
                End If

                If IsDBNull(myRead!Roomamounts) = False Then
                    mTotalroomamount = myRead!Roomamounts
                Else
                    mTotalroomamount = 0.0
                End If
                If IsDBNull(myRead!Stamounts) = False Then
                    mTotalstamount = myRead!Stamounts
                Else
                    mTotalstamount = 0.0
                End If

                If IsDBNull(myRead!Saleamounts) = False Then
                    mTotalsaleamount = myRead!Saleamounts
                Else
                    mTotalsaleamount = 0.0
                End If

                If IsDBNull(myRead!Bfcosts) = False Then
                    mTotalbfcost = myRead!Bfcosts
                Else
                    mTotalbfcost = 0.0
                End If
                If IsDBNull(myRead!Roomcosts) = False Then
                    mTotalroomcost = myRead!Roomcosts
                Else
                    mTotalroomcost = 0.0
                End If
            End If
            myRead.Close()

            ' CalTax runs here on the detail sums, and again below once the Salestlink sums and
            ' combined amounts are set.
            Call CalTax()
            ' These are the extra-charge totals for the old folio, summed from Salestlink.
            mSql = "Select Sum(Stcut)As Stcuts,Sum(Stquan)As Stquans, "
            mSql = mSql & " Sum(Cutquan)As Cutquans,Sum(Stcost)As Stcosts,Sum(Stprice)As Stprices,Sum(Sumstcost)As Sumstcosts,"
            mSql = mSql & " Sum(Sumstprice)As Sumstprices "
            mSql = mSql & " From Salestlink Where Docno=? "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                SetCommandParameters(myCmd, TxtDocno.Text)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            If myRead.HasRows Then
                If IsDBNull(myRead!Sumstcosts) = False Then
                    mTotalstcost = myRead!Sumstcosts
                Else
                    mTotalstcost = 0.0
                End If

                ' This overwrites the Stamount sum read from Saledetail above, so extra charges
                ' are counted from Salestlink.
                If IsDBNull(myRead!Sumstprices) = False Then
                    mTotalstamount = myRead!Sumstprices
                Else
                    mTotalstamount = 0.0
                End If
            End If
            myRead.Close()
            ' For example, a room amount of 3000 and extra charges of 500 give a Totalsaleamount
            ' of 3500. Cost is room cost plus breakfast cost plus extra-charge cost, so 1200 + 150
            ' + 200 = 1550.
            mTotalsaleamount = mTotalroomamount + mTotalstamount
            mTotalcost = mTotalroomcost + mTotalbfcost + mTotalstcost

            Call CalTax()

            ' Every total is joined into the SQL text, and only the folio number is a bound
            ' parameter.
            mSql = "Update Salehead Set "
            mSql = mSql & "Totalroomprice = " & mTotalroomprice & ","
            mSql = mSql & "Totalbfprice = " & mTotalbfprice & ","
            mSql = mSql & "Totalroomamount =" & mTotalroomamount & ","
            mSql = mSql & "Totalstamount=" & mTotalstamount & ","
            mSql = mSql & "Totalsaleamount=" & mTotalsaleamount & ","
            mSql = mSql & "Servicechartpercent=" & mServicechartpercent & ","
            mSql = mSql & "Servicechartmoney=" & mServicechartmoney & ","
            mSql = mSql & "Totalamount=" & mTotalamount & ","
            mSql = mSql & "Totalreducepercent=" & mTotalreducepercent & ","
            mSql = mSql & "Totalreduce=" & mTotalreduce & ","
            mSql = mSql & "Totalall=" & mTotalall & ","
            mSql = mSql & "Totaltrade=" & mTotaltrade & ","
            mSql = mSql & "Totaltax=" & mTotaltax & ","
            mSql = mSql & "Totalrsv=" & mTotalrsv & ","
            mSql = mSql & "Totaldiposit=" & mTotaldiposit & ","
            mSql = mSql & "Totalpay=" & mTotalpay & ","
            mSql = mSql & "Totalremain=" & mTotalremain & ","
            mSql = mSql & "Totalroomcost=" & mTotalroomcost & ","
            mSql = mSql & "Totalbfcost=" & mTotalbfcost & ","
            mSql = mSql & "Totalstcost=" & mTotalstcost & ","
            mSql = mSql & "Totalcost=" & mTotalcost & " "
            ' Only the Where value is a marker, so SetCommandParameters gets a single value: the
            ' old folio, TxtDocno.
            mSql = mSql & "  Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                SetCommandParameters(myCmd, TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' The same two sums are taken for the new folio, TxtDocrun, which now holds the moved
            ' lines.
            mSql = "Select Sum(Roomprice)As Roomprices,Sum(Roombfprice)As Roombfprices, "
            mSql = mSql & " Sum(Price)As Prices,Sum(Night)As Nights,Sum(Roomamount)As Roomamounts,Sum(Stamount)As Stamounts,"
            mSql = mSql & " Sum(Stcostamount)As Stcostamounts,Sum(Saleamount)As Saleamounts,Sum(Roomcost)As Roomcosts,"
            mSql = mSql & " Sum(Bfcost)As Bfcosts,Sum(Totalpax)As Totalpaxs "
            mSql = mSql & " From Saledetail Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                SetCommandParameters(myCmd, TxtDocrun.Text)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            If myRead.HasRows Then
                If IsDBNull(myRead!Roomprices) = False Then
                    mTotalroomprice = myRead!Roomprices
                Else
                    mTotalroomprice = 0.0
                End If
                If IsDBNull(myRead!Roombfprices) = False Then
                    mTotalbfprice = myRead!Roombfprices
                Else
                    mTotalbfprice = 0.0
                End If

                If IsDBNull(myRead!Roomamounts) = False Then
                    mTotalroomamount = myRead!Roomamounts
                Else
                    mTotalroomamount = 0.0
                End If
                If IsDBNull(myRead!Stamounts) = False Then
                    mTotalstamount = myRead!Stamounts
                Else
                    mTotalstamount = 0.0
                End If

                If IsDBNull(myRead!Saleamounts) = False Then
                    mTotalsaleamount = myRead!Saleamounts
                Else
                    mTotalsaleamount = 0.0
                End If
                If IsDBNull(myRead!Bfcosts) = False Then
                    mTotalbfcost = myRead!Bfcosts
                Else
                    mTotalbfcost = 0.0
                End If
                If IsDBNull(myRead!Roomcosts) = False Then
                    mTotalroomcost = myRead!Roomcosts
                Else
                    mTotalroomcost = 0.0
                End If
            End If
            myRead.Close()
            ' CalTax runs here after the detail sums. CalTaxNew runs after the combined amounts
            ' below, just before the new header is updated.
            Call CalTax()

            mSql = "Select Sum(Stcut)As Stcuts,Sum(Stquan)As Stquans, "
            mSql = mSql & " Sum(Cutquan)As Cutquans,Sum(Stcost)As Stcosts,Sum(Stprice)As Stprices,Sum(Sumstcost)As Sumstcosts,"
            mSql = mSql & " Sum(Sumstprice)As Sumstprices "
            mSql = mSql & " From Salestlink Where Docno=? "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                SetCommandParameters(myCmd, TxtDocrun.Text)
                myRead = .ExecuteReader()
            End With

            myRead.Read()
            If myRead.HasRows Then
                If IsDBNull(myRead!Sumstcosts) = False Then
                    mTotalstcost = myRead!Sumstcosts
                Else
                    mTotalstcost = 0.0
                End If

                If IsDBNull(myRead!Sumstprices) = False Then
                    mTotalstamount = myRead!Sumstprices
                Else
                    mTotalstamount = 0.0
                End If
            End If
            myRead.Close()
            ' This is the same derivation as for the old folio, now over the moved rows only.
            mTotalsaleamount = mTotalroomamount + mTotalstamount
            mTotalcost = mTotalroomcost + mTotalbfcost + mTotalstcost
            ' CalTaxNew, not CalTax, prepares the figures written to the new header.
            Call CalTaxNew()

            mSql = "Update Salehead Set "
            mSql = mSql & "Totalroomprice = " & mTotalroomprice & ","
            mSql = mSql & "Totalbfprice = " & mTotalbfprice & ","
            mSql = mSql & "Totalroomamount =" & mTotalroomamount & ","
            mSql = mSql & "Totalstamount=" & mTotalstamount & ","
            mSql = mSql & "Totalsaleamount=" & mTotalsaleamount & ","
            ' Service charge, discount, reservation, deposit and payment are written as 0 on the
            ' new folio, ignoring the m* fields.
            mSql = mSql & "Servicechartpercent=" & 0.0 & ","
            mSql = mSql & "Servicechartmoney=" & 0.0 & ","
            mSql = mSql & "Totalamount=" & mTotalamount & ","
            mSql = mSql & "Totalreducepercent=" & 0.0 & ","
            mSql = mSql & "Totalreduce=" & 0.0 & ","
            mSql = mSql & "Totalall=" & mTotalall & ","
            mSql = mSql & "Totaltrade=" & mTotaltrade & ","
            mSql = mSql & "Totaltax=" & mTotaltax & ","
            mSql = mSql & "Totalrsv=" & 0.0 & ","
            mSql = mSql & "Totaldiposit=" & 0.0 & ","
            mSql = mSql & "Totalpay=" & 0.0 & ","
            mSql = mSql & "Totalremain=" & mTotalremain & ","
            mSql = mSql & "Totalroomcost=" & mTotalroomcost & ","
            mSql = mSql & "Totalbfcost=" & mTotalbfcost & ","
            mSql = mSql & "Totalstcost=" & mTotalstcost & ","
            mSql = mSql & "Totalcost=" & mTotalcost & " "
            mSql = mSql & "  Where Docno=? "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn

                .Transaction = objTrans

                ' The update targets the new folio TxtDocrun, which is the header inserted
                ' earlier.
                SetCommandParameters(myCmd, TxtDocrun.Text)
                .ExecuteNonQuery()
            End With
            ' The reader was already closed above, so this Close does nothing.
            myRead.Close()


            ' The log entry is written with objTrans before Commit, so it rolls back together with
            ' the move if the commit is never reached.
            Call SaveLog("M", objTrans)
            ' The new folio, both header updates and the advanced counters become visible to other
            ' connections only once Commit succeeds.
            objTrans.Commit()

            ' After a successful save, GridView returns to its first row.
            GridView.MoveFirst()
            ' ClearText runs only when myClearText is "Y". Otherwise the boxes keep the numbers
            ' just used.
            If myClearText = "Y" Then
                Call ClearText()
            End If

        Catch ex As Exception
            ' Any exception from the reads, counter updates or writes ends up here and shows its
            ' message.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback sits in its own Try because objTrans is still Nothing when the failure came
            ' before BeginTransaction. That second error is swallowed.
            Try
                objTrans.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' This closes the shared connection on every path, including the early exits inside
            ' the Try.
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Values are bound to the '?' markers of cmd in the order given, after clearing the parameters
    ''' from the previous statement. Each parameter is named "?" because OleDb matches by position.
    ''' Nothing and DBNull become an empty string, so an empty Guestfax cell is stored as "". Any
    ''' other value goes in with the type AddWithValue infers from it.
    ''' </summary>
    Private Shared Sub SetCommandParameters(ByVal cmd As OleDbCommand, ByVal ParamArray values() As Object)
        cmd.Parameters.Clear()
        For Each value As Object In values
            If value Is Nothing OrElse IsDBNull(value) Then
                cmd.Parameters.AddWithValue("?", String.Empty)
            Else
                cmd.Parameters.AddWithValue("?", value)
            End If
        Next
    End Sub

End Class
