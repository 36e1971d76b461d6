' Saves changes to an existing document: it rewrites the header and detail lines and adjusts item
' and room stock balances to match. EditData runs everything in one OleDb transaction on the
' form's shared myConn. It updates the Openstroomhead row, undoes the stock effect of every saved
' Openstroomdetail line, and deletes those lines. It then inserts one line per grid row, applying
' that row's quantity again to Stcodehead and Stcoderoom. SetQueryParameters fills the positional
' ? placeholders of the reused commands, and nothing is committed until the last grid row has been
' written.
Imports Infragistics.Win
Imports System.Data.OleDb
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Management


Partial Public Class Frm_openstroom
    Inherits System.Windows.Forms.Form


    '------------------------------------ Private Procedure & Function ----------------------------


    Private Sub EditData()
        ' Editing is refused silently when mCanedit is False; no message is shown and the
        ' connection is never opened.
        If mCanedit = False Then Exit Sub
        Dim MyTrans As OleDbTransaction
        Dim chkcomma As String
        Dim myCm As New OleDbCommand
        Dim myCm2 As New OleDbCommand
        Dim dr As OleDbDataReader
        Dim Roomcode As String
        Dim Stcode As String
        ' stquan holds one line's Cutquan, ststock the item's current Stquan, and stbal, roomstbal
        ' and totalstbal are the new balances written back.
        Dim stbal, roomstbal, stquan, roomstquan, ststock, totalstquan, totalstbal As Decimal
        Dim strsql As String
        Dim str As String
        Dim Stcomplementary As String
        Dim dr2 As OleDbDataReader


        ' These checks run before the Try, so leaving here skips the Finally block and leaves the
        ' form title and cursor as they were.
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", _
         MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The shared connection is closed if open and reopened with myStrConn, so
            ' BeginTransaction runs on a connection this method opened itself.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every later command sets .Transaction = MyTrans, which OleDb requires for commands
            ' on a connection with a pending transaction, and which lets each read see the writes
            ' made earlier in this method.
            MyTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            chkcomma = ""

            strsql = "Select * From Openstroomhead Where Docno=?"
            SetQueryParameters(myCm, TxtDocno.Text)
            With myCm
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = MyTrans
                dr = .ExecuteReader
            End With

            ' Read is called before HasRows is tested; a missing document stops here before
            ' anything is written, and the Exit Sub inside the Try still runs the Finally block.
            dr.Read()

            If dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                dr.Close()
                Exit Sub
            End If
            dr.Close()


            ' Days and Totalall are placed in the SQL text directly, while the other six fields
            ' use placeholders, so the values at the next call must stay in the order Times,
            ' Personcode, Personname, Comments, Usercode, Docno.
            strsql = "Update  Openstroomhead Set "
            strsql = strsql & "Days='" & CheckDate(TxtDays.DateTime) & "',"
            strsql = strsql & "Times=?,"
            strsql = strsql & "Personcode=?,"
            strsql = strsql & "Personname=?,"
            strsql = strsql & "Totalall=" & TxtTotalall.Value & ","
            strsql = strsql & "Comments=?,"
            strsql = strsql & "Usercode=? "
            strsql = strsql & " Where Docno=? "
            SetQueryParameters(myCm, TxtTimes.Text, TxtPersoncode.Text, TxtPersonname.Text, TxtComments.Text, myUserCode, TxtDocno.Text)
            With myCm
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = MyTrans
                .ExecuteNonQuery()
            End With

            ' The saved lines are copied into arrays and the reader is closed before any other
            ' command runs, because the loop below opens its own readers and runs updates on the
            ' same connection.
            strsql = "Select * From Openstroomdetail Where Docno =? Order By Stcode"
            SetQueryParameters(myCm, TxtDocno.Text)
            With myCm
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = MyTrans
                dr = .ExecuteReader
            End With

            ' Arrays dimensioned (500) hold indexes 0 to 500, or 501 lines; a document with more
            ' raises an exception, which the Catch reports and rolls back.
            Dim Stcodetemp(500) As String
            Dim CutStquantemp(500) As Decimal
            Dim Roomcodetemp(500) As String
            Dim Comptemp(500) As String
            Dim Rowc As Integer = 0
            ' isrecord ends equal to Rowc and serves as the count of saved lines, while Rowc is
            ' reused as the loop index.
            Dim isrecord As Integer = 0

            Do While dr.Read
                Stcodetemp(Rowc) = dr!Stcode
                CutStquantemp(Rowc) = dr!Cutquan
                Roomcodetemp(Rowc) = dr!Roomcode
                Comptemp(Rowc) = dr!Complementary
                Rowc += 1
                isrecord += 1
            Loop
            dr.Close()

            If isrecord > 0 Then

                ' Each saved line is reversed: if it issued 5 of an item with Stquan 100 and its
                ' room held 20, the item returns to 105 and the room to 15.
                For Rowc = 0 To isrecord - 1
                    Stcode = Stcodetemp(Rowc)
                    stquan = CutStquantemp(Rowc)
                    Roomcode = Roomcodetemp(Rowc)
                    Stcomplementary = Comptemp(Rowc)
                    str = "Select * From View_stcoderoom Where Stcode=? "
                    SetQueryParameters(myCm2, Stcode)
                    With myCm2
                        .CommandType = CommandType.Text
                        .CommandText = str
                        .Connection = myConn
                        .Transaction = MyTrans
                        dr2 = .ExecuteReader
                    End With

                    ' View_stcoderoom is queried by Stcode alone, and only its first row supplies
                    ' Cuttype, Stquan and Totalstquan.
                    dr2.Read()
                    If dr2.HasRows Then
                        ' Only items whose Cuttype is "Y" ever changed stock, so lines for other
                        ' items are passed over without any update.
                        If dr2!Cuttype = "Y" Then
                            ststock = dr2!Stquan
                            stbal = ststock + stquan
                            totalstbal = dr2!Totalstquan + stquan
                            dr2.Close()

                            '--------------ดึงสต๊อกของห้อง------------------------
                            str = "Select * From View_stcoderoom Where Stcode=? And Roomcode=? "
                            SetQueryParameters(myCm2, Stcode, Roomcode)
                            With myCm2
                                .CommandType = CommandType.Text
                                .CommandText = str
                                .Connection = myConn
                                .Transaction = MyTrans
                                dr2 = .ExecuteReader
                            End With
                            dr2.Read()
                            ' With no room row, the room balance falls back to 0; that value is
                            ' only used for non-complementary lines, whose Update then matches no
                            ' row.
                            If dr2.HasRows Then
                                roomstquan = dr2!Roomstquan
                                roomstbal = roomstquan - stquan
                            Else
                                roomstquan = 0
                                roomstbal = 0
                            End If
                            dr2.Close()

                            '----------------------------อัพเดจสต๊อก-------------------
                            str = "Update Stcodehead Set Stquan=" & stbal & " Where Stcode=?"
                            ' A complementary line also took its Cutquan out of Totalstquan, which gets
                            ' it back, as in DeleteData.
                            If Stcomplementary = "Y" Then str = "Update Stcodehead Set Stquan=" & stbal & ",Totalstquan=" & totalstbal & " Where Stcode=?"
                            SetQueryParameters(myCm2, Stcode)
                            With myCm2
                                .CommandType = CommandType.Text
                                .CommandText = str
                                .Connection = myConn
                                .Transaction = MyTrans
                                .ExecuteNonQuery()
                            End With

                            ' Complementary lines never added to a room's Roomstquan, since the
                            ' insert path below only creates the room row with 0, so only "N"
                            ' lines take their quantity back out of the room.
                            If Stcomplementary = "N" Then
                                str = "Update Stcoderoom Set Roomstquan=" & roomstbal & " Where Roomcode=?"
                                str = str & " And Stcode=?"
                                SetQueryParameters(myCm2, Roomcode, Stcode)
                                With myCm2
                                    .CommandType = CommandType.Text
                                    .CommandText = str
                                    .Connection = myConn
                                    .Transaction = MyTrans
                                    .ExecuteNonQuery()
                                End With
                            End If


                        End If
                    End If
                    dr2.Close()
                    dr.Close()
                Next

            End If
            ' dr2 stays Nothing when the document had no saved lines, hence the check; calling
            ' Close on a reader that is already closed has no effect.
            If dr2 IsNot Nothing Then dr2.Close()
            dr.Close()

            ' Old lines are removed only after their stock has been reversed, so the re-inserted
            ' grid rows start from the restored balances.
            strsql = "Delete From Openstroomdetail Where Docno=?"
            SetQueryParameters(myCm, TxtDocno.Text)
            With myCm
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Transaction = MyTrans
                .ExecuteNonQuery()
            End With

            ' The grid is walked by moving the focused row, and every value is read with
            ' GetFocusedRowCellValue, so MoveFirst and the MoveNext at the end of the loop must
            ' stay paired with those reads.
            GridView.MoveFirst()
            For Rowc = 0 To GridView.RowCount - 1
                ' Prefixing "" turns a null cell into an empty string, so rows without a Stcode
                ' are skipped and nothing is written for them.
                If ("" & GridView.GetFocusedRowCellValue("Stcode")).Length > 0 Then
                    strsql = "Select * From Stcodehead Where Stcode=?"
                    SetQueryParameters(myCm, GridView.GetFocusedRowCellValue("Stcode"))
                    With myCm
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Transaction = MyTrans
                        dr = .ExecuteReader
                    End With
                    dr.Read()

                    ' An item missing from Stcodehead ends the method before the commit; the
                    ' Finally block still closes the connection and resets the title.
                    If dr.HasRows = False Then
                        MessageBox.Show("ไม่มีรหัสสินค้านี้ในคลังสินค้า โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End If
                    dr.Close()

                    strsql = "Insert Into Openstroomdetail(Docno,Roomcode,Roomtypecode,Roomtypedes,Stcode,Stdes,Stitem,Stcount,"
                    strsql &= " Stcut,Cuttype,Costtype,Quan,Cutquan,Cost,Amount,Complementary)"
                    strsql = strsql & " Values (?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?,"
                    strsql = strsql & "?)"
                    ' The sixteen values follow the column list above in order; Cuttype, Costtype
                    ' and Complementary keep only their first character, and the "Y" tests below
                    ' check that same character.
                    SetQueryParameters(myCm, TxtDocno.Text, _
                        GridView.GetFocusedRowCellValue("Roomcode"), _
                        GridView.GetFocusedRowCellValue("Roomtypecode"), _
                        GridView.GetFocusedRowCellValue("Roomtypedes"), _
                        GridView.GetFocusedRowCellValue("Stcode"), _
                        GridView.GetFocusedRowCellValue("Stdes"), _
                        GridView.GetFocusedRowCellValue("Stitem"), _
                        GridView.GetFocusedRowCellValue("Stcount"), _
                        GridView.GetFocusedRowCellValue("Stcut"), _
                        Mid(GridView.GetFocusedRowCellValue("Cuttype"), 1, 1), _
                        Mid(GridView.GetFocusedRowCellValue("Costtype"), 1, 1), _
                        GridView.GetFocusedRowCellValue("Quan"), _
                        GridView.GetFocusedRowCellValue("Cutquan"), _
                        GridView.GetFocusedRowCellValue("Cost"), _
                        GridView.GetFocusedRowCellValue("Amount"), _
                        Mid(GridView.GetFocusedRowCellValue("Complementary"), 1, 1))
                    With myCm
                        .CommandType = CommandType.Text
                        .CommandText = strsql
                        .Connection = myConn
                        .Transaction = MyTrans
                        .ExecuteNonQuery()
                    End With

                    ' A complementary row takes its Cutquan out of both Stquan and Totalstquan, so
                    ' Stquan 100, Totalstquan 300 and Cutquan 8 become 92 and 292, and the room's
                    ' Roomstquan is left unchanged.
                    If Mid(GridView.GetFocusedRowCellValue("Complementary"), 1, 1) = "Y" Then
                        strsql = "Select * From View_stcoderoom Where Stcode=?"
                        SetQueryParameters(myCm, GridView.GetFocusedRowCellValue("Stcode"))
                        With myCm
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = MyTrans
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            If dr!Cuttype = "Y" Then
                                Stcode = dr!Stcode
                                ststock = dr!Stquan
                                totalstquan = dr!Totalstquan
                                stquan = GridView.GetFocusedRowCellValue("Cutquan")
                                stbal = ststock - stquan
                                totalstbal = totalstquan - stquan
                                dr.Close()
                                strsql = "Update Stcodehead Set Stquan=" & stbal & ",Totalstquan=" & totalstbal & " Where Stcode=?"
                                SetQueryParameters(myCm, Stcode)
                                With myCm
                                    .CommandType = CommandType.Text
                                    .CommandText = strsql
                                    .Connection = myConn
                                    .Transaction = MyTrans
                                    .ExecuteNonQuery()
                                End With
                                '----------------แก้ไขสต๊อกห้อง---------------------------
                                strsql = "Select * From View_stcoderoom Where Stcode=? "
                                strsql = strsql & " And Roomcode=? "
                                SetQueryParameters(myCm, GridView.GetFocusedRowCellValue("Stcode"), GridView.GetFocusedRowCellValue("Roomcode"))
                                With myCm
                                    .CommandType = CommandType.Text
                                    .CommandText = strsql
                                    .Connection = myConn
                                    .Transaction = MyTrans
                                    dr = .ExecuteReader
                                End With
                                dr.Read()
                                If dr.HasRows Then
                                    chkcomma = GridView.GetFocusedRowCellValue("Roomcode")
                                Else : chkcomma = ""
                                End If
                                dr.Close()
                                ' chkcomma acts as a flag: an empty value means no Stcoderoom row
                                ' exists yet for this item and room, so one is created with
                                ' quantity 0.
                                If chkcomma = "" Then
                                    strsql = " Insert Into Stcoderoom(Stcode,Roomcode,Roomstquan)"
                                    strsql = strsql & " Values(?, "
                                    strsql = strsql & "?, "
                                    strsql = strsql & "" & 0.0 & ") "
                                    SetQueryParameters(myCm, Stcode, GridView.GetFocusedRowCellValue("Roomcode"))
                                    With myCm
                                        .CommandType = CommandType.Text
                                        .CommandText = strsql
                                        .Connection = myConn
                                        .Transaction = MyTrans
                                        .ExecuteNonQuery()
                                    End With
                                End If
                            End If
                            dr.Close()
                        End If
                    Else
                        ' Non-complementary rows read Stcodehead directly; because the reversal
                        ' ran on the same transaction, a Stquan restored from 100 to 105 is what
                        ' gets reduced here, to 97 for a Cutquan of 8.
                        strsql = "Select * From Stcodehead Where Stcode=? "
                        SetQueryParameters(myCm, GridView.GetFocusedRowCellValue("Stcode"))
                        With myCm
                            .CommandType = CommandType.Text
                            .CommandText = strsql
                            .Connection = myConn
                            .Transaction = MyTrans
                            dr = .ExecuteReader
                        End With
                        dr.Read()
                        If dr.HasRows Then
                            If dr!Cuttype = "Y" Then

                                Stcode = dr!Stcode
                                ststock = dr!Stquan
                                stquan = GridView.GetFocusedRowCellValue("Cutquan")
                                stbal = ststock - stquan
                                dr.Close()

                                'ดึงข้อมูลห้อง
                                str = "Select * From View_stcoderoom Where Stcode=? "
                                str = str & "And Roomcode=? "
                                SetQueryParameters(myCm2, Stcode, GridView.GetFocusedRowCellValue("Roomcode"))
                                With myCm2
                                    .CommandType = CommandType.Text
                                    .CommandText = str
                                    .Connection = myConn
                                    .Transaction = MyTrans
                                    dr2 = .ExecuteReader
                                End With
                                dr2.Read()
                                If dr2.HasRows Then
                                    roomstquan = dr2!Roomstquan
                                    ' Stock moves from the item to the room: a room holding 15
                                    ' receives the 8 and becomes 23, the mirror of the subtraction
                                    ' in the reversal loop.
                                    roomstbal = roomstquan + stquan
                                Else
                                    roomstquan = 0
                                    roomstbal = 0
                                End If
                                dr2.Close()

                                ' The room row is looked up a second time to choose between
                                ' updating it and inserting it; chkcomma receives the room code,
                                ' which then becomes the Update's parameter.
                                strsql = "Select * From View_stcoderoom Where Stcode=? "
                                strsql = strsql & " And Roomcode=? "
                                SetQueryParameters(myCm, GridView.GetFocusedRowCellValue("Stcode"), GridView.GetFocusedRowCellValue("Roomcode"))
                                With myCm
                                    .CommandType = CommandType.Text
                                    .CommandText = strsql
                                    .Connection = myConn
                                    .Transaction = MyTrans
                                    dr = .ExecuteReader
                                End With
                                dr.Read()
                                If dr.HasRows Then
                                    chkcomma = GridView.GetFocusedRowCellValue("Roomcode")
                                Else : chkcomma = ""
                                End If
                                dr.Close()

                                If chkcomma <> "" Then
                                    strsql = "Update Stcodehead Set Stquan=" & stbal & " "
                                    strsql = strsql & " Where Stcode=? "
                                    SetQueryParameters(myCm, Stcode)
                                    With myCm
                                        .CommandType = CommandType.Text
                                        .CommandText = strsql
                                        .Connection = myConn
                                        .Transaction = MyTrans
                                        .ExecuteNonQuery()
                                    End With

                                    strsql = "Update Stcoderoom Set Roomstquan=" & roomstbal & " "
                                    strsql = strsql & " Where Roomcode=? And Stcode=? "
                                    SetQueryParameters(myCm, chkcomma, Stcode)
                                    With myCm
                                        .CommandType = CommandType.Text
                                        .CommandText = strsql
                                        .Connection = myConn
                                        .Transaction = MyTrans
                                        .ExecuteNonQuery()
                                    End With


                                Else
                                    'อัพเดทสต๊อก
                                    strsql = "Update Stcodehead Set Stquan=" & stbal & " "
                                    strsql = strsql & " Where Stcode=? "
                                    SetQueryParameters(myCm, Stcode)
                                    With myCm
                                        .CommandType = CommandType.Text
                                        .CommandText = strsql
                                        .Connection = myConn
                                        .Transaction = MyTrans
                                        .ExecuteNonQuery()
                                    End With

                                    ' When the room has no row yet, roomstbal is 0 and unused, and
                                    ' the new row starts at this grid row's Cutquan instead.
                                    strsql = " Insert Into Stcoderoom(Stcode,Roomcode,Roomstquan)"
                                    strsql = strsql & " Values(?, "
                                    strsql = strsql & "?, "
                                    strsql = strsql & "?) "
                                    SetQueryParameters(myCm, Stcode, GridView.GetFocusedRowCellValue("Roomcode"), GridView.GetFocusedRowCellValue("Cutquan"))
                                    With myCm
                                        .CommandType = CommandType.Text
                                        .CommandText = strsql
                                        .Connection = myConn
                                        .Transaction = MyTrans
                                        .ExecuteNonQuery()
                                    End With

                                End If


                            End If
                            dr.Close()
                        End If
                        dr.Close()
                    End If
                    dr.Close()

                End If
                GridView.MoveNext()
            Next

            ' Commit happens once, after every grid row has been processed, so an exception on any
            ' row sends all of these writes to the rollback in the Catch.
            MyTrans.Commit()

            GridView.MoveFirst()

            ' Input fields are cleared only when myClearText is "Y"; otherwise the edited document
            ' stays on screen.
            If myClearText = "Y" Then ClearText()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", _
            MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback raises its own exception when the transaction has already been committed,
            ' as when ClearText fails after the commit; that error is discarded so the first
            ' message is the one the user sees.
            Try
                MyTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            ' The Finally block runs on every exit from inside the Try, including the early Exit
            ' Sub calls, so the title is reset through SetMode to "Add" and the shared connection
            ' is closed even after a failure.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' OleDb binds parameters by position, not by name, so each value is added under "?" in the
    ''' order given and must match the order of the ? marks in the command text. Clearing first is
    ''' needed because myCm and myCm2 are reused for many statements.
    ''' </summary>
    Private Sub SetQueryParameters(ByVal cm As OleDbCommand, ByVal ParamArray values() As Object)
        cm.Parameters.Clear()
        For Each value As Object In values
            ' Nothing and DBNull are replaced with "" so that ToString cannot fail on them, and
            ' each value is then bound as text.
            If value Is Nothing OrElse IsDBNull(value) Then value = ""
            cm.Parameters.AddWithValue("?", value.ToString())
        Next
    End Sub

    '-------------------------------- End Private Procedure & Function ----------------------------------

End Class
