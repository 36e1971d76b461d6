' Loads, saves, deletes, prints and designs the report for one Arcode record and its Arphone and
' Arcontact child rows, all keyed by the code in TxtArcode. ShowArcode reads the master row into
' the form controls and binds the two child tables to the grids. SaveData sends the form back
' through AddData or EditData according to the mode held in the form title, which SetMode writes
' and ChkMode reads. Every database method reopens the shared myConn with myStrConn, and each
' writing method runs all its statements in one ReadCommitted transaction that is committed at the
' end or rolled back in the Catch. Child rows are written by walking each grid's focus from the
' first row, and the lookup forms return their chosen code through myFormParameterStrA.
Imports System.Data.OleDb
Imports System.IO


Partial Public Class Frm_arcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites an existing record. It confirms the code exists, updates every master column, then
    ''' replaces all Arphone and Arcontact rows for the code by deleting them and inserting what the
    ''' grids hold now. All of these steps share myTrans, so if any insert fails the update and the
    ''' deletes are rolled back too, and the old child rows survive. The method needs edit rights
    ''' and a non-empty code, and it asks the user before touching the database.
    ''' </summary>
    Private Sub EditData()  'UPDATE DATA
        Dim mySql As String
        Dim myCmd As New OleDbCommand
        Dim myTrans As OleDbTransaction
        Dim myDr As OleDbDataReader
        Dim I As Integer
        If mCanedit = False Then Return ' ถ้าไม่มีสิทธิ  ให้หยุดคำสั่ง
        If TxtArcode.Text.Length = 0 Then ' ถ้าไม่ป้อนรหัส ให้หยุดคำสั่ง
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Declining the confirmation returns before any connection is opened, so nothing is
        ' written.
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closing first lets ConnectionString be reassigned, because OleDbConnection
                ' accepts a new connection string only while it is closed.
                If .State = ConnectionState.Open Then .Close() 'ถ้าเปิดอยู่ ให้ปิดก่อน
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check below already runs inside the transaction, so everything from
            ' here to Commit is one unit.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From Arcode Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                myDr = .ExecuteReader
            End With
            ' HasRows reports whether the query returned any row, whatever Read returned. A
            ' missing code switches the form title to Add mode, so the next save inserts instead.
            myDr.Read()
            If myDr.HasRows = False Then  ' ถ้าไม่พบเอกสารที่เลขที่นี้  ให้หยุดคำสั่ง
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader has to be closed before the same connection can execute the UPDATE.
            myDr.Close()
            ' OleDb parameters are positional. The ? markers are matched by the order of the
            ' AddWithValue calls, not by the @ names, so the 25 SET values and then the final
            ' Arcode must be added in exactly this order.
            mySql = "Update  Arcode Set "
            mySql = mySql & "Artitle=?,"
            mySql = mySql & "Arname=?,"
            mySql = mySql & "Arcallname=?,"
            mySql = mySql & "Artype=?,"
            mySql = mySql & "Argroupcode=?,"
            mySql = mySql & "Araddr1=?,"
            mySql = mySql & "Araddr2=?,"
            mySql = mySql & "Ardocaddr1=?,"
            mySql = mySql & "Ardocaddr2=?,"
            mySql = mySql & "Aremail=?,"
            mySql = mySql & "Arwebsite=?,"
            mySql = mySql & "Arbirthday=?,"
            mySql = mySql & "Arsex=?,"
            mySql = mySql & "Arlevel=?,"
            mySql = mySql & "Arpricetype=?,"
            mySql = mySql & "Arcreditmoney=?,"
            mySql = mySql & "Arcreditday=?,"
            mySql = mySql & "Arcomments=?,"
            mySql = mySql & "Arpictpath=?,"
            mySql = mySql & "Armappath=?,"
            mySql = mySql & "Nationcode=?,"
            mySql = mySql & "Occcode=?,"
            mySql = mySql & "IDCard=?,"
            mySql = mySql & "PassportNo=?,"
            mySql = mySql & "VisaNo=? "
            mySql = mySql & "Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Arcallname", TxtArcallname.Text)
                ' Only the first character of the combo text is stored, so an item text starting
                ' with "2" saves "2". ShowArcode turns that digit back into SelectedIndex 1, so
                ' the item at index n of this combo has to begin with the digit n+1.
                .Parameters.AddWithValue("@Artype", Mid(ComboArtype.Text, 1, 1))
                .Parameters.AddWithValue("@Argroupcode", TxtArgroupcode.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Ardocaddr1", TxtArdocaddr1.Text)
                .Parameters.AddWithValue("@Ardocaddr2", TxtArdocaddr2.Text)
                .Parameters.AddWithValue("@Aremail", TxtAremail.Text)
                .Parameters.AddWithValue("@Arwebsite", TxtArwebsite.Text)
                .Parameters.AddWithValue("@Arbirthday", TxtArbirthday.Text)
                ' Sex, level and price type are also cut to one character. ShowArcode writes the
                ' stored character straight back into the combo Text instead of choosing an index.
                .Parameters.AddWithValue("@Arsex", Mid(ComboArsex.Text, 1, 1))
                .Parameters.AddWithValue("@Arlevel", Mid(ComboArlevel.Text, 1, 1))
                .Parameters.AddWithValue("@Arpricetype", Mid(ComboArpricetype.Text, 1, 1))
                .Parameters.AddWithValue("@Arcreditmoney", TxtArcreditmoney.Value)
                .Parameters.AddWithValue("@Arcreditday", TxtArcreditday.Value)
                .Parameters.AddWithValue("@Arcomments", TxtArcomments.Text)
                .Parameters.AddWithValue("@Arpictpath", TxtArpictpath.Text)
                .Parameters.AddWithValue("@Armappath", TxtArmappath.Text)
                .Parameters.AddWithValue("@Nationcode", TxtNationcode.Text)
                .Parameters.AddWithValue("@Occcode", TxtOcccode.Text)
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .Parameters.AddWithValue("@PassportNo", TxtPassportNo.Text)
                .Parameters.AddWithValue("@VisaNo", TxtVisaNo.Text)
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            ' All old phone rows are removed and rebuilt from the grid. A row deleted in the grid
            ' therefore disappears from the table, and an unchanged row is deleted and inserted
            ' again.
            mySql = "Delete From Arphone "
            mySql = mySql & "Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            ' The loop reads the focused row, so focus has to start on row 0; each pass then moves
            ' it down one row.
            GridView.MoveFirst()  ' ย้าย Focus ไปแถวแรก

            ' A RowCount of zero skips the loop and leaves the code with no phone rows. Rows with
            ' an empty phone number are not written: with three grid rows where the second has no
            ' number, two rows are inserted.
            For I = 0 To GridView.RowCount - 1
                If GridView.GetFocusedRowCellValue("Arphoneno").ToString.Length > 0 Then
                    mySql = "Insert Into Arphone(Arcode,Arphonetype,Arphoneno,Arphoneext)"
                    mySql = mySql & " Values (?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                        ' The phone type is cut to its first character, the same way as the master
                        ' combos.
                        .Parameters.AddWithValue("@Arphonetype", Mid(GridView.GetFocusedRowCellValue("Arphonetype").ToString, 1, 1))
                        .Parameters.AddWithValue("@Arphoneno", GridView.GetFocusedRowCellValue("Arphoneno").ToString)
                        .Parameters.AddWithValue("@Arphoneext", GridView.GetFocusedRowCellValue("Arphoneext").ToString)
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext() ' เลื่อน focus ไปทีละแถว
            Next

            ' Contacts follow the same delete-then-reinsert pattern as phones, and an empty
            ' contact name marks a row to skip.
            mySql = "Delete From Arcontact "
            mySql = mySql & "Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            GridViewContact.MoveFirst()  ' ย้าย Focus ไปแถวแรก

            For I = 0 To GridViewContact.RowCount - 1
                If GridViewContact.GetFocusedRowCellValue("Arcontactname").ToString.Length > 0 Then
                    mySql = "Insert Into Arcontact(Arcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontactbirthday,"
                    mySql = mySql & "Arcontacttel,Arcontactemail)"
                    mySql = mySql & " Values (?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?,"
                    mySql = mySql & "?)"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                        .Parameters.AddWithValue("@Arcontacttitle", GridViewContact.GetFocusedRowCellValue("Arcontacttitle").ToString)
                        .Parameters.AddWithValue("@Arcontactname", GridViewContact.GetFocusedRowCellValue("Arcontactname").ToString)
                        .Parameters.AddWithValue("@Arcontactposition", GridViewContact.GetFocusedRowCellValue("Arcontactposition").ToString)
                        ' The contact birthday is sent as the cell's text, not as a date value.
                        .Parameters.AddWithValue("@Arcontactbirthday", GridViewContact.GetFocusedRowCellValue("Arcontactbirthday").ToString)
                        .Parameters.AddWithValue("@Arcontacttel", GridViewContact.GetFocusedRowCellValue("Arcontacttel").ToString)
                        .Parameters.AddWithValue("@Arcontactemail", GridViewContact.GetFocusedRowCellValue("Arcontactemail").ToString)
                        .ExecuteNonQuery()
                    End With
                End If

                GridViewContact.MoveNext() ' เลื่อน focus ไปทีละแถว
            Next
            ' Commit comes only after every child row is in. The grids are then put back on their
            ' first row, because the loops left focus on the last row.
            myTrans.Commit()
            GridView.MoveFirst()
            GridViewContact.MoveFirst()

            ' myClearText decides whether the form is emptied after a successful save or keeps
            ' showing the saved record.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            ' The rollback sits in its own Try, so a failing rollback cannot raise a second
            ' exception out of the handler. This also covers a failure that happened before
            ' BeginTransaction, when myTrans is still Nothing.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) 'ถ้าบันทึกไม่ได้ ให้ยกเลิกชุดคำสั่ง
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            ' Finally also runs on the early Exit Sub taken when the code is not found, so the
            ' connection is closed on that path too.
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the form from the database for SeekCode. The master row goes into the controls, the
    ''' picture and map files are loaded when their paths exist, and the Arphone and Arcontact rows
    ''' become the grids' data sources. A found code sets the title to Edit mode and a missing one
    ''' to Add mode, which is what SaveData later reads.
    ''' </summary>
    Private Sub ShowArcode(ByVal SeekCode As String)
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim mySql As String
        Dim myDr As OleDbDataReader

        ' The previous images are released first, because an image opened with Image.FromFile
        ' keeps its file locked until it is disposed.
        ClearPicture()
        Try
            ' An empty code leaves right after the images are cleared, before the connection is
            ' touched.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ถ้าเปิดอยู่ ให้ปิดก่อน
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Arcode Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", SeekCode)
                myDr = .ExecuteReader()
            End With
            myDr.Read()
            If myDr.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit")

                ' Each column is assigned directly to a control, so the columns are expected to
                ' hold values. A database Null cannot convert to a string and would end in the
                ' Catch.
                TxtArcode.Text = myDr("Arcode")
                TxtArtitle.Text = myDr("Artitle")
                TxtArname.Text = myDr("Arname")
                TxtArcallname.Text = myDr("Arcallname")
                ' This reverses the one-character save: a stored "1" becomes index 0, and "3"
                ' becomes index 2.
                ComboArtype.SelectedIndex = CInt(myDr("Artype")) - 1
                TxtArgroupcode.Text = myDr("Argroupcode")
                TxtAraddr1.Text = myDr("Araddr1")
                TxtAraddr2.Text = myDr("Araddr2")
                TxtArdocaddr1.Text = myDr("Ardocaddr1")
                TxtArdocaddr2.Text = myDr("Ardocaddr2")
                TxtAremail.Text = myDr("Aremail")
                TxtArwebsite.Text = myDr("Arwebsite")
                TxtArbirthday.Text = myDr("Arbirthday")
                ComboArsex.Text = myDr("Arsex")
                ComboArlevel.Text = myDr("Arlevel")
                ComboArpricetype.Text = myDr("Arpricetype")
                TxtArcreditmoney.Value = myDr("Arcreditmoney")
                TxtArcreditday.Value = myDr("Arcreditday")
                TxtArcomments.Text = myDr("Arcomments")
                TxtArpictpath.Text = myDr("Arpictpath")
                TxtArmappath.Text = myDr("Armappath")
                TxtNationcode.Text = myDr("Nationcode")
                TxtOcccode.Text = myDr("Occcode")
                TxtIDCard.Text = myDr("IDCard")
                TxtPassportNo.Text = myDr("PassportNo")
                TxtVisaNo.Text = myDr("VisaNo")

                ' File.Exists returns False for an empty path, so a record without a picture or
                ' map leaves the boxes empty.
                If File.Exists(TxtArpictpath.Text) Then Picture.Image = Image.FromFile(TxtArpictpath.Text)
                If File.Exists(TxtArmappath.Text) Then Map.Image = Image.FromFile(TxtArmappath.Text)

                ' The reader is closed before the adapters reuse myConn for the child queries.
                myDr.Close()

                mySql = "Select * From Arphone Where Arcode=?"
                ' Each adapter fills a fresh DataSet, so the two grids are bound to independent
                ' tables.
                myDa = New OleDbDataAdapter(mySql, myConn)
                myDa.SelectCommand.Parameters.AddWithValue("@Arcode", SeekCode)
                myDs = New DataSet
                myDa.Fill(myDs, "Arphone")
                GridControl.DataSource = myDs.Tables("Arphone")

                mySql = "Select * From Arcontact Where Arcode=?"
                myDa = New OleDbDataAdapter(mySql, myConn)
                myDa.SelectCommand.Parameters.AddWithValue("@Arcode", SeekCode)
                myDs = New DataSet
                myDa.Fill(myDs, "Arcontact")
                GridControlContact.DataSource = myDs.Tables("Arcontact")
            Else
                ' An unknown code switches the title to Add mode, so the next SaveData inserts.
                ' The controls keep whatever is already in them.
                Me.Text = SetMode(mFormtext, "Add")
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Disposes and detaches both images so their files are released. A box that has no image is
    ''' left alone.
    ''' </summary>
    Private Sub ClearPicture()
        If Not Picture.Image Is Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
        If Not Map.Image Is Nothing Then
            Map.Image.Dispose()
            Map.Image = Nothing
        End If
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Save entry point for the toolbar button and F2. It stops only when the user has neither add
    ''' nor edit rights. The mode read from the form title then picks AddData for "A" and EditData
    ''' for anything else, and each of those checks its own right again.
    ''' </summary>
    Private Sub SaveData()
        If Not mCanadd And Not mCanedit Then Exit Sub
        If ChkMode(Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new record and its child rows in one transaction. It refuses a code that already
    ''' exists. When both myRunDoc and mChkrundoc are "Y", the code in TxtArcode is replaced by a
    ''' generated one before the insert.
    ''' </summary>
    Private Sub AddData()  'INSERT DATA
        Dim mySql As String
        Dim myCmd As New OleDbCommand
        Dim myTrans As OleDbTransaction
        Dim myDr As OleDbDataReader
        Dim I As Integer
        If mCanadd = False Then Return ' ถ้าไม่มีสิทธิ  ให้หยุดคำสั่ง
        If TxtArcode.Text.Length = 0 Then ' ถ้าไม่ป้อนรหัส ให้หยุดคำสั่ง
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ถ้าเปิดอยู่ ให้ปิดก่อน
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From Arcode Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then  ' ถ้าพบรหัสนี้แล้ว  ให้หยุดคำสั่ง
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            myDr.Close()

            ' Run Doc: the code is taken from Docno and the counter raised in this transaction.
            If myRunDoc = "Y" And mChkrundoc = "Y" Then
                ' This reuses myCmd, which still carries the connection and transaction from the
                ' check above. The counter read and its update therefore belong to the insert's
                ' transaction, and a rollback undoes the increment.
                With myCmd
                    .CommandText = "Select * From Docno"
                    .Parameters.Clear()
                    myDr = .ExecuteReader
                End With
                myDr.Read()
                If myDr.HasRows Then
                    ' The new code is the Ardocref prefix plus RunDigit of the next counter value.
                    ' With Ardocrun at 41, the code is built from RunDigit(42) and the counter is
                    ' written back as 42.
                    TxtArcode.Text = myDr("Ardocref") & RunDigit(myDr("Ardocrun") + 1)
                    I = myDr("Ardocrun") + 1
                    myDr.Close()
                    With myCmd
                        ' The UPDATE has no WHERE clause, so it sets Ardocrun on every row of
                        ' Docno.
                        .CommandText = "Update Docno Set Ardocrun=?"
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Ardocrun", I)
                        .ExecuteNonQuery()
                    End With
                End If
                myDr.Close()
            End If

            mySql = "Insert Into Arcode(Arcode,Artitle,Arname,Arcallname,Artype,Argroupcode,Araddr1,Araddr2,Ardocaddr1,"
            mySql = mySql & "Ardocaddr2,Aremail,Arwebsite,Arbirthday,Arsex,Arlevel,Arpricetype,Arcreditmoney,Arcreditday,"
            mySql = mySql & "Arcomments,Arpictpath,Armappath,Nationcode,Occcode,IDCard,PassportNo,VisaNo)"
            ' 26 markers for 26 columns, filled strictly in the order of the column list above.
            mySql = mySql & " Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .Parameters.AddWithValue("@Artitle", TxtArtitle.Text)
                .Parameters.AddWithValue("@Arname", TxtArname.Text)
                .Parameters.AddWithValue("@Arcallname", TxtArcallname.Text)
                .Parameters.AddWithValue("@Artype", Mid(ComboArtype.Text, 1, 1))
                .Parameters.AddWithValue("@Argroupcode", TxtArgroupcode.Text)
                .Parameters.AddWithValue("@Araddr1", TxtAraddr1.Text)
                .Parameters.AddWithValue("@Araddr2", TxtAraddr2.Text)
                .Parameters.AddWithValue("@Ardocaddr1", TxtArdocaddr1.Text)
                .Parameters.AddWithValue("@Ardocaddr2", TxtArdocaddr2.Text)
                .Parameters.AddWithValue("@Aremail", TxtAremail.Text)
                .Parameters.AddWithValue("@Arwebsite", TxtArwebsite.Text)
                .Parameters.AddWithValue("@Arbirthday", TxtArbirthday.Text)
                .Parameters.AddWithValue("@Arsex", Mid(ComboArsex.Text, 1, 1))
                .Parameters.AddWithValue("@Arlevel", Mid(ComboArlevel.Text, 1, 1))
                .Parameters.AddWithValue("@Arpricetype", Mid(ComboArpricetype.Text, 1, 1))
                .Parameters.AddWithValue("@Arcreditmoney", TxtArcreditmoney.Value)
                .Parameters.AddWithValue("@Arcreditday", TxtArcreditday.Value)
                .Parameters.AddWithValue("@Arcomments", TxtArcomments.Text)
                .Parameters.AddWithValue("@Arpictpath", TxtArpictpath.Text)
                .Parameters.AddWithValue("@Armappath", TxtArmappath.Text)
                .Parameters.AddWithValue("@Nationcode", TxtNationcode.Text)
                .Parameters.AddWithValue("@Occcode", TxtOcccode.Text)
                .Parameters.AddWithValue("@IDCard", TxtIDCard.Text)
                .Parameters.AddWithValue("@PassportNo", TxtPassportNo.Text)
                .Parameters.AddWithValue("@VisaNo", TxtVisaNo.Text)
                .ExecuteNonQuery()
            End With

            ' The insert loops change only CommandText and the parameters. myCmd keeps the
            ' connection and transaction set for the master insert, which is why these rows join
            ' the same transaction.
            GridView.MoveFirst()  ' ย้าย Focus ไปแถวแรก
            For I = 0 To GridView.RowCount - 1
                ' Same skip rule as in EditData: a grid row with an empty phone number, or an
                ' empty contact name in the second loop, is not saved.
                If GridView.GetFocusedRowCellValue("Arphoneno").ToString.Length > 0 Then
                    mySql = "Insert Into Arphone(Arcode,Arphonetype,Arphoneno,Arphoneext) Values (?,?,?,?)"
                    With myCmd
                        .CommandText = mySql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                        .Parameters.AddWithValue("@Arphonetype", Mid(GridView.GetFocusedRowCellValue("Arphonetype").ToString, 1, 1))
                        .Parameters.AddWithValue("@Arphoneno", GridView.GetFocusedRowCellValue("Arphoneno").ToString)
                        .Parameters.AddWithValue("@Arphoneext", GridView.GetFocusedRowCellValue("Arphoneext").ToString)
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext() ' เลื่อน focus ไปทีละแถว
            Next

            GridViewContact.MoveFirst()  ' ย้าย Focus ไปแถวแรก
            For I = 0 To GridViewContact.RowCount - 1
                If GridViewContact.GetFocusedRowCellValue("Arcontactname").ToString.Length > 0 Then
                    mySql = "Insert Into Arcontact(Arcode,Arcontacttitle,Arcontactname,Arcontactposition,Arcontactbirthday,"
                    mySql = mySql & "Arcontacttel,Arcontactemail) Values (?,?,?,?,?,?,?)"
                    With myCmd
                        .CommandText = mySql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                        .Parameters.AddWithValue("@Arcontacttitle", GridViewContact.GetFocusedRowCellValue("Arcontacttitle").ToString)
                        .Parameters.AddWithValue("@Arcontactname", GridViewContact.GetFocusedRowCellValue("Arcontactname").ToString)
                        .Parameters.AddWithValue("@Arcontactposition", GridViewContact.GetFocusedRowCellValue("Arcontactposition").ToString)
                        .Parameters.AddWithValue("@Arcontactbirthday", GridViewContact.GetFocusedRowCellValue("Arcontactbirthday").ToString)
                        .Parameters.AddWithValue("@Arcontacttel", GridViewContact.GetFocusedRowCellValue("Arcontacttel").ToString)
                        .Parameters.AddWithValue("@Arcontactemail", GridViewContact.GetFocusedRowCellValue("Arcontactemail").ToString)
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewContact.MoveNext() ' เลื่อน focus ไปทีละแถว
            Next
            ' After Commit, focus is reset to the first row in both grids, as in EditData.
            myTrans.Commit()
            GridView.MoveFirst()
            GridViewContact.MoveFirst()

            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) 'ถ้าบันทึกไม่ได้ ให้ยกเลิกชุดคำสั่ง
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' Deletes the record in TxtArcode. It checks that the code exists, then removes the Arcode row
    ''' and all its Arphone and Arcontact rows in one transaction, and empties the form only after
    ''' Commit. If any delete fails, the rollback leaves all three tables unchanged.
    ''' </summary>
    Private Sub DeleteData()
        Dim mySql As String
        Dim myCmd As New OleDb.OleDbCommand
        Dim myTrans As OleDb.OleDbTransaction
        Dim myDr As OleDb.OleDbDataReader
        If mCandelete = False Then Return             ' ถ้าไม่มีสิทธิ์ จะยกเลิกคำสั่ง
        If TxtArcode.Text.Length = 0 Then ' ถ้าไม่ป้อนรหัส ให้หยุดคำสั่ง
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ถ้าเปิดอยู่ ให้ปิดก่อน
                .ConnectionString = myStrConn
                .Open()
            End With

            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From Arcode Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                myDr = .ExecuteReader
            End With
            myDr.Read()
            ' A missing code ends here; Finally still resets the cursor and closes the connection.
            If myDr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            myDr.Close()
            mySql = "Delete From  Arcode "
            mySql = mySql & "Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With
            mySql = "Delete From Arphone "
            mySql = mySql & "Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            mySql = "Delete From Arcontact "
            mySql = mySql & "Where Arcode=?"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Arcode", TxtArcode.Text)
                .ExecuteNonQuery()
            End With

            myTrans.Commit()
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning) 'ถ้าบันทึกไม่ได้ ให้ยกเลิกชุดคำสั่ง
            Try
                myTrans.Rollback()
            Catch ex2 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' After PrintData returns, the record is read again from the database so the form shows what
    ''' is stored.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
        If TxtArcode.Text.Length > 0 Then ShowArcode(TxtArcode.Text)
    End Sub
    ''' <summary>
    ''' Builds one DataSet with tables named Arcode, Arphone and Arcontact for the current code and
    ''' passes it to the Stimulsoft report file Rep_arcode.mrt in myReportPath. The report is
    ''' compiled before the Companyname and Printname variables are set, so they are assigned on the
    ''' compiled report. Nothing is shown when the master table has no row.
    ''' </summary>
    Private Sub PrintData()
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myStimulsoftFile As String
        Dim mySql As String
        Dim myStimulsoftConn As New Stimulsoft.Report.StiReport

        If mCanprint = False Then Return  ' ถ้าไม่มีสิทธิ์ ให้ยกเลิกคำสั่ง
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ถ้าเปิดอยู่ ให้ปิดก่อน
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Arcode Where Arcode=?"
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myDs = New DataSet
            myDa.Fill(myDs, "Arcode")

            mySql = "Select * From Arphone Where Arcode=?"
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            ' Arphone and Arcontact are filled into the same DataSet as the master, so the report
            ' receives all three tables under these names.
            myDa.Fill(myDs, "Arphone")

            mySql = "Select * From Arcontact Where Arcode=?"
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myDa.Fill(myDs, "Arcontact")

            ' Only the master table is checked, so a record with no phones or contacts still
            ' prints.
            If myDs.Tables("Arcode").Rows.Count = 0 Then ' ถ้าไม่พบข้อมูล
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            myStimulsoftFile = myReportPath & "\Rep_arcode.mrt"
            myStimulsoftConn.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStimulsoftConn.Load(myStimulsoftFile)
            myStimulsoftConn.Compile()
            myStimulsoftConn("Companyname") = myCompanyName
            myStimulsoftConn("Printname") = myUserName
            myStimulsoftConn.RegData(myDs)
            ' The connection is closed once the report has its data. Finally closes it again,
            ' which a closed OleDbConnection allows.
            myStimulsoftConn.Show()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()

    End Sub
    ''' <summary>
    ''' Opens the report designer on the same report file with the same three tables. Unlike
    ''' PrintData, it does not compile the report or set its variables. It opens the designer even
    ''' when the code matches no row, so the layout can be edited with empty tables.
    ''' </summary>
    Private Sub DesignReport()
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim myStimulsoftFile As String
        Dim mySql As String
        Dim myStimulsoftConn As New Stimulsoft.Report.StiReport
        If mCandesign = False Then Exit Sub ' ถ้าไม่มีสิทธิ์ ให้ยกเลิกคำสั่ง
        Try
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close() 'ถ้าเปิดอยู่ ให้ปิดก่อน
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Arcode  Where Arcode=? "
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myDs = New DataSet
            myDa.Fill(myDs, "Arcode")

            mySql = "Select * From Arphone Where Arcode=? "
            myDa = New OleDbDataAdapter(mySql, myConn)
            myDa.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myDa.Fill(myDs, "Arphone")

            mySql = "Select * From Arcontact Where Arcode=? "
            myDa = New OleDbDataAdapter(mySql, myConn)                          'สร้าง DataAdapter
            myDa.SelectCommand.Parameters.AddWithValue("@Arcode", TxtArcode.Text)
            myDa.Fill(myDs, "Arcontact")

            myStimulsoftFile = myReportPath & "\Rep_arcode.mrt"
            myStimulsoftConn.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStimulsoftConn.Load(myStimulsoftFile)     'Load File รายงาน
            myStimulsoftConn.RegData(myDs)              'Register DataSet
            myStimulsoftConn.Design()                   'แสดงหน้าจอออกแบบ
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)  ' แสดง Message Error
        Finally
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close() 'ปิด Connection
        End Try
    End Sub

    ''' <summary>
    ''' Builds a DataSet holding one table, Images, with a string Code column and a byte-array
    ''' Picture column. When the picture file exists, one row coded "01" is added with the file's
    ''' bytes; otherwise the table stays empty. The table's schema is written to ShowImage.xsd in
    ''' the startup folder on every call. When a path is set, the picture box image is disposed
    ''' first, which releases the file before it is read.
    ''' </summary>
    Public Function ShowdataPicture() As DataSet
        Dim ds As New DataSet    'สร้าง DataSet
        If TxtArpictpath.TextLength > 0 Then
            If Picture.Image Is Nothing = False Then       ' เช็คถ้ามี แสดง Picture อยู่ แล้ว จะปิด File ก่อนนำIImgae ออก
                Picture.Image.Dispose()                    'ปิดpicture
                Picture.Image = Nothing                    ' นำ image ออก
            End If
        End If

        ds.Tables.Add("Images")                        ' สร้างชนิดตาราง ใน DataSet
        ds.Tables(0).Columns.Add("Code", Type.GetType("System.String"))   'สร้าง ข้อมูล
        ds.Tables(0).Columns.Add("Picture", Type.GetType("System.Byte[]"))
        ds.WriteXmlSchema(Application.StartupPath & "\ShowImage.xsd")
        If File.Exists(TxtArpictpath.Text) = True Then            'ถ้าพบ File PathPicurre.Text ให้ทำตามค้าสั่งs
            Call AddImageRow(ds.Tables(0), "01", TxtArpictpath.Text)  'เรียก sub มาใส่รูปใน dadtset
        End If
        Return ds   'ถ้าหากไม่มีรูปภาพ จะไม่มี Picture usercontrol 
    End Function
    '----------------------------------------------------------

    Public Function ShowdataMap() As DataSet
        ' Works the same way as ShowdataPicture, but uses the map path, the map box and
        ' ShowMap.xsd.
        Dim ds As New DataSet    'สร้าง DataSet
        If TxtArmappath.TextLength > 0 Then
            If Map.Image Is Nothing = False Then       ' เช็คถ้ามี แสดง Picture อยู่ แล้ว จะปิด File ก่อนนำIImgae ออก
                Map.Image.Dispose()                    'ปิดpicture
                Map.Image = Nothing                    ' นำ image ออก
            End If
        End If

        ds.Tables.Add("Images")                        ' สร้างชนิดตาราง ใน DataSet
        ds.Tables(0).Columns.Add("Code", Type.GetType("System.String"))   'สร้าง ข้อมูล
        ds.Tables(0).Columns.Add("Picture", Type.GetType("System.Byte[]"))
        ds.WriteXmlSchema(Application.StartupPath & "\ShowMap.xsd")

        If File.Exists(TxtArmappath.Text) = True Then            'ถ้าพบ File PathPicurre.Text ให้ทำตามค้าสั่งs
            Call AddImageRow(ds.Tables(0), "01", TxtArmappath.Text)  'เรียก sub มาใส่รูปใน dadtset
        End If

        Return ds   'ถ้าหากไม่มีรูปภาพ จะไม่มี Picture usercontrol 
    End Function
    ''' <summary>
    ''' Reads the whole file into a byte array and appends it as a new row, with Setcode in column 0
    ''' and the bytes in column 1. The file is opened read-only with FileShare.ReadWrite, so it can
    ''' be read even while another handle has it open for writing.
    ''' </summary>
    Private Sub AddImageRow(ByRef tbl As DataTable, ByVal Setcode As String, ByVal filename As String) ' เนื่อฝจาก load picure จะไ้มได้ ให้ใส่ scripts รูปแทน
        Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite) '  ไม้ได้ export เอง จ่ะใำช้วิธีนี้
        Dim br As New BinaryReader(fs)
        Dim NewRow As DataRow = tbl.NewRow()

        NewRow(0) = Setcode
        ' The stream length is passed as the count, so the entire file is read in one call.
        NewRow(1) = br.ReadBytes(br.BaseStream.Length)
        tbl.Rows.Add(NewRow)
        ' Closing the BinaryReader also closes the FileStream underneath it.
        br.Close()
        br = Nothing
        fs = Nothing
    End Sub

    ''' <summary>
    ''' Opens the group lookup modally at a fixed position. Afterwards it copies whatever the lookup
    ''' left in myFormParameterStrA into the group code, including an empty value, unlike the nation
    ''' and occupation lookups below.
    ''' </summary>
    Private Sub BtnSeekargroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekgroup.Click
        Dim myFormSeek As New Frm_seekargroupcode
        myFormSeek.Location = New Point(159, 101)
        myFormSeek.ShowDialog(Me)
        TxtArgroupcode.Text = myFormParameterStrA
    End Sub

    '---------------------------- Shortcut key ------------------------
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        ' The same function keys as the toolbar work while this grid has focus: F2 save, F3
        ' delete, F4 clear, F5 print and reload, F6 design, F9 close, and Esc to return to the
        ' code box. Each key is tested by its own If, and only one key code can match.
        If e.KeyCode = Keys.F2 Then
            SaveData()                     ' F2 Save Data
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()                    'F3 Delete Data
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()                     'F4 ClearText
        End If
        If e.KeyCode = Keys.F5 Then          'F5 Print
            PrintData()
            If TxtArcode.Text.Length > 0 Then ShowArcode(TxtArcode.Text)
        End If
        If e.KeyCode = Keys.F6 Then
            DesignReport()              'F6 Design Report
        End If
        If e.KeyCode = Keys.F9 Then      'F9 Close Form
            Me.Close()
        End If
        If e.KeyCode = Keys.Escape Then   'คีย์ Esc
            TxtArcode.Focus()             ' Set Cuvor ไว้ที่ TxtArcode
        End If
    End Sub
    ''' <summary>
    ''' Same key map for the contact grid, so both grids respond the same way.
    ''' </summary>
    Private Sub GridViewContact_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewContact.KeyDown
        If e.KeyCode = Keys.F2 Then
            SaveData()                     ' F2 Save Data
        End If
        If e.KeyCode = Keys.F3 Then
            DeleteData()                    'F3 Delete Data
        End If
        If e.KeyCode = Keys.F4 Then
            ClearText()                     'F4 ClearText
        End If
        If e.KeyCode = Keys.F5 Then          'F5 Print
            PrintData()
            If TxtArcode.Text.Length > 0 Then ShowArcode(TxtArcode.Text)
        End If
        If e.KeyCode = Keys.F6 Then
            DesignReport()              'F6 Design Report
        End If
        If e.KeyCode = Keys.F9 Then      'F9 Close Form
            Me.Close()
        End If
        If e.KeyCode = Keys.Escape Then   'คีย์ Esc
            TxtArcode.Focus()             ' Set Cuvor ไว้ที่ TxtArcode
        End If
    End Sub

    Private Sub BtnSeekNation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekNation.Click
        Dim myFormSeek As New Frm_seeknationcode
        myFormSeek.Location = New Point(159, 101)
        myFormSeek.ShowDialog(Me)
        ' Only a non-empty result replaces the nation code, so closing the lookup without a choice
        ' keeps the current value. Focus returns to the code box either way.
        If myFormParameterStrA.Length > 0 Then
            TxtNationcode.Text = myFormParameterStrA
        End If
        TxtNationcode.Focus()
    End Sub

    Private Sub BtnSeekOcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekOcc.Click
        Dim myFormSeek As New Frm_seekocccode
        myFormSeek.Location = New Point(159, 101)
        myFormSeek.ShowDialog(Me)
        ' Same rule as the nation lookup: an empty result leaves the occupation code as it was.
        If myFormParameterStrA.Length > 0 Then
            TxtOcccode.Text = myFormParameterStrA
        End If
        TxtOcccode.Focus()
    End Sub
End Class
