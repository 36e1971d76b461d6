' Loads one sale document's header and its related detail, deposit, payment, guest and linked-item
' rows into the form, adjusts stock quantities inside a caller's transaction, and cancels a
' document by updating its header status. ShowDocno reads Salehead through a data reader, copies
' each column into controls and form fields, then fills DataSets bound to the grids and ends with
' CalAmount. Cutstock and RecallStock follow one pattern: subtract or add a quantity on either
' Stcodehead.Stquan ('M') or one room's Stcoderoom.Roomstquan ('R'), then rebuild
' Stcodehead.Totalstquan as Stquan plus the sum over all rooms. Both expect the caller to have
' opened myConn and begun the transaction they receive. Cancelsale opens its own transaction on
' myConn, commits the status change and log entry together, and clears the form only on success.
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraEditors.Repository
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win
Imports DevExpress.XtraEditors
Imports System.Data.OleDb

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the whole form from the document whose Docno is SeekCode. An empty SeekCode returns
    ''' before any query. A code with no header row leaves the controls as they were, but CalAmount
    ''' still runs on whatever values they hold.
    ''' </summary>
    Private Sub ShowDocno(ByVal SeekCode As String)
        Dim mSql As String = ""
        Dim myCommand As New OleDbCommand
        Dim myReader As OleDbDataReader

        Try
            Cursor.Current = Cursors.WaitCursor

            ' mChkLoop stays False for the whole load, and Finally sets it back to True on every
            ' exit path, including the early return for an empty code.
            mChkLoop = False

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            ' myConn is shared by the whole form. Closing it first lets the connection string be
            ' reassigned, which OleDbConnection only allows while the connection is closed.
            With myConn
                If myConn.State = ConnectionState.Open Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With

            mSql = "Select * From Salehead " _
                    & "Where Docno=?"

            With myCommand
                .CommandType = CommandType.Text

                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Docno", SeekCode)
                myReader = .ExecuteReader
            End With

            ' Read is called once, so only the first header row with this Docno is used. HasRows
            ' then tells whether any row matched at all.
            myReader.Read()

            If myReader.HasRows = True Then

                TxtDocno.Text = myReader("Docno")
                TxtDays.DateTime = myReader("Days")
                TxtTimes.Text = myReader("Times")

                TxtSalecode.Text = myReader("Salecode")

                TxtRsvdocno.Text = myReader("Rsvdocno")

                ' Any Chktype other than "I" selects the second entry.
                If myReader("Chktype") = "I" Then
                    ComboChktype.SelectedIndex = 0
                Else
                    ComboChktype.SelectedIndex = 1
                End If
                TxtBeginday.DateTime = myReader("Beginday")
                TxtBegintime.Text = myReader("Begintime")

                TxtEndday.DateTime = myReader("Endday")
                TxtEndtime.Text = myReader("Endtime")

                TxtTotalnight.Value = myReader("Totalnight")

                ' Saletype and Taxtype are stored starting at 1 while combo indexes start at 0, so
                ' a stored Saletype of 2 selects index 1.
                ComboSaletype.SelectedIndex = CInt(myReader("Saletype")) - 1

                TxtDateline.DateTime = myReader("Dateline")

                ComboTaxtype.SelectedIndex = CInt(myReader("Taxtype")) - 1

                TxtTaxrate.Value = myReader("Taxrate")
                TxtTaxdoc.Text = myReader("Taxdoc")
                ' BtnRunBill is shown only while Taxdoc is blank after trimming, so a document
                ' that already carries a Taxdoc value hides it.
                If Trim(TxtTaxdoc.Text).Length > 0 Then
                    BtnRunBill.Visible = False
                Else
                    BtnRunBill.Visible = True
                End If

                TxtArcode.Text = myReader("Arcode")

                TxtArtitle.Text = myReader("Artitle")
                TxtArname.Text = myReader("Arname")

                TxtAraddr1.Text = myReader("Araddr1")
                TxtAraddr2.Text = myReader("Araddr2")

                TxtArtel.Text = myReader("Artel")
                TxtArfax.Text = myReader("Arfax")

                TxtAremail.Text = myReader("Aremail")

                ComboArpricetype.Text = myReader("Arpricetype")

                TxtComments.Text = myReader("Comments")


                ' These price, amount and cost totals have no control of their own. They are kept
                ' in form-level fields instead of being displayed.
                mTotalroomprice = myReader("Totalroomprice")
                mTotalbfprice = myReader("Totalbfprice")

                TxtTotalroomamount.Value = myReader("Totalroomamount")

                TxtTotalstamount.Value = myReader("Totalstamount")
                TxtTotalsaleamount.Value = myReader("Totalsaleamount")

                TxtServicechartpercent.Value = myReader("Servicechartpercent")
                TxtServicechartmoney.Value = myReader("Servicechartmoney")


                mTotalamount = myReader("Totalamount")

                TxtTotalreducepercent.Value = myReader("Totalreducepercent")
                TxtTotalreduce.Value = myReader("Totalreduce")

                TxtTotalall.Value = myReader("Totalall")

                TxtTotaltrade.Value = myReader("Totaltrade")

                TxtTotaltax.Value = myReader("Totaltax")

                TxtTotalrsv.Value = myReader("Totalrsv")
                TxtTotaldiposit.Value = myReader("Totaldiposit")
                TxtTotalpay.Value = myReader("Totalpay")


                TxtTotalremain.Value = myReader("Totalremain")

                mTotalroomcost = myReader("Totalroomcost")
                mTotalbfcost = myReader("Totalbfcost")


                mTotalcost = myReader("Totalcost")

                ' The labels copy each editor's Text rather than its Value, so they show whatever
                ' display format those editors apply.
                LabelTotalall.Text = TxtTotalall.Text
                LabelTotalrsv.Text = TxtTotalrsv.Text
                LabelTotaldiposit.Text = TxtTotaldiposit.Text
                LabelTotalpay.Text = TxtTotalpay.Text
                LabelTotalremain.Text = TxtTotalremain.Text

                ' The reader is closed before the adapters below run on myConn, because an OleDb
                ' connection allows only one open data reader at a time.
                myReader.Close()

                SetTemp()

                mSql = "Select * From Saledetail " _
                        & "Where Docno=?"

                ' Adapters and DataSets are stored in form-level fields rather than locals, and
                ' each load replaces whatever the previous document left there.
                daSale = New OleDbDataAdapter(mSql, myConn)
                daSale.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                dsSale = New DataSet

                dsSale.Clear()
                daSale.Fill(dsSale, "Saledetail")
                GridControlRoom.DataSource = dsSale.Tables("Saledetail")

                ' Receivemoney rows are split by Receivetype: '2' rows go to the deposit grid and
                ' '3' rows go to the payment grid. Rows of any other type for the same Docno are
                ' not loaded.
                mSql = "Select * From Receivemoney  Where Docno=?"
                mSql = mSql & " And Receivetype='2' "

                daRecvDiposit = New OleDbDataAdapter(mSql, myConn)
                daRecvDiposit.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                dsRecvDiposit = New DataSet

                dsRecvDiposit.Clear()

                daRecvDiposit.Fill(dsRecvDiposit, "RecvDiposit")

                GridControlRecvDiposit.DataSource = dsRecvDiposit.Tables("RecvDiposit")
                ' Focuses the first deposit row after the grid is rebound.
                GridViewRecvDiposit.MoveFirst()

                mSql = "Select * From Receivemoney  Where Docno=?"
                mSql = mSql & " And Receivetype='3' "

                daRecvPay = New OleDbDataAdapter(mSql, myConn)
                daRecvPay.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                dsRecvPay = New DataSet

                dsRecvPay.Clear()

                daRecvPay.Fill(dsRecvPay, "RecvPay")

                GridControlRecvPay.DataSource = dsRecvPay.Tables("RecvPay")

                ' The guest and linked-item adapters each get a new connection of their own. These
                ' connections are left open when the method ends, unlike myConn, which Finally
                ' closes.
                mTempGuestConn = New OleDbConnection(myStrConn)
                If mTempGuestConn.State = ConnectionState.Open Then
                    mTempGuestConn.Close()
                End If
                mTempGuestConn.Open()

                mSql = "Select * From Saleguestname Where Docno=?"

                daSaleguest = New OleDbDataAdapter(mSql, mTempGuestConn)
                daSaleguest.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                dsSaleguest = New DataSet

                dsSaleguest.Clear()

                daSaleguest.Fill(dsSaleguest, "Saleguestname")

                GridControlGuest.DataSource = dsSaleguest.Tables("Saleguestname")

                mTempStConn = New OleDbConnection(myStrConn)
                If mTempStConn.State = ConnectionState.Open Then
                    mTempStConn.Close()
                End If
                mTempStConn.Open()

                mSql = "Select * From Salestlink Where Docno=?"

                daSalest = New OleDbDataAdapter(mSql, mTempStConn)
                daSalest.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                dsSalest = New DataSet

                dsSalest.Clear()

                daSalest.Fill(dsSalest, "Salestlink")

                GridControlSt.DataSource = dsSalest.Tables("Salestlink")

            End If
            ' This runs whether or not a header row was found, so the reader is also closed when
            ' nothing matched.
            myReader.Close()

            '**** คำนวณยอดต่างๆ
            CalAmount()


        Catch ex As Exception
            ' On any failure the user sees the exception message in a warning box. myConn is
            ' closed here and again in Finally.
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            Cursor.Current = Cursors.Default
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Applies the cut described by the focused GridViewSt row to stock within Tr. It reads only
    ''' the focused row, so the caller must move focus to each row before calling it. Example:
    ''' Cutlocation "R" with Cutquan 2 takes 2 from that room's Roomstquan, and Totalstquan falls by
    ''' 2 as well.
    ''' </summary>
    Private Sub Cutstock(ByVal Tr As OleDbTransaction)
        Dim mSql As String = ""
        Dim myCommand As New OleDbCommand
        Dim myReader2 As OleDbDataReader

        Dim mCuttype As Object
        Dim mCutlocation As Object
        Dim mCutquan As Object
        Dim mRoomcode As Object

        Dim mStcode As Object

        Dim mRoomstquans As Decimal

        mCuttype = GridViewSt.GetFocusedRowCellValue("Cuttype")
        mStcode = GridViewSt.GetFocusedRowCellValue("Stcode")
        mRoomcode = GridViewSt.GetFocusedRowCellValue("Roomcode")
        mCutlocation = GridViewSt.GetFocusedRowCellValue("Cutlocation")
        mCutquan = CDec(GridViewSt.GetFocusedRowCellValue("Cutquan"))

        ' Rows whose Cuttype is not "Y" return before any SQL runs, and that includes the
        ' Totalstquan rebuild below.
        If mCuttype <> "Y" Then Exit Sub
        ' 'M' subtracts from Stcodehead.Stquan, and 'R' subtracts from the Stcoderoom row matching
        ' both Stcode and Roomcode. Any other location skips the subtraction but still reaches the
        ' rebuild below.
        If mCutlocation = "M" Then
            mSql = "Update Stcodehead Set Stquan=Stquan-" & mCutquan _
              & " Where Stcode=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Tr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", mStcode)
                .ExecuteNonQuery()
            End With


        ElseIf mCutlocation = "R" Then
            mSql = "Update Stcoderoom Set Roomstquan=Roomstquan-" & mCutquan _
                 & " Where Stcode=? "
            mSql = mSql & " And Roomcode=? "

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Tr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", mStcode)
                .Parameters.AddWithValue("@Roomcode", mRoomcode)
                .ExecuteNonQuery()
            End With

        End If


        ' Totalstquan is rebuilt from scratch as Stquan plus the sum of Roomstquan over every room
        ' for this Stcode, so it reflects a change made under either location. Example: Stquan 10
        ' with rooms holding 3 and 5 gives 18; after a room cut of 2 it gives 16.
        mSql = "Select Sum(Roomstquan) as Roomstquans From Stcoderoom  Where  Stcode=? "
        With myCommand
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Tr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Stcode", mStcode)
            myReader2 = .ExecuteReader
        End With
        myReader2.Read()
        ' An aggregate with no GROUP BY returns one row, so this branch is the one normally taken.
        If myReader2.HasRows = True Then
            ' SUM over no matching rooms yields NULL, which is treated as 0. An item with no room
            ' rows therefore ends with Totalstquan equal to Stquan.
            If Not IsDBNull(myReader2("Roomstquans")) Then
                mRoomstquans = CDec(myReader2("Roomstquans"))
            Else
                mRoomstquans = 0
            End If
            ' The reader must be closed before the same command and connection run the update.
            myReader2.Close()

            mSql = "Update Stcodehead  Set  Totalstquan=Stquan+" & mRoomstquans _
               & " Where Stcode=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Tr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", mStcode)
                .ExecuteNonQuery()
            End With
        Else
            myReader2.Close()
        End If
    End Sub
    ''' <summary>
    ''' Reverses the cuts for every View_salest row of the document in TxtDocno. It applies the same
    ''' 'M'/'R' rules as Cutstock but adds Cutquan back, then does the same Totalstquan rebuild. It
    ''' works in two passes: it first collects row keys, then queries each row again, because
    ''' updates cannot run on myConn while the key reader is still open.
    ''' </summary>
    Private Sub RecallStock(ByVal Tr As OleDbTransaction)
        Dim mSql As String = ""
        Dim myCommand As New OleDbCommand
        Dim myCommand2 As New OleDbCommand
        Dim myCommand3 As New OleDbCommand
        Dim myReader2 As OleDbDataReader
        Dim myReader3 As OleDbDataReader

        Dim mCuttype As Object
        Dim mCutlocation As Object
        Dim mCutquan As Object
        Dim mRoomcode As Object

        Dim mStcode As Object

        Dim mRoomstquans As Decimal

        mSql = "Select   *  From View_salest  Where  Docno=?"
        mSql = mSql & " Order by Roomcode,Stcode"

        With myCommand2
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            .Transaction = Tr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myReader3 = .ExecuteReader
        End With

        ' These arrays run from index 0 to 1000, so they hold keys for up to 1001 rows.
        ' mTotalrecall counts how many rows were actually read.
        Dim mRecall(1000) As String
        Dim mStcodes(1000) As String
        Dim mItems(1000) As Integer
        Dim mTotalrecall As Integer = 0
        ' Rows arrive ordered by Roomcode and then Stcode, and that is the order in which the
        ' recalls are applied.
        Do While myReader3.Read
            mRecall(mTotalrecall) = myReader3("Roomcode")
            mStcodes(mTotalrecall) = myReader3("Stcode")
            mItems(mTotalrecall) = myReader3("Item")
            mTotalrecall = mTotalrecall + 1
        Loop
        myReader3.Close()


        ' Each collected key (Docno, Stcode, Item, Roomcode) is looked up again to read Cuttype,
        ' Cutlocation and Cutquan. Only the first matching row is used, and a key that no longer
        ' matches is skipped.
        For i As Integer = 0 To mTotalrecall - 1 Step 1

            mSql = "Select   *  From View_salest  Where  Docno=? "
            mSql = mSql & " And Stcode=? And Item=" & mItems(i) & " "
            mSql = mSql & " And Roomcode=? "

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = Tr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .Parameters.AddWithValue("@Stcode", mStcodes(i))
                .Parameters.AddWithValue("@Roomcode", mRecall(i))
                myReader2 = .ExecuteReader
            End With
            myReader2.Read()
            If myReader2.HasRows = True Then
                mCuttype = myReader2("Cuttype")
                mStcode = myReader2("Stcode")
                mCutlocation = myReader2("Cutlocation")
                mCutquan = myReader2("Cutquan")
                mRoomcode = myReader2("Roomcode")
                myReader2.Close()
                ' Rows whose Cuttype is not "Y" are skipped entirely, rebuild included. A "Y" row
                ' with a location other than M or R changes no quantity but still gets its
                ' Totalstquan rebuilt.
                If mCuttype = "Y" Then

                    If mCutlocation = "M" Then
                        mSql = "Update Stcodehead Set Stquan=Stquan+" & mCutquan _
                          & " Where Stcode=? "
                        With myCommand3
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Tr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", mStcode)
                            .ExecuteNonQuery()
                        End With

                    ElseIf mCutlocation = "R" Then
                        mSql = "Update Stcoderoom Set Roomstquan=Roomstquan+" & mCutquan _
                             & " Where Stcode=? "
                        mSql = mSql & " And  Roomcode=? "

                        With myCommand3
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Tr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", mStcode)
                            .Parameters.AddWithValue("@Roomcode", mRoomcode)
                            .ExecuteNonQuery()
                        End With
                    End If


                    ' This is the same rebuild as in Cutstock. Example: Stquan 10, one room at 5,
                    ' and another room raised from 3 to 5 by adding 2 back gives a Totalstquan of
                    ' 20.
                    mSql = "Select Sum(Roomstquan) as Roomstquans From Stcoderoom  Where  Stcode=? "
                    With myCommand3
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        .Transaction = Tr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", mStcode)
                        myReader2 = .ExecuteReader
                    End With
                    myReader2.Read()
                    If myReader2.HasRows = True Then
                        If Not IsDBNull(myReader2("Roomstquans")) Then
                            mRoomstquans = CDec(myReader2("Roomstquans"))
                        Else
                            mRoomstquans = 0
                        End If
                        myReader2.Close()

                        mSql = "Update Stcodehead  Set  Totalstquan=Stquan+" & mRoomstquans _
                           & " Where Stcode=? "
                        With myCommand3
                            .CommandType = CommandType.Text
                            .CommandText = mSql
                            .Connection = myConn
                            .Transaction = Tr
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Stcode", mStcode)
                            .ExecuteNonQuery()
                        End With
                    Else
                        myReader2.Close()
                    End If
                End If
            Else
                myReader2.Close()
            End If

        Next

    End Sub
    ''' <summary>
    ''' Loads reservation data for the typed number each time focus leaves the box, even when the
    ''' text has not changed.
    ''' </summary>
    Private Sub TxtRsvdocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRsvdocno.Leave
        ShowRSV(TxtRsvdocno.Text)

    End Sub
    ''' <summary>
    ''' Overwrites each guest field with its matching Ar customer field. Only the form is changed;
    ''' nothing is written to the database.
    ''' </summary>
    Private Sub Btncopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btncopy.Click
        TxtGuestcode.Text = TxtArcode.Text

        TxtGuesttitle.Text = TxtArtitle.Text
        TxtGuestname.Text = TxtArname.Text

        TxtGuestaddr1.Text = TxtAraddr1.Text
        TxtGuestaddr2.Text = TxtAraddr2.Text

        TxtGuesttel.Text = TxtArtel.Text
        TxtGuestfax.Text = TxtArfax.Text

        TxtGuestemail.Text = TxtAremail.Text
    End Sub
    Private Sub ToolStripCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripCancel.Click
        Call Cancelsale()

    End Sub
    ''' <summary>
    ''' Proceeds only when mCandelete is True, mySaleMode is "C", TxtDocno is not empty, and the
    ''' user answers Yes. The first two checks fail silently, and an empty Docno shows a warning.
    ''' The header existence check, the Salestatus 'C' and Usercode update, and the SaveLog entry
    ''' then run in one transaction.
    ''' </summary>
    Private Sub Cancelsale()
        Dim mSql As String = ""
        Dim myTransaction As OleDbTransaction
        Dim myCommand As New OleDbCommand
        Dim myReader2 As OleDbDataReader

        If mCandelete = False Then
            Exit Sub
        End If


        mSql = ""

        If mySaleMode <> "C" Then
            Exit Sub
        End If


        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการยกเลิกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If myConn.State = ConnectionState.Open Then
                    myConn.Close()
                End If
                myConn.ConnectionString = myStrConn
                myConn.Open()
            End With

            ' The check, the update and the log share one ReadCommitted transaction. An exception
            ' from SaveLog therefore reaches Catch and rolls back the status change as well.
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSql = "Select * From Salehead Where Docno=?"

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myReader2 = .ExecuteReader
            End With

            myReader2.Read()

            ' Nothing has been written at this point. The method returns after the warning, and
            ' Finally closes myConn.
            If myReader2.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            myReader2.Close()

            ' Only the header row changes: Salestatus becomes 'C' and Usercode becomes the current
            ' user. The detail, receipt and stock rows are not touched here.
            mSql = "Update  Salehead Set Usercode=? , Salestatus='C' "
            mSql = mSql & "Where Docno=?"


            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = myTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With


            Call SaveLog("C", myTransaction)


            myTransaction.Commit()
            Cursor.Current = Cursors.Default
            myConn.Close()

            ' ClearText runs only after a successful commit, so after a failure the form still
            ' shows the document.
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback sits in its own Try so that a failure there, including the case where
                ' the error came before BeginTransaction, does not escape the handler. Finally
                ' still closes myConn.
                myTransaction.Rollback()
            Catch

            End Try

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Passes "P" to PrintGuestregis. That letter is the only difference from the design button
    ''' below.
    ''' </summary>
    Private Sub BtnPrintGuestregis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrintGuestregis.Click
        PrintGuestregis("P")


    End Sub

    ''' <summary>
    ''' Passes "D" to PrintGuestregis, where the print button passes "P".
    ''' </summary>
    Private Sub BtnDesignGuestregis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDesignGuestregis.Click
        PrintGuestregis("D")

    End Sub
End Class
