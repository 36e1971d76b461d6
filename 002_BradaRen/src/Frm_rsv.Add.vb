' Saves a new room reservation to an OleDb database from this form's fields and two grids. AddData
' checks the input and asks the user to confirm. It can take the next document number from the
' Docno table and refuses a number that already exists in RSVhead. It then writes one RSVhead row,
' a Rsvdetail row for each filled room line and a Receivemoney row for each positive payment line.
' Finally SaveLog adds a Programlog entry inside the same transaction before it commits. Both
' methods share the form-level connection myConn, which AddData opens and closes.
Imports System.Data.OleDb

Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole save. Any exception rolls back whatever the transaction had written, shows
    ''' the message to the user and leaves the form's data in place.
    ''' </summary>
    Private Sub AddData()
        ' Returns without any message when mCanadd is false, so no database work starts.
        If Not mCanadd Then Exit Sub

        Dim mCmd As New OleDbCommand
        Dim mSql As String

        ' ตรวจสอบข้อมูล
        If Not mCanadd Then : Exit Sub : End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Answering No exits before the connection is opened, so nothing needs cleaning up.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Dim Trx As OleDbTransaction
        Dim mReader As OleDbDataReader

        Dim mPoint As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed first because its connection string cannot be changed
                ' while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim myRunno As Integer
            ' Automatic numbering needs both flags set to "Y". Otherwise the number the user typed
            ' in TxtDocno is used as it is.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    mSql = "Select * From Docno"
                    With mCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        ' Trx is still Nothing here, so this read and the counter update below run
                        ' outside the transaction opened later. The new counter value stays even
                        ' if the later inserts are rolled back.
                        .Transaction = Trx
                        mReader = .ExecuteReader
                    End With
                    mReader.Read()
                    ' Only the first Docno row is used. If the table is empty, the typed document
                    ' number is kept and no counter is changed.
                    If mReader.HasRows Then
                        TxtDocno.Text = mReader.Item("Reservationdocref") & RunDigit(mReader.Item("Reservationdocrun") + 1)
                        myRunno = mReader("Reservationdocrun")
                        myRunno = myRunno + 1
                        mReader.Close()
                        mSql = "Update Docno Set Reservationdocrun=" & myRunno & ""
                        With mCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Trx
                            .ExecuteNonQuery()
                        End With
                    End If
                    mReader.Close()
                End If
            End If

            ' Check Duplicate
            mSql = "Select * From RSVhead Where Docno=?"
            ' The duplicate check runs before the transaction begins. Clearing the parameters
            ' first keeps leftover values from a previous use of mCmd from being bound to this
            ' "?".
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mReader = .ExecuteReader
                .Parameters.Clear()
            End With
            mReader.Read()

            ' A duplicate shows a warning and exits. The Finally block still resets the cursor and
            ' closes the connection.
            If mReader.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                mReader.Close()
                Exit Sub
            End If
            mReader.Close()

            ' Every write from here through SaveLog shares this transaction, so the header,
            ' details, payments and log entry commit or roll back together.
            Trx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' OleDb binds "?" placeholders by position, not by name. The 17 AddWithValue calls
            ' below must follow the exact order of the "?" marks in this statement. Dates, the
            ' user code and the numeric totals are written directly into the SQL text instead.
            mSql = "Insert Into RSVhead(Docno,Days,Times,Usercode,Userrsv,Rsvtype,Beginday,Begintime,Endday,Endtime,"
            mSql = mSql & "Totalnight,Rsvcode,Rsvtitle,Rsvname,Rsvaddr1,Rsvaddr2,Rsvtel,Rsvfax,Rsvemail,Rsvpricetype,Comments,"
            mSql = mSql & "Totalroomprice,Totalbfprice,Totalroomamount,Totalreducepercent,Totalreduce,Totalmoney,Totalrsv,"
            mSql = mSql & "Totalremain,Rsvstatus,Totalroomcost,Totalbfcost)"
            mSql = mSql & " Values (?,"
            mSql = mSql & "'" & CheckDate(TxtDays.DateTime) & "',"
            mSql = mSql & "?,"
            mSql = mSql & "'" & mUsercode & "',"
            mSql = mSql & "?,"
            mSql = mSql & "?,"
            mSql = mSql & "'" & CheckDate(TxtBeginday.DateTime) & "',"
            mSql = mSql & "?,"
            mSql = mSql & "'" & CheckDate(TxtEndday.DateTime) & "',"
            mSql = mSql & "?,"
            ' Numeric values such as the night count are inserted unquoted, in their default
            ' string form.
            mSql = mSql & "" & TxtTotalnight.Value & ","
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
            mSql = mSql & "" & mTotalroompriceAll & ","
            mSql = mSql & "" & mTotalbfpriceAll & ","
            mSql = mSql & "" & TxtTotalroomamount.Value & ","
            mSql = mSql & "" & TxtTotalreducepercent.Value & ","
            mSql = mSql & "" & TxtTotalreduce.Value & ","
            mSql = mSql & "" & TxtTotalmoney.Value & ","
            mSql = mSql & "" & TxtTotalrsv.Value & ","
            mSql = mSql & "" & TxtTotalremain.Value & ","
            mSql = mSql & "?,"
            mSql = mSql & "" & mTotalroomcostAll & ","
            mSql = mSql & "" & mTotalbfcostAll & ")"

            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Trx
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
                .Parameters.AddWithValue("@Times", Me.TxtTimes.Text)
                .Parameters.AddWithValue("@Userrsv", Me.TxtUserrsv.Text)
                ' Only the first character of each combo box's text is stored, as a one-letter
                ' code.
                .Parameters.AddWithValue("@Rsvtype", Mid(ComboRsvtype.Text, 1, 1))
                .Parameters.AddWithValue("@Begintime", Me.TxtBegintime.Text)
                .Parameters.AddWithValue("@Endtime", Me.TxtEndtime.Text)
                .Parameters.AddWithValue("@Rsvcode", Me.TxtRsvcode.Text)
                .Parameters.AddWithValue("@Rsvtitle", TxtRsvtitle.Text)
                .Parameters.AddWithValue("@Rsvname", TxtRsvname.Text)
                .Parameters.AddWithValue("@Rsvaddr1", TxtRsvaddr1.Text)
                .Parameters.AddWithValue("@Rsvaddr2", TxtRsvaddr2.Text)
                .Parameters.AddWithValue("@Rsvtel", TxtRsvtel.Text)
                .Parameters.AddWithValue("@Rsvfax", TxtRsvfax.Text)
                .Parameters.AddWithValue("@Rsvemail", TxtRsvemail.Text)
                .Parameters.AddWithValue("@Rsvpricetype", Mid(ComboRsvpricetype.Text, 1, 1))
                .Parameters.AddWithValue("@Comments", Me.TxtComments.Text)
                .Parameters.AddWithValue("@Rsvstatus", Mid(ComboRsvstatus.Text, 1, 1))
                .ExecuteNonQuery()
                .Parameters.Clear()
            End With

            ' The loop walks the grid by moving the focus one row at a time. MoveFirst before the
            ' loop and MoveNext at the end of each pass keep GetFocusedRowCellValue pointing at
            ' row mPoint.
            With GridView
                .MoveFirst()

                For mPoint = 0 To GridView.RowCount - 1
                    ' Rows whose Roomtypecode is blank after trimming are skipped, so a blank row
                    ' in the grid creates no Rsvdetail record.
                    If Trim(GridView.GetFocusedRowCellValue("Roomtypecode")).Length > 0 Then
                        mSql = "Insert Into Rsvdetail(Docno,Roomtypecode,Roomtypedes,Roomquan,Roompricetype,ABF," & _
                               " Roomprice,Roombfprice,Price,Night,Roomamount,Roomcost,Bfcost)"
                        mSql = mSql & " Values (?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        ' Every detail row gets the header's night count from TxtTotalnight rather
                        ' than a value from its own grid row.
                        mSql = mSql & "" & TxtTotalnight.Value & ","
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?)"

                        With mCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Trx
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                            ' Concatenating with "" turns an empty cell into an empty string
                            ' before it is bound.
                            .Parameters.AddWithValue("@Roomtypecode", "" & GridView.GetFocusedRowCellValue("Roomtypecode"))
                            .Parameters.AddWithValue("@Roomtypedes", "" & GridView.GetFocusedRowCellValue("Roomtypedes"))
                            .Parameters.AddWithValue("@Roomquan", GridView.GetFocusedRowCellValue("Roomquan"))
                            ' As in the header, the price type and ABF cells are cut to their
                            ' first character.
                            .Parameters.AddWithValue("@Roompricetype", Mid(GridView.GetFocusedRowCellValue("Roompricetype"), 1, 1))
                            .Parameters.AddWithValue("@ABF", Mid(GridView.GetFocusedRowCellValue("ABF"), 1, 1))
                            .Parameters.AddWithValue("@Roomprice", GridView.GetFocusedRowCellValue("Roomprice"))
                            .Parameters.AddWithValue("@Roombfprice", GridView.GetFocusedRowCellValue("Roombfprice"))
                            .Parameters.AddWithValue("@Price", GridView.GetFocusedRowCellValue("Price"))
                            .Parameters.AddWithValue("@Roomamount", GridView.GetFocusedRowCellValue("Roomamount"))
                            .Parameters.AddWithValue("@Roomcost", GridView.GetFocusedRowCellValue("Roomcost"))
                            .Parameters.AddWithValue("@Bfcost", GridView.GetFocusedRowCellValue("Bfcost"))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    End If
                    .MoveNext()
                Next
            End With

            With Me.GridViewPay
                .MoveFirst()
                For mPoint = 0 To GridViewPay.RowCount - 1

                    ' Only payment lines with a Paymoney value above zero are saved. Zero or
                    ' negative lines are passed over, but MoveNext still advances the focus.
                    If .GetFocusedRowCellValue("Paymoney") > 0 Then
                        ' Of the 13 columns, 3 dates (Daypay, Accday, Transdays) are formatted by
                        ' CheckDate and written as quoted literals. The other 10 are "?"
                        ' placeholders, bound in the order of the AddWithValue calls below.
                        mSql = "Insert Into Receivemoney(Docno,Receivetype,Item,Daypay,Timepay,Paytype, " & _
                            " Paypart,Accnumber,Accday,Paymoney,Userpay,Roundcode,Transdays )"
                        mSql = mSql & " Values (?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "'" & CheckDate(.GetFocusedRowCellValue("Daypay")) & "',"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "'" & CheckDate(.GetFocusedRowCellValue("Accday")) & "',"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "?,"
                        mSql = mSql & "'" & CheckDate(.GetFocusedRowCellValue("Transdays")) & "' )"

                        With mCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Trx
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                            .Parameters.AddWithValue("@Receivetype", Mid(Me.GridViewPay.GetFocusedRowCellValue("Receivetype"), 1, 1))
                            .Parameters.AddWithValue("@Item", Me.GridViewPay.GetFocusedRowCellValue("Item"))
                            .Parameters.AddWithValue("@Timepay", "" & Me.GridViewPay.GetFocusedRowCellValue("Timepay"))
                            .Parameters.AddWithValue("@Paytype", Mid(Me.GridViewPay.GetFocusedRowCellValue("Paytype"), 1, 1))
                            .Parameters.AddWithValue("@Paypart", "" & Me.GridViewPay.GetFocusedRowCellValue("Paypart"))
                            .Parameters.AddWithValue("@Accnumber", "" & Me.GridViewPay.GetFocusedRowCellValue("Accnumber"))
                            .Parameters.AddWithValue("@Paymoney", Me.GridViewPay.GetFocusedRowCellValue("Paymoney"))
                            .Parameters.AddWithValue("@Userpay", "" & Me.GridViewPay.GetFocusedRowCellValue("Userpay"))
                            .Parameters.AddWithValue("@Roundcode", "" & Me.GridViewPay.GetFocusedRowCellValue("Roundcode"))
                            .ExecuteNonQuery()
                            .Parameters.Clear()
                        End With
                    End If
                    .MoveNext()
                Next

            End With


            ' The log entry is written before Commit and with the same transaction, so it is saved
            ' only if the reservation itself is saved.
            SaveLog("A", Trx)
            Trx.Commit()

            ' After the commit, the focus returns to the first row of both grids. The input fields
            ' are cleared only when myClearText is "Y".
            GridView.MoveFirst()
            GridViewPay.MoveFirst()
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback sits in its own empty Try because Trx is Nothing if the failure came before
            ' BeginTransaction. Any error from Rollback is ignored so the Finally block still
            ' runs.
            Try
                Trx.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' The connection is closed on every path, including success, duplicate exit and
            ' failure.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one Programlog row for the current document. It records the fixed system code "RE", the
    ''' current date via CheckDate, the TxtTimes text, the event type passed in (AddData passes "A")
    ''' and mUsercode. It uses myConn as it is and enlists in the caller's transaction, so the
    ''' connection must already be open and Trx must belong to it.
    ''' </summary>
    Private Sub SaveLog(ByVal mEventtype As String, ByVal Trx As OleDbTransaction)
        Dim mSql As String
        Dim mCmd As New OleDbCommand

        ' Insert
        mSql = "Insert Into Programlog(Systemevent,Refdoc,Days,Times,Eventdata,Usercode)"
        mSql = mSql & " Values ('" & "RE" & "',"
        mSql = mSql & "?,"
        mSql = mSql & "'" & CheckDate(Date.Now) & "',"
        mSql = mSql & "?,"
        mSql = mSql & "'" & mEventtype & "',"
        mSql = mSql & "'" & mUsercode & "')"

        With mCmd
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Trx
            ' These two values fill the two "?" marks in order: Refdoc first, then Times.
            .Parameters.AddWithValue("@Refdoc", TxtDocno.Text)
            .Parameters.AddWithValue("@Times", TxtTimes.Text)

            .ExecuteNonQuery()
        End With


    End Sub

End Class
