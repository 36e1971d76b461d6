' Saves a stock receipt as one Recvsthead header row plus one Recvstdetail row per filled grid
' line, and keeps Stcodehead quantities in step for stock items whose View_stcode Cuttype is "Y".
' AddData can take the next running number from Docno, rejects a document number that already
' exists, inserts the header and lines, and adds each line's Addquan to stock. EditData subtracts
' the stored lines' Addquan, deletes those lines, then re-inserts the grid lines and adds their
' Addquan. Each save reopens the shared connection and runs every statement in one ReadCommitted
' transaction. That transaction is committed only after the last grid row and rolled back when an
' exception is caught.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_recvst
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new receipt from the form fields and grid. When numbering is on, it also advances
    ''' the receipt counter in Docno inside the same transaction.
    ''' </summary>
    Private Sub AddData()
        ' Permission flag checked first, so a user without add rights gets no message and no
        ' database work.
        If mCanadd = False Then : Exit Sub : End If
        Dim myComm As New OleDbCommand
        Dim myTrans As OleDbTransaction = Nothing
        Dim mSql As String
        Dim mRunDig As Integer
        Dim myReader As OleDb.OleDbDataReader
        Dim iCurrentRecord As Integer
        ' This runs before automatic numbering, so TxtDocno must be non-empty even when the
        ' running number will overwrite it.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Answering No returns before the connection is touched.
        If Windows.Forms.MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then : Exit Sub : End If
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Any open session is closed and reopened with myStrConn so that BeginTransaction
            ' below starts on a freshly opened connection.
            With myModule.myConn
                If .State = ConnectionState.Open Then : .Close() : End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command after this sets Transaction to myTrans, because OleDb refuses to
            ' execute a command on a connection with a pending local transaction unless the
            ' command is enlisted.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Automatic numbering happens only when both myRunDoc and mChkrundoc are "Y".
            ' Otherwise the number typed into TxtDocno is used as it stands.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        myReader = .ExecuteReader
                    End With
                    ' Only the first Docno row is read, but the Update below has no Where clause,
                    ' so the new counter is written to every row of that table.
                    myReader.Read()
                    If myReader.HasRows Then
                        ' Example: with Recvstdocref "RS" and Recvstdocrun 41, TxtDocno becomes
                        ' "RS" followed by RunDigit(42), and 42 is stored back as the counter. The
                        ' counter update rolls back with the transaction, but the text box keeps
                        ' the new number.
                        TxtDocno.Text = myReader.Item("Recvstdocref") & myModule.RunDigit(myReader.Item("Recvstdocrun") + 1)
                        mRunDig = myReader.Item("Recvstdocrun")
                        mRunDig = mRunDig + 1
                        ' The reader must be closed before the same command runs the counter
                        ' update.
                        myReader.Close()
                        mSql = "Update Docno Set Recvstdocrun=" & mRunDig & ""
                        With myComm
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = myTrans
                            .Parameters.Clear()
                            .ExecuteNonQuery()
                        End With
                    End If
                    myReader.Close()
                End If
            End If
            ' This runs after numbering, so a generated number is checked for duplicates too.
            mSql = "Select * From Recvsthead Where Docno=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' On a duplicate the method returns without Commit, and the Finally block closes the
            ' connection, so the counter update is not kept.
            If myReader.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myReader.Close()
                Exit Sub
            End If
            myReader.Close()
            Dim msumcost, mtotalred As Decimal
            ' Totalcost and Totalreduceitem come from the footer summaries of the Sumcost and
            ' Reduceitem grid columns, not from text boxes.
            msumcost = Sumcost.SummaryItem.SummaryValue
            mtotalred = Reduceitem.SummaryItem.SummaryValue
            ' OleDb binds ? placeholders by position and ignores parameter names. Days and the
            ' numeric totals are spliced in as literals, so the parameter list below skips them
            ' and must stay in the same order as the 13 remaining ? marks.
            mSql = "Insert Into Recvsthead(Docno,Refdoc,Days,Times,Apcode,Apname,Apaddr1,Apaddr2,Aptel,Apfax,"
            mSql &= "Recvtype,Taxtype,Taxrate,Totalcost,Totalreduceitem,Totalamount,Reducepercent,Totalreduce,"
            mSql &= "Totalall,Totaltrade,Totaltax,Comments,Usercode)"
            mSql &= " Values (?,"
            mSql &= "?,"
            ' The date goes in as a quoted literal built by CheckDate from the date editor's
            ' DateTime.
            mSql &= "'" & myModule.CheckDate(TxtDays.DateTime) & "',"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            mSql &= "?,"
            ' Tax rate and the money totals are appended as text, taken from the editors' Value
            ' properties.
            mSql &= "" & TxtTaxrate.Value & ","
            mSql &= "" & msumcost & ","
            mSql &= "" & mtotalred & ","
            mSql &= "" & TxtTotalamount.Value & ","
            mSql &= "" & TxtReducepercent.Value & ","
            mSql &= "" & TxtTotalreduce.Value & ","
            mSql &= "" & TxtTotalall.Value & ","
            mSql &= "" & TxtTotaltrade.Value & ","
            mSql &= "" & TxtTotaltax.Value & ","
            mSql &= "?,"
            mSql &= "?)"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Aptel", TxtAptel.Text)
                .Parameters.AddWithValue("@Apfax", TxtApfax.Text)
                ' Only the first character of the combo text is stored, so an item starting "R" is
                ' saved as "R". The Taxtype combo below and the grid's Cuttype follow the same
                ' rule.
                .Parameters.AddWithValue("@Recvtype", Mid(ComboRecvtype.Text, 1, 1))
                .Parameters.AddWithValue("@Taxtype", Mid(ComboTaxtype.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                ' Appending "" turns a Nothing user code into an empty string before it is bound.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .ExecuteNonQuery()
            End With
            Dim mstock As String
            Dim mstquan, mtotalstquan As Decimal
            Dim mSumquan, mTotalsumquan As Decimal

            ' Rows are walked by moving the grid focus and reading GetFocusedRowCellValue.
            ' MoveFirst here and MoveNext at the end of each pass must stay paired with the
            ' RowCount loop, or rows are skipped or read twice.
            GridView.MoveFirst()
            For iCurrentRecord = 0 To GridView.RowCount - 1
                ' Rows with an empty Stcode, such as a blank entry row, get neither a detail
                ' insert nor a stock change.
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    ' The 14 placeholders match the 14 parameters added below, in column order.
                    mSql = "Insert Into Recvstdetail(Docno,Stcode,Stdes,Stitem,Stcount,Stcut,Cuttype,Quan,Addquan,Cost,Sumcost,Reduceitempercent,Reduceitem,Amount )"
                    mSql &= " Values (?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?)"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Stcode", GridView.GetFocusedRowCellValue("Stcode").ToString)
                        .Parameters.AddWithValue("@Stdes", GridView.GetFocusedRowCellValue("Stdes").ToString)
                        .Parameters.AddWithValue("@Stitem", GridView.GetFocusedRowCellValue("Stitem"))
                        .Parameters.AddWithValue("@Stcount", GridView.GetFocusedRowCellValue("Stcount").ToString)
                        .Parameters.AddWithValue("@Stcut", GridView.GetFocusedRowCellValue("Stcut"))
                        .Parameters.AddWithValue("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype").ToString, 1, 1))
                        .Parameters.AddWithValue("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        .Parameters.AddWithValue("@Addquan", GridView.GetFocusedRowCellValue("Addquan"))
                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .Parameters.AddWithValue("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        .Parameters.AddWithValue("@Reduceitempercent", GridView.GetFocusedRowCellValue("Reduceitempercent"))
                        .Parameters.AddWithValue("@Reduceitem", GridView.GetFocusedRowCellValue("Reduceitem"))
                        .Parameters.AddWithValue("@Amount", GridView.GetFocusedRowCellValue("Amount"))
                        .ExecuteNonQuery()
                    End With

                    ' The stock row is looked up per line. Only items whose Cuttype in View_stcode
                    ' is "Y" have quantities changed; the grid's own Cuttype column plays no part
                    ' in that choice.
                    mSql = "Select * From View_stcode Where Stcode=?"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", GridView.GetFocusedRowCellValue("Stcode").ToString)
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If myReader.Item("Cuttype") = "Y" Then
                            mstock = myReader.Item("Stcode")
                            mstquan = myReader.Item("Stquan")
                            mtotalstquan = myReader.Item("Totalstquan")
                            ' Example: Stquan 10, Totalstquan 25 and grid Addquan 4 give Stquan 14
                            ' and Totalstquan 29. Addquan goes through ToString, so an empty cell
                            ' fails the Decimal conversion and sends the whole save to the Catch
                            ' block.
                            mSumquan = GridView.GetFocusedRowCellValue("Addquan").ToString
                            mstquan = mstquan + mSumquan
                            mTotalsumquan = mtotalstquan + mSumquan
                            ' Closed before the Update, which reuses myComm on the same
                            ' connection.
                            myReader.Close()
                            ' The new totals are embedded as literals, and only the stock code is
                            ' bound. The key comes from the view row, not from the grid.
                            mSql = "Update Stcodehead Set Stquan=" & mstquan & ",Totalstquan=" & mTotalsumquan & " Where Stcode=?"
                            With myComm
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = myTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", mstock)
                                .ExecuteNonQuery()
                            End With
                        End If
                        myReader.Close()
                    End If
                End If
                GridView.MoveNext()
            Next
            ' Commit happens only after every grid row has been written. Then focus returns to the
            ' first row, and the form is cleared when myClearText is "Y".
            myTrans.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' The Rollback sits in its own Try because myTrans is still Nothing if the failure
            ' came before BeginTransaction, for example when Open throws. Any error from Rollback
            ' is swallowed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            ' Runs on every exit from the Try, including the duplicate-number return, so the
            ' cursor is reset and the connection closed each time.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Replaces an existing receipt. The stored lines' stock effect is undone, the lines are
    ''' deleted, and the grid lines are written again with their stock effect, all in one
    ''' transaction.
    ''' </summary>
    Private Sub EditData()
        ' Without edit rights the method returns silently.
        If mCanedit = False Then : Exit Sub : End If

        Dim myComm As New OleDbCommand
        Dim myComm1 As New OleDbCommand
        Dim myTrans As OleDbTransaction = Nothing
        Dim mSql, mSql1 As String
        Dim myReader, myReader1 As OleDb.OleDbDataReader

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Windows.Forms.MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then : Exit Sub : End If
        Try
            Cursor.Current = Cursors.WaitCursor

            With myModule.myConn
                If .State = ConnectionState.Open Then : .Close() : End If
                .ConnectionString = myStrConn
                .Open()
            End With

            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' The receipt must already exist. If it does not, a warning is shown and the method
            ' returns without writing anything.
            mSql = "Select * From Recvsthead Where Docno=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If myReader.HasRows() = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            myReader.Close()
            Dim msumcost, mtotalred As Decimal
            ' Header totals are taken from the grid footer summaries, as in AddData.
            msumcost = Sumcost.SummaryItem.SummaryValue
            mtotalred = Reduceitem.SummaryItem.SummaryValue
            ' The 13 ? marks run from Refdoc to Usercode and then Docno in the Where clause, so
            ' Docno is added as the last parameter.
            mSql = "Update  Recvsthead Set "
            mSql &= "Refdoc=?,"
            mSql &= "Days='" & myModule.CheckDate(TxtDays.DateTime) & "',"
            mSql &= "Times=?,"
            mSql &= "Apcode=?,"
            mSql &= "Apname=?,"
            mSql &= "Apaddr1=?,"
            mSql &= "Apaddr2=?,"
            mSql &= "Aptel=?,"
            mSql &= "Apfax=?,"
            mSql &= "Recvtype=?,"
            mSql &= "Taxtype=?,"
            mSql &= "Taxrate=" & TxtTaxrate.Value & ","
            mSql &= "Totalcost=" & msumcost & ","
            mSql &= "Totalreduceitem=" & mtotalred & ","
            mSql &= "Totalamount=" & TxtTotalamount.Value & ","
            mSql &= "Reducepercent=" & TxtReducepercent.Value & ","
            mSql &= "Totalreduce=" & TxtTotalreduce.Value & ","
            mSql &= "Totalall=" & TxtTotalall.Value & ","
            mSql &= "Totaltrade=" & TxtTotaltrade.Value & ","
            mSql &= "Totaltax=" & TxtTotaltax.Value & ","
            mSql &= "Comments=?,"
            mSql &= "Usercode=? "
            mSql &= " Where Docno=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Refdoc", TxtRefdoc.Text)
                .Parameters.AddWithValue("@Times", TxtTimes.Text)
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Aptel", TxtAptel.Text)
                .Parameters.AddWithValue("@Apfax", TxtApfax.Text)
                .Parameters.AddWithValue("@Recvtype", Mid(ComboRecvtype.Text, 1, 1))
                .Parameters.AddWithValue("@Taxtype", Mid(ComboTaxtype.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", TxtComments.Text)
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            Dim mstquan As Decimal
            Dim mstock As String
            Dim mAddquan As Decimal
            Dim mSumquan As Decimal

            ' The stored lines are read before the delete so that each line's Addquan can be
            ' subtracted from stock.
            mSql = "Select * From Recvstdetail Where Docno =? Order By Stcode"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myReader = .ExecuteReader
            End With
            ' The old lines are buffered and the reader closed before any stock query or update
            ' runs on the same connection and transaction. The buffers start with room for 501
            ' lines and grow when a receipt has more.
            Dim vstock(500) As String
            ' aaa(i) holds the Addquan that belongs to vstock(i).
            Dim aaa(500) As Decimal
            ' zz1 is the next free index and sum the number of lines read. Both are late-bound
            ' Objects and end equal.
            Dim zz1, sum As Object
            zz1 = 0
            sum = 0
            While myReader.Read = True
                ' Example: lines fill indices 0 to 500. When a 502nd line arrives, zz1 is 501,
                ' which exceeds the bound of 500, so both arrays are resized to a bound of 1002.
                If CInt(zz1) > UBound(vstock) Then
                    ReDim Preserve vstock(CInt(zz1) * 2)
                    ReDim Preserve aaa(CInt(zz1) * 2)
                End If
                vstock(zz1) = myReader.Item("Stcode")
                aaa(zz1) = myReader.Item("Addquan")
                zz1 = zz1 + 1
                sum = sum + 1
            End While
            myReader.Close()
            If sum > 0 Then
                ' Each stored line is undone separately. Two stored lines with the same Stcode are
                ' each subtracted, and every pass re-reads the current value inside the
                ' transaction.
                For zz1 = 0 To sum - 1
                    mstock = vstock(zz1)
                    mAddquan = aaa(zz1)
                    ' A second command, myComm1, is used for the reversal lookups and updates.
                    mSql1 = "Select * From View_stcode Where Stcode=?"
                    With myComm1
                        .CommandType = CommandType.Text
                        .CommandText = mSql1
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", mstock & "")
                        myReader1 = .ExecuteReader
                    End With
                    myReader1.Read()
                    If myReader1.HasRows Then
                        If myReader1.Item("Cuttype") = "Y" Then
                            ' Example: Stquan 14, Totalstquan 29 and a stored Addquan of 4 go back
                            ' to 10 and 25.
                            mstquan = myReader1.Item("Stquan")
                            mSumquan = myReader1.Item("Totalstquan")
                            mstquan = mstquan - mAddquan
                            mSumquan = mSumquan - mAddquan
                            myReader1.Close()
                            mSql1 = "Update Stcodehead Set Stquan=" & mstquan & ",Totalstquan=" & mSumquan & " Where Stcode=?"
                            With myComm1
                                .CommandType = CommandType.Text
                                .CommandText = mSql1
                                .Connection = myConn
                                .Transaction = myTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", mstock & "")
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    myReader1.Close()
                Next
            End If
            myReader.Close()
            ' Every stored line for the receipt is removed. The grid contents then become the
            ' complete new set of lines.
            mSql = "Delete From Recvstdetail "
            mSql &= "Where Docno=?"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With
            ' Re-insertion mirrors AddData, and zz1 is reused as the row counter. Example: a
            ' stored Addquan of 4 followed by a new Addquan of 6 moves Stquan from 14 to 10 and
            ' then to 16.
            GridView.MoveFirst()
            For zz1 = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Stcode").ToString.Length > 0 Then
                    mSql = "Insert Into Recvstdetail(Docno,Stcode,Stdes,Stitem,Stcount,Stcut,Cuttype,Quan,Addquan,Cost,Sumcost,Reduceitempercent,Reduceitem,Amount )"
                    mSql &= " Values (?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?,"
                    mSql &= "?)"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Stcode", GridView.GetFocusedRowCellValue("Stcode").ToString)
                        .Parameters.AddWithValue("@Stdes", GridView.GetFocusedRowCellValue("Stdes").ToString)
                        .Parameters.AddWithValue("@Stitem", GridView.GetFocusedRowCellValue("Stitem"))
                        .Parameters.AddWithValue("@Stcount", GridView.GetFocusedRowCellValue("Stcount").ToString)
                        .Parameters.AddWithValue("@Stcut", GridView.GetFocusedRowCellValue("Stcut"))
                        .Parameters.AddWithValue("@Cuttype", Mid(GridView.GetFocusedRowCellValue("Cuttype").ToString, 1, 1))
                        .Parameters.AddWithValue("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                        .Parameters.AddWithValue("@Addquan", GridView.GetFocusedRowCellValue("Addquan"))
                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                        .Parameters.AddWithValue("@Sumcost", GridView.GetFocusedRowCellValue("Sumcost"))
                        .Parameters.AddWithValue("@Reduceitempercent", GridView.GetFocusedRowCellValue("Reduceitempercent"))
                        .Parameters.AddWithValue("@Reduceitem", GridView.GetFocusedRowCellValue("Reduceitem"))
                        .Parameters.AddWithValue("@Amount", GridView.GetFocusedRowCellValue("Amount"))
                        .ExecuteNonQuery()
                    End With

                    mSql = "Select * From View_stcode Where Stcode=?"
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", GridView.GetFocusedRowCellValue("Stcode").ToString)
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If myReader.Item("Cuttype") = "Y" Then
                            mstock = myReader.Item("Stcode")
                            mstquan = myReader.Item("Stquan")
                            mSumquan = myReader.Item("Totalstquan")
                            mAddquan = GridView.GetFocusedRowCellValue("Addquan").ToString
                            mstquan = mstquan + mAddquan
                            mSumquan = mSumquan + mAddquan
                            ' The Update text is built from values already read, so the reader can
                            ' be closed before the command is reused.
                            mSql = "Update Stcodehead Set Stquan=" & mstquan & ",Totalstquan=" & mSumquan & " Where Stcode=?"
                            myReader.Close()
                            With myComm
                                .CommandType = CommandType.Text
                                .CommandText = mSql
                                .Connection = myConn
                                .Transaction = myTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", mstock)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    myReader.Close()
                End If
                GridView.MoveNext()
            Next
            ' Commit happens only after the reversal, the delete and all re-inserts have
            ' succeeded.
            myTrans.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            ' The Rollback is guarded because myTrans is Nothing when the connection could not be
            ' opened.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' The form caption is set back to Add mode on every exit, whether or not the edit was
            ' saved.
            Me.Text = myModule.SetMode(Me.mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The delete toolbar button only forwards to DeleteData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub


End Class
