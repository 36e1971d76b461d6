' Saves one new document from the form as a header row plus one detail row per grid line, and
' adjusts stock quantities, all inside one OleDb transaction on the shared connection myConn.
' AddData may first take the next document number from the Docno table, then refuses a number
' already present in Openstroomhead, inserts the header, and walks the grid by moving its focused
' row. For each line with a stock code it inserts the detail and updates Stcodehead and
' Stcoderoom. Every command reuses one OleDbCommand and the shared reader myDataReader, so each
' reader is closed before the next command runs. Commit happens only after the whole grid is
' processed, and an exception rolls back.
Imports System.Data.OleDb

Partial Public Class Frm_openstroom
    Inherits System.Windows.Forms.Form

#Region "Autogencode"

    ''' <summary>
    ''' Writes the form's current document to the database. It has no return value, so its only
    ''' results are the database changes, the possibly rewritten TxtDocno text, and the message
    ''' boxes it shows.
    ''' </summary>
    Private Sub AddData()
        ' When mCanadd is False the call does nothing at all: no validation, no prompt and no
        ' connection.
        If mCanadd = False Then Exit Sub
        Dim objCmd As New OleDbCommand
        Dim mRoomcode As String
        Dim mStcode As String
        Dim sql As String

        ' These decimals hold the stock values read for the current grid line and the new values
        ' computed from them. They are reassigned on every line that reaches a Cuttype "Y" branch.
        Dim mStquan As Decimal
        Dim mStquancal As Decimal
        Dim mTotalstquan As Decimal
        Dim mTotalstquancal As Decimal
        Dim mCutquan As Decimal
        Dim mRoomstquan As Decimal
        Dim mRoomstquancal As Decimal

        ' An empty document number is rejected before the confirmation prompt, and before any
        ' connection or transaction exists.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Answering No exits here, before the connection is opened, so nothing is written.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim mytran As OleDb.OleDbTransaction = Nothing
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The connection string can only be set while the connection is closed. Closing it
            ' first lets this call reopen myConn with myStrConn even if another routine left it
            ' open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' All later commands attach this transaction. The header, the details, the counter
            ' update and the stock updates therefore become visible together at Commit, or not at
            ' all.
            mytran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Holds the room code only when the complementary branch found an existing Stcoderoom
            ' entry for the line. An empty string means "insert a new room row".
            Dim mRoomcodeCheckcutquan As String = ""
            ' Automatic numbering needs both flags to be "Y". Otherwise the number typed in
            ' TxtDocno is used unchanged.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    sql = "Select * From Docno"
                    With objCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Connection = myConn
                        .Transaction = mytran
                        myDataReader = .ExecuteReader
                        ' Only the first row of Docno is read. Its prefix and counter build the
                        ' number.
                        myDataReader.Read()
                        If myDataReader.HasRows Then
                            ' The new number is the Openstroomdocref prefix followed by RunDigit
                            ' applied to the stored counter plus one. For example, a stored
                            ' counter of 41 gives the prefix followed by RunDigit(42), and 42 is
                            ' written back below.
                            TxtDocno.Text = myDataReader.Item("Openstroomdocref") & RunDigit(myDataReader.Item("Openstroomdocrun") + 1)
                            Dim Cnt1 As Integer = myDataReader.Item("Openstroomdocrun")
                            Cnt1 = Cnt1 + 1
                            ' The reader must be closed before ExecuteNonQuery can run on the same
                            ' connection.
                            myDataReader.Close()
                            ' The UPDATE has no WHERE clause, so the new counter is written to
                            ' every row of Docno. It is only committed together with the document
                            ' itself.
                            sql = "Update Docno Set " & _
                                  "Openstroomdocrun=" & Cnt1 & ""
                            With objCmd
                                .CommandType = CommandType.Text
                                .CommandText = sql
                                .Connection = myConn
                                .Transaction = mytran
                                .ExecuteNonQuery()
                            End With
                        End If
                        ' This Close also covers the case where Docno has no rows. Closing an
                        ' already closed reader has no effect.
                        myDataReader.Close()

                    End With
                End If
            End If


            ' This duplicate check runs after automatic numbering, so it checks the number that
            ' will actually be saved.
            sql = "Select * From Openstroomhead Where Docno=?"
            With objCmd
                .CommandType = CommandType.Text
                .CommandText = sql
                ' Parameters are cleared before each command because objCmd is reused. Leftover
                ' parameters from an earlier statement would otherwise be bound to this one.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Connection = myConn
                .Transaction = mytran
                myDataReader = .ExecuteReader
                myDataReader.Read()
                ' On a duplicate the method warns and leaves. Commit is reached only after the
                ' grid loop, so nothing from this call is committed on this path, and Finally
                ' still resets the cursor and closes the connection.
                If myDataReader.HasRows Then
                    MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    myDataReader.Close()

                    ' OleDb binds "?" placeholders by position, not by name. The AddWithValue
                    ' calls below must therefore follow the order of the "?" marks: Docno, Times,
                    ' Personcode, Personname, Comments, Usercode. Days and Totalall are written
                    ' into the SQL text directly and take no parameter.
                    sql = "Insert Into Openstroomhead(Docno,Days,Times,Personcode,Personname,"
                    sql = sql & "Totalall,Comments,Usercode)"
                    sql = sql & " Values (?,"
                    sql = sql & "'" & CheckDate(TxtDays.DateTime) & "',"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "?,"
                    sql = sql & "" & TxtTotalall.Value & ","
                    sql = sql & "?,"
                    sql = sql & "?)"
                    With objCmd
                        .CommandType = CommandType.Text
                        .CommandText = sql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@Times", TxtTimes.Text)
                        .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                        .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                        .Parameters.AddWithValue("@Comments", TxtComments.Text)
                        ' Appending "" turns a Nothing user code into an empty string, so the
                        ' parameter always gets a value.
                        .Parameters.AddWithValue("@Usercode", myUserCode & "")
                        .Connection = myConn
                        .Transaction = mytran
                        .ExecuteNonQuery()
                    End With
                    GridView.MoveFirst()

                    Dim I As Integer
                    For I = 0 To GridView.RowCount - 1
                        ' Lines whose stock code is empty are skipped. MoveNext still runs, so the
                        ' next pass reads the next row.
                        If ("" & GridView.GetFocusedRowCellValue("Stcode")).Length > 0 Then
                            sql = "Select * From Stcodehead Where Stcode=?"
                            With objCmd
                                .CommandType = CommandType.Text
                                .CommandText = sql
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                                .Connection = myConn
                                .Transaction = mytran
                                myDataReader = .ExecuteReader
                                myDataReader.Read()
                                ' A stock code missing from Stcodehead stops the whole save. Lines
                                ' already inserted by this call are never committed, because
                                ' Commit follows the loop.
                                If Not myDataReader.HasRows Then
                                    MessageBox.Show("ไม่มีรหัสสินค้านี้ในคลังสินค้า โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Exit Sub
                                Else
                                    myDataReader.Close()

                                    ' The sixteen "?" marks match the sixteen AddWithValue calls
                                    ' below, in the same column order as the column list.
                                    sql = "Insert Into Openstroomdetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Stcode,Stdes,Stitem,Stcount,"
                                    sql = sql & " Stcut,Cuttype,Costtype,Quan,Cutquan,Cost,Amount,Complementary)"
                                    sql = sql & " Values (?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?,"
                                    sql = sql & "?)"
                                    With objCmd
                                        .CommandType = CommandType.Text
                                        .CommandText = sql
                                        .Parameters.Clear()
                                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                                        .Parameters.AddWithValue("@Roomcode", "" & GridView.GetFocusedRowCellValue("Roomcode"))
                                        .Parameters.AddWithValue("@Roomtypecode", "" & GridView.GetFocusedRowCellValue("Roomtypecode"))
                                        .Parameters.AddWithValue("@Roomtypedes", "" & GridView.GetFocusedRowCellValue("Roomtypedes"))
                                        .Parameters.AddWithValue("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                                        .Parameters.AddWithValue("@Stdes", "" & GridView.GetFocusedRowCellValue("Stdes"))
                                        .Parameters.AddWithValue("@Stitem", GridView.GetFocusedRowCellValue("Stitem"))
                                        .Parameters.AddWithValue("@Stcount", "" & GridView.GetFocusedRowCellValue("Stcount"))
                                        .Parameters.AddWithValue("@Stcut", GridView.GetFocusedRowCellValue("Stcut"))
                                        ' Mid(...,1,1) keeps only the first character of Cuttype,
                                        ' Costtype and Complementary. A cell value of "Yes" is
                                        ' stored as "Y", and the same truncation drives the
                                        ' Complementary test below.
                                        .Parameters.AddWithValue("@Cuttype", "" & Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1))
                                        .Parameters.AddWithValue("@Costtype", "" & Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1))
                                        .Parameters.AddWithValue("@Quan", GridView.GetFocusedRowCellValue("Quan"))
                                        .Parameters.AddWithValue("@Cutquan", GridView.GetFocusedRowCellValue("Cutquan"))
                                        .Parameters.AddWithValue("@Cost", GridView.GetFocusedRowCellValue("Cost"))
                                        .Parameters.AddWithValue("@Amount", GridView.GetFocusedRowCellValue("Amount"))
                                        .Parameters.AddWithValue("@Complementary", "" & Mid(GridView.GetFocusedRowCellValue("Complementary"), 1, 1))
                                        .Connection = myConn
                                        .Transaction = mytran
                                        .ExecuteNonQuery()
                                    End With

                                    ' The two branches change stock differently. A complementary
                                    ' line reduces both Stquan and Totalstquan and only makes sure
                                    ' a room row exists. A normal line reduces Stquan and adds the
                                    ' same amount to the room's quantity.
                                    If Mid(GridView.GetFocusedRowCellValue("Complementary"), 1, 1) = "Y" Then
                                        sql = "Select * From View_stcode Where Stcode=?"
                                        With objCmd
                                            .CommandType = CommandType.Text
                                            .CommandText = sql
                                            .Parameters.Clear()
                                            .Parameters.AddWithValue("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                                            .Connection = myConn
                                            .Transaction = mytran
                                            myDataReader = .ExecuteReader
                                            myDataReader.Read()
                                            If myDataReader.HasRows Then
                                                ' Stock changes apply only to items whose Cuttype
                                                ' read from View_stcode is "Y". Other complementary
                                                ' lines are stored as details with no quantity
                                                ' change.
                                                If myDataReader.Item("Cuttype") = "Y" Then
                                                    mStcode = myDataReader.Item("Stcode")
                                                    mStquan = myDataReader.Item("Stquan")
                                                    mTotalstquan = myDataReader.Item("Totalstquan")
                                                    mCutquan = GridView.GetFocusedRowCellValue("Cutquan")
                                                    ' Both totals drop by the line's Cutquan. With
                                                    ' Stquan 100, Totalstquan 150 and Cutquan 5, the row
                                                    ' becomes Stquan 95 and Totalstquan 145.
                                                    mStquancal = mStquan - mCutquan
                                                    mTotalstquancal = mTotalstquan - mCutquan
                                                    ' The needed values are copied into locals first,
                                                    ' because the reader must be closed before the
                                                    ' UPDATE runs.
                                                    myDataReader.Close()

                                                    ' The computed decimals are written into the SQL
                                                    ' text. Only the stock code is passed as a
                                                    ' parameter.
                                                    sql = "Update Stcodehead Set " & _
                                                          "Stquan=" & mStquancal & "," & _
                                                          "Totalstquan=" & mTotalstquancal & _
                                                          " Where Stcode=?"
                                                    With objCmd
                                                        .CommandType = CommandType.Text
                                                        .CommandText = sql
                                                        .Parameters.Clear()
                                                        .Parameters.AddWithValue("@Stcode", mStcode)
                                                        .Connection = myConn
                                                        .Transaction = mytran
                                                        .ExecuteNonQuery()
                                                    End With
                                                    sql = "Select * From View_stcoderoom Where Stcode=? "
                                                    sql = sql & " And Roomcode=? "
                                                    With objCmd
                                                        .CommandType = CommandType.Text
                                                        .CommandText = sql
                                                        .Parameters.Clear()
                                                        .Parameters.AddWithValue("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                                                        .Parameters.AddWithValue("@Roomcode", "" & GridView.GetFocusedRowCellValue("Roomcode"))
                                                        .Connection = myConn
                                                        .Transaction = mytran
                                                        myDataReader = .ExecuteReader
                                                        myDataReader.Read()
                                                        ' Only the existence of the (Stcode, Roomcode) row
                                                        ' matters here. Its Roomstquan is not read, and on
                                                        ' this branch it is not changed.
                                                        If myDataReader.HasRows Then
                                                            mRoomcodeCheckcutquan = GridView.GetFocusedRowCellValue("Roomcode")
                                                        Else
                                                            mRoomcodeCheckcutquan = ""
                                                        End If
                                                        myDataReader.Close()

                                                        ' A missing room row is created with Roomstquan 0.
                                                        ' The complementary quantity is taken from the
                                                        ' item's totals but is not added to the room.
                                                        If mRoomcodeCheckcutquan = "" Then
                                                            sql = " Insert Into Stcoderoom(Stcode,Roomcode,Roomstquan)"
                                                            sql = sql & " Values(?, "
                                                            sql = sql & "?, " & 0 & ") "
                                                            With objCmd
                                                                .CommandType = CommandType.Text
                                                                .CommandText = sql
                                                                .Parameters.Clear()
                                                                .Parameters.AddWithValue("@Stcode", mStcode)
                                                                .Parameters.AddWithValue("@Roomcode", "" & GridView.GetFocusedRowCellValue("Roomcode"))
                                                                .Connection = myConn
                                                                .Transaction = mytran
                                                                .ExecuteNonQuery()
                                                            End With

                                                        End If
                                                    End With

                                                End If


                                                ' Closes the View_stcode reader when Cuttype was not
                                                ' "Y", since that path never closed it.
                                                myDataReader.Close()

                                            End If

                                        End With


                                    Else
                                        ' A normal line reads the item from Stcodehead rather than
                                        ' View_stcode and changes Stquan only. Totalstquan stays
                                        ' as it is.
                                        sql = "Select * From Stcodehead Where Stcode=? "
                                        With objCmd
                                            .CommandType = CommandType.Text
                                            .CommandText = sql
                                            .Parameters.Clear()
                                            .Parameters.AddWithValue("@Stcode", "" & GridView.GetFocusedRowCellValue("Stcode"))
                                            .Connection = myConn
                                            .Transaction = mytran
                                            myDataReader = .ExecuteReader
                                            myDataReader.Read()
                                            If myDataReader.HasRows Then
                                                If myDataReader.Item("Cuttype") = "Y" Then
                                                    mStcode = myDataReader.Item("Stcode")
                                                    mStquan = myDataReader.Item("Stquan")
                                                    mCutquan = GridView.GetFocusedRowCellValue("Cutquan")
                                                    ' The new head quantity is the stored quantity minus
                                                    ' the line's Cutquan. With Stquan 20 and Cutquan 2
                                                    ' it becomes 18.
                                                    mStquancal = mStquan - mCutquan
                                                    myDataReader.Close()

                                                    sql = "Select * From View_stcoderoom Where Stcode=? "
                                                    sql = sql & " And Roomcode=? "
                                                    With objCmd
                                                        .CommandType = CommandType.Text
                                                        .CommandText = sql
                                                        .Parameters.Clear()
                                                        .Parameters.AddWithValue("@Stcode", mStcode)
                                                        .Parameters.AddWithValue("@Roomcode", "" & GridView.GetFocusedRowCellValue("Roomcode"))
                                                        .Connection = myConn
                                                        .Transaction = mytran
                                                        myDataReader = .ExecuteReader
                                                        myDataReader.Read()
                                                        ' When a room row exists, its quantity is raised by
                                                        ' the same Cutquan that left the head. Roomstquan 3
                                                        ' with Cutquan 2 gives 5.
                                                        If myDataReader.HasRows Then
                                                            mRoomstquan = myDataReader.Item("Roomstquan")
                                                            mRoomstquancal = mRoomstquan + mCutquan
                                                            mRoomcode = GridView.GetFocusedRowCellValue("Roomcode")
                                                        Else
                                                            mRoomstquan = 0
                                                            mRoomstquancal = 0
                                                            ' An empty mRoomcode marks "no room row found" for
                                                            ' the test below.
                                                            mRoomcode = ""
                                                        End If

                                                        myDataReader.Close()
                                                        ' Both outcomes write the same Stquan to Stcodehead.
                                                        ' They differ only in whether the room row is
                                                        ' updated or created.
                                                        If mRoomcode <> "" Then
                                                            sql = "Update Stcodehead Set " & _
                                                                  "Stquan=" & mStquancal & " "
                                                            sql = sql & " Where Stcode=? "
                                                            With objCmd
                                                                .CommandType = CommandType.Text
                                                                .CommandText = sql
                                                                .Parameters.Clear()
                                                                .Parameters.AddWithValue("@Stcode", mStcode)
                                                                .Connection = myConn
                                                                .Transaction = mytran
                                                                .ExecuteNonQuery()
                                                            End With

                                                            sql = "Update Stcoderoom Set " & _
                                                                  "Roomstquan=" & mRoomstquancal & " "
                                                            ' The parameters are added Roomcode first, then
                                                            ' Stcode, to match the order of the "?" marks in
                                                            ' this WHERE clause.
                                                            sql = sql & " Where Roomcode=? And Stcode=? "
                                                            With objCmd
                                                                .CommandType = CommandType.Text
                                                                .CommandText = sql
                                                                .Parameters.Clear()
                                                                .Parameters.AddWithValue("@Roomcode", mRoomcode)
                                                                .Parameters.AddWithValue("@Stcode", mStcode)
                                                                .Connection = myConn
                                                                .Transaction = mytran
                                                                .ExecuteNonQuery()
                                                            End With

                                                        Else
                                                            sql = "Update Stcodehead Set " & _
                                                                  "Stquan=" & mStquancal & " "
                                                            sql = sql & " Where Stcode=? "
                                                            With objCmd
                                                                .CommandType = CommandType.Text
                                                                .CommandText = sql
                                                                .Parameters.Clear()
                                                                .Parameters.AddWithValue("@Stcode", mStcode)
                                                                .Connection = myConn
                                                                .Transaction = mytran
                                                                .ExecuteNonQuery()
                                                            End With

                                                            ' A new room row starts with the line's Cutquan as
                                                            ' its quantity. This gives the same result as adding
                                                            ' Cutquan to a quantity of zero.
                                                            sql = " Insert Into Stcoderoom(Stcode,Roomcode,Roomstquan)"
                                                            sql = sql & " Values(?, "
                                                            sql = sql & "?, ?) "
                                                            With objCmd
                                                                .CommandType = CommandType.Text
                                                                .CommandText = sql
                                                                .Parameters.Clear()
                                                                .Parameters.AddWithValue("@Stcode", mStcode)
                                                                .Parameters.AddWithValue("@Roomcode", "" & GridView.GetFocusedRowCellValue("Roomcode"))
                                                                ' Cutquan is passed as the raw grid cell value
                                                                ' rather than the decimal copy in mCutquan.
                                                                .Parameters.AddWithValue("@Roomstquan", GridView.GetFocusedRowCellValue("Cutquan"))
                                                                .Connection = myConn
                                                                .Transaction = mytran
                                                                .ExecuteNonQuery()
                                                            End With

                                                        End If
                                                    End With

                                                End If

                                                ' Closes the Stcodehead reader when Cuttype was not
                                                ' "Y", since that path never closed it.
                                                myDataReader.Close()

                                            End If
                                            ' Closes the reader again on every exit from the
                                            ' normal branch, including the case where Stcodehead
                                            ' returned no row.
                                            myDataReader.Close()
                                        End With

                                    End If

                                    ' Final close for the line, so the next pass starts with no
                                    ' open reader on the connection.
                                    myDataReader.Close()
                                End If
                            End With
                        End If

                        ' Advancing focus is what moves the loop to the next grid row. Without it,
                        ' every pass would process the same row again.
                        GridView.MoveNext()
                    Next
                    ' A last close in case the final pass left a reader open.
                    myDataReader.Close()

                    ' Commit is reached only when no line stopped the loop and no exception
                    ' occurred. Everything written since BeginTransaction becomes permanent here.
                    mytran.Commit()
                    ' Returns grid focus to the first row after the loop left it on the last one.
                    GridView.MoveFirst()

                    ' Clearing the form after a save is optional and controlled by myClearText.
                    If myClearText = "Y" Then ClearText()

                End If
            End With
        Catch ex As Exception
            ' Any failure, from opening the connection to the commit, lands here. The user sees
            ' the exception message.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback sits in its own Try because mytran is Nothing if the failure came before
            ' BeginTransaction. Any error from the rollback itself is ignored, so it cannot
            ' replace the message already shown.
            Try
                mytran.Rollback()
            Catch

            End Try
        Finally
            ' Runs on every exit, including the early Exit Sub paths: the wait cursor is reset and
            ' the connection is closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub


#End Region

End Class
