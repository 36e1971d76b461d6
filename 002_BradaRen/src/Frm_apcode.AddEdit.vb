' Loads, adds and updates one Apcode record together with its Apphone and Apcontact child rows,
' all over the shared connection myConn. ShowApcode looks up a code, fills the controls, shows the
' picture and map from their stored paths, binds the two child grids, and marks the form title as
' Edit or Add. The Save button goes to SaveData, which reads that mode back from the title through
' ChkMode and calls AddData or EditData. Both write inside one transaction: the header row first,
' then the child rows read from the grids by moving the focused row. They commit only after every
' statement has run; on an exception they roll back, and a Finally block closes the connection.
Imports System.IO
Imports System.Data.OleDb

Partial Public Class Frm_apcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the old images before anything else, so a code with no stored picture never shows the
    ''' previous record's image. An empty SeekCode returns right after that, without opening the
    ''' connection or changing the title.
    ''' </summary>
    Private Sub ShowApcode(ByVal SeekCode As String)
        'cls value
        ClearPicture()

        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter
        Dim myDs As DataSet
        Dim mySql As String
        Dim myDr As OleDbDataReader

        Try
            'ทำการค้นหา
            If SeekCode.Length = 0 Then Exit Sub

            'Open Connect
            With myConn
                ' An OleDbConnection will not accept a new ConnectionString while it is open, so
                ' any open state left by another method is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'แสดงตาราง Apcode
            mySql = "Select * From Apcode Where Apcode=?"

            ' OleDb binds "?" placeholders by position and ignores the "@Apcode" name, so only the
            ' order of AddWithValue calls matters here and in every later command.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", SeekCode)
                myDr = .ExecuteReader()
            End With

            ' Read moves to the first matching row. Only that row is used, so if Apcode were not
            ' unique the later rows would be ignored.
            myDr.Read()

            ' When no row matches, the fields stay as they were and the form switches to Add mode.
            If myDr.HasRows Then

                Me.Text = SetMode(mFormtext, "Edit")

                TxtApcode.Text = myDr("Apcode")
                TxtAptitle.Text = myDr("Aptitle")
                TxtApname.Text = myDr("Apname")
                TxtApcallname.Text = myDr("Apcallname")
                ' The stored Aptype is one-based and the combo index is zero-based: a stored 3
                ' selects item index 2. On save only the first character of the selected item's
                ' text is written back.
                ComboAptype.SelectedIndex = CInt(myDr("Aptype")) - 1
                TxtApgroupcode.Text = myDr("Apgroupcode")
                TxtApaddr1.Text = myDr("Apaddr1")
                TxtApaddr2.Text = myDr("Apaddr2")
                TxtApdocaddr1.Text = myDr("Apdocaddr1")
                TxtApdocaddr2.Text = myDr("Apdocaddr2")
                TxtApemail.Text = myDr("Apemail")
                TxtApwebsite.Text = myDr("Apwebsite")
                TxtApbirthday.Text = myDr("Apbirthday")
                ' The stored one-character sex and level codes are placed straight into the combo
                ' text. AddData and EditData write back only the first character of whatever text
                ' the combo then holds.
                ComboApsex.Text = myDr("Apsex")
                ComboAplevel.Text = myDr("Aplevel")
                ' Credit money and credit days go into Value properties, not Text, and are the two
                ' values that the saves splice into the SQL as literals.
                TxtApcreditmoney.Value = myDr("Apcreditmoney")
                TxtApcreditday.Value = myDr("Apcreditday")
                TxtApcomments.Text = myDr("Apcomments")
                'Picture
                TxtAppictpath.Text = myDr("Appictpath")
                TxtApmappath.Text = myDr("Apmappath")


                'Show Picture
                If TxtAppictpath.TextLength > 0 Then
                    ' The image is shown only if the stored file still exists. Otherwise any image
                    ' on the control is disposed and removed.
                    If File.Exists(TxtAppictpath.Text) Then
                        ' Image.FromFile keeps the file open until the image is disposed, which is
                        ' why every replace or clear path disposes the old image first.
                        Picture.Image = Image.FromFile(TxtAppictpath.Text)
                    Else
                        If Not Picture.Image Is Nothing Then
                            Picture.Image.Dispose()
                            Picture.Image = Nothing
                        End If
                    End If
                End If

                'Show Map
                If TxtApmappath.TextLength > 0 Then
                    If File.Exists(TxtApmappath.Text) Then
                        Map.Image = Image.FromFile(TxtApmappath.Text)
                    Else
                        If Not Map.Image Is Nothing Then
                            Map.Image.Dispose()
                            Map.Image = Nothing
                        End If
                    End If
                End If

                ' The reader is closed before the two data adapters run on the same connection.
                myDr.Close()

                'แสดงตาราง Apphone

                mySql = "Select * From Apphone Where Apcode=?"
                ' Both child tables are selected by SeekCode, not by the text box, and every
                ' column is loaded, so each grid receives the table's full column set.
                myDa = New OleDbDataAdapter(mySql, myConn)
                myDa.SelectCommand.Parameters.AddWithValue("@Apcode", SeekCode)
                myDs = New DataSet

                myDa.Fill(myDs, "Apphone")

                ' The grid is bound to a table from a new DataSet on every call, so rows from the
                ' previous record are dropped, not merged.
                GridControl.DataSource = myDs.Tables("Apphone")


                'แสดงตาราง Apcontact

                mySql = "Select * From Apcontact Where Apcode=?"
                myDa = New OleDbDataAdapter(mySql, myConn)
                myDa.SelectCommand.Parameters.AddWithValue("@Apcode", SeekCode)
                myDs = New DataSet

                myDa.Fill(myDs, "Apcontact")

                GridControlContact.DataSource = myDs.Tables("Apcontact")

                'Close Connect
                myConn.Close()

            Else
                ' In this branch the grids and text fields keep their current contents, so
                ' anything typed before the lookup stays and is saved as a new record.
                Me.Text = SetMode(mFormtext, "Add")
                myDr.Close()
                myConn.Close()
            End If


        Catch ex As Exception
            ' The error path closes the connection but leaves the title mode and any fields
            ' already filled as they were.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try

    End Sub

    'Clear Picture
    Private Sub ClearPicture()
        ' Each image is disposed before it is set to Nothing, which releases the file held open by
        ' Image.FromFile.
        If Not Picture.Image Is Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If

        If Not Map.Image Is Nothing Then
            Map.Image.Dispose()
            Map.Image = Nothing
        End If

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()

        ' Exits only when both rights are off. AddData and EditData each check their own right
        ' again, so a user with only one of them cannot take the other path.
        If Not mCanadd And Not mCanedit Then Exit Sub

        ' The mode is taken from the form title that SetMode wrote. "A" means add, and any other
        ' result, including an unexpected title, goes to EditData.
        If ChkMode(Text) = "A" Then
            'Add 
            AddData()
        Else
            'Edit
            EditData()
        End If

    End Sub

    ''' <summary>
    ''' Checks the right, the code and the user's confirmation before opening the connection. It
    ''' then checks for a duplicate, may generate a running code, inserts the header and the
    ''' non-blank grid rows, and commits once at the end.
    ''' </summary>
    Private Sub AddData()

        Dim myTrans As OleDbTransaction
        Dim mySql As String
        Dim myDr As OleDbDataReader
        ' myRun holds the counter read from Docno and myNewrun the value written back. The
        ' generated code is built from the same counter plus one.
        Dim myRun As Integer
        Dim myNewrun As Integer
        Dim i As Integer

        'Null Value
        If Not mCanadd Then Exit Sub

        Dim myCmd As New OleDbCommand

        ' The code must be non-empty even when a running code will replace it later, because this
        ' check and the duplicate check both run on the text as typed.
        If TxtApcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Try

            Cursor.Current = Cursors.WaitCursor

            'Open Connect
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command in this method sets Transaction to myTrans, because OleDb rejects
            ' commands on a connection that has a pending local transaction unless they are
            ' enlisted in it.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ตรวจสอบข้อมูลซ้ำ
            mySql = "Select * From Apcode Where Apcode=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                myDr = .ExecuteReader
            End With

            myDr.Read()

            ' Exit Sub inside the Try still runs the Finally block, so the cursor is restored and
            ' the connection is closed on this path.
            If myDr.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            myDr.Close()

            'Run Doc
            If myRunDoc = "Y" Then
                ' A code is generated only when both myRunDoc and mChkrundoc are "Y". Otherwise
                ' the typed code is inserted unchanged.
                If mChkrundoc = "Y" Then

                    mySql = "Select * From Docno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        myDr = .ExecuteReader
                    End With

                    myDr.Read()

                    If myDr.HasRows Then

                        ' Builds the code from the prefix plus the next counter value: with
                        ' Apdocref "AP" and Apdocrun 41 the code is "AP" followed by RunDigit(42),
                        ' and 42 is stored back. The text box changes before the commit, so after
                        ' a rollback it still shows the generated code.
                        TxtApcode.Text = myDr("Apdocref") & RunDigit(myDr("Apdocrun") + 1)
                        myRun = myDr("Apdocrun")
                        myNewrun = myRun + 1

                        myDr.Close()

                        ' The statement has no Where clause, so every row in Docno gets the new
                        ' counter, while the value read above came from the first row only.
                        mySql = "Update Docno Set Apdocrun=" & myNewrun & ""

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySql
                            .Connection = myConn
                            .Transaction = myTrans
                            .Parameters.Clear()
                            .ExecuteNonQuery()
                        End With
                    End If

                    ' Closing an already closed reader does nothing. This line matters only when
                    ' Docno returned no rows and the reader is still open.
                    myDr.Close()

                End If

            End If

            'Insert Apcode
            mySql = "Insert Into Apcode(Apcode,Aptitle,Apname,Apcallname,Aptype,Apgroupcode,Apaddr1,Apaddr2,Apdocaddr1,"
            mySql += "Apdocaddr2,Apemail,Apwebsite,Apbirthday,Apsex,Aplevel,Apcreditmoney,Apcreditday,"
            mySql += "Apcomments,Appictpath,Apmappath)"

            mySql += " Values (?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            mySql += "?,"
            ' The two credit values are concatenated as literals, not bound, so the header insert
            ' has 18 placeholders and 18 parameters in the same column order. For example, 1500
            ' and 30 produce ",1500,30," between the Aplevel and Apcomments placeholders.
            mySql += "" & TxtApcreditmoney.Value & ","
            mySql += "" & TxtApcreditday.Value & ","
            mySql += "?,"
            mySql += "?,"
            mySql += "?)"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .Parameters.AddWithValue("@Aptitle", TxtAptitle.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apcallname", TxtApcallname.Text)
                ' Type, sex and level are stored as the first character of each combo's display
                ' text.
                .Parameters.AddWithValue("@Aptype", Mid(ComboAptype.Text, 1, 1))
                .Parameters.AddWithValue("@Apgroupcode", TxtApgroupcode.Text)
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Apdocaddr1", TxtApdocaddr1.Text)
                .Parameters.AddWithValue("@Apdocaddr2", TxtApdocaddr2.Text)
                .Parameters.AddWithValue("@Apemail", TxtApemail.Text)
                .Parameters.AddWithValue("@Apwebsite", TxtApwebsite.Text)
                .Parameters.AddWithValue("@Apbirthday", TxtApbirthday.Text)
                .Parameters.AddWithValue("@Apsex", Mid(ComboApsex.Text, 1, 1))
                .Parameters.AddWithValue("@Aplevel", Mid(ComboAplevel.Text, 1, 1))
                .Parameters.AddWithValue("@Apcomments", TxtApcomments.Text)
                .Parameters.AddWithValue("@Appictpath", TxtAppictpath.Text)
                .Parameters.AddWithValue("@Apmappath", TxtApmappath.Text)
                .ExecuteNonQuery()
            End With

            'Insert Apphone
            GridView.MoveFirst()
            ' The loop walks the grid by focus: MoveFirst, then MoveNext once per pass, reading
            ' the focused row each time. Rows with an empty phone number are skipped, and the
            ' focus ends on the last row until it is reset after the commit.
            For i = 0 To GridView.RowCount - 1

                If Not GridView.GetFocusedRowCellValue("Apphoneno").ToString.Length = 0 Then

                    mySql = "Insert Into Apphone(Apcode,Apphonetype,Apphoneno,Apphoneext)"
                    mySql += " Values (?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                        .Parameters.AddWithValue("@Apphonetype", Mid(GridView.GetFocusedRowCellValue("Apphonetype").ToString, 1, 1))
                        .Parameters.AddWithValue("@Apphoneno", GridView.GetFocusedRowCellValue("Apphoneno").ToString)
                        .Parameters.AddWithValue("@Apphoneext", GridView.GetFocusedRowCellValue("Apphoneext").ToString)
                        .ExecuteNonQuery()
                    End With

                End If

                GridView.MoveNext()
            Next

            'Insert Apcontact
            GridViewContact.MoveFirst()
            ' Contacts follow the same focus walk, and rows whose contact name is empty are
            ' skipped.
            For i = 0 To GridViewContact.RowCount - 1

                If Not GridViewContact.GetFocusedRowCellValue("Apcontactname").ToString.Length = 0 Then

                    mySql = "Insert Into Apcontact(Apcode,Apcontacttitle,Apcontactname,Apcontactposition,Apcontactbirthday,"
                    mySql += "Apcontacttel,Apcontactemail)"

                    mySql += " Values (?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                        .Parameters.AddWithValue("@Apcontacttitle", GridViewContact.GetFocusedRowCellValue("Apcontacttitle").ToString)
                        .Parameters.AddWithValue("@Apcontactname", GridViewContact.GetFocusedRowCellValue("Apcontactname").ToString)
                        .Parameters.AddWithValue("@Apcontactposition", GridViewContact.GetFocusedRowCellValue("Apcontactposition").ToString)
                        .Parameters.AddWithValue("@Apcontactbirthday", GridViewContact.GetFocusedRowCellValue("Apcontactbirthday").ToString)
                        .Parameters.AddWithValue("@Apcontacttel", GridViewContact.GetFocusedRowCellValue("Apcontacttel").ToString)
                        .Parameters.AddWithValue("@Apcontactemail", GridViewContact.GetFocusedRowCellValue("Apcontactemail").ToString)
                        .ExecuteNonQuery()
                    End With

                End If

                GridViewContact.MoveNext()
            Next

            ' Commit happens only after the header, the counter update and all child inserts have
            ' succeeded. An exception before this point rolls back all of them together.
            myTrans.Commit()

            GridView.MoveFirst()
            GridViewContact.MoveFirst()

            ' With myClearText set to "Y" the form is cleared for the next entry. Otherwise the
            ' saved values stay on screen while the title keeps Add mode.
            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own Try, so a failure there is swallowed and only the original
            ' error message is shown.
            Try
                myTrans.Rollback()
            Catch ex1 As Exception
            End Try
        Finally
            ' Runs on every path, including the early exits inside the Try, restoring the cursor
            ' and closing the shared connection.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same steps as AddData, but updates the header row in place and replaces the
    ''' child rows by deleting all existing rows for the code and reinserting the non-blank grid
    ''' rows.
    ''' </summary>
    Private Sub EditData()

        Dim myTrans As OleDbTransaction
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Dim i As Integer


        'Null Value
        If Not mCanedit Then Exit Sub

        Dim myCmd As New OleDbCommand

        If TxtApcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Declining here exits before the Try, so the title keeps Edit mode. Only the not-found
        ' exit inside the Try switches it back to Add.
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Try

            Cursor.Current = Cursors.WaitCursor

            'Open Connect
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Like AddData, every command here is enlisted in the ReadCommitted transaction, so
            ' the update, deletes and inserts commit or roll back as one unit.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ตรวจสอบข้อมูลซ้ำ
            mySql = "Select * From Apcode Where Apcode=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                myDr = .ExecuteReader
            End With

            myDr.Read()

            ' Returns if the code no longer exists. The title is switched to Add first, so the
            ' next Save inserts the record instead.
            If Not myDr.HasRows Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            myDr.Close()

            'Update Apcode
            mySql = "Update  Apcode Set "
            mySql += "Aptitle=?,"
            mySql += "Apname=?,"
            mySql += "Apcallname=?,"
            mySql += "Aptype=?,"
            mySql += "Apgroupcode=?,"
            mySql += "Apaddr1=?,"
            mySql += "Apaddr2=?,"
            mySql += "Apdocaddr1=?,"
            mySql += "Apdocaddr2=?,"
            mySql += "Apemail=?,"
            mySql += "Apwebsite=?,"
            mySql += "Apbirthday=?,"
            mySql += "Apsex=?,"
            mySql += "Aplevel=?,"
            ' As in AddData, the credit values are literals. The SET list has 17 placeholders and
            ' the Where clause one more, which is why Apcode is added as the last parameter.
            mySql += "Apcreditmoney=" & TxtApcreditmoney.Value & ","
            mySql += "Apcreditday=" & TxtApcreditday.Value & ","
            mySql += "Apcomments=?,"
            mySql += "Appictpath=?,"
            mySql += "Apmappath=? "
            mySql += "Where Apcode=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Aptitle", TxtAptitle.Text)
                .Parameters.AddWithValue("@Apname", TxtApname.Text)
                .Parameters.AddWithValue("@Apcallname", TxtApcallname.Text)
                .Parameters.AddWithValue("@Aptype", Mid(ComboAptype.Text, 1, 1))
                .Parameters.AddWithValue("@Apgroupcode", TxtApgroupcode.Text)
                .Parameters.AddWithValue("@Apaddr1", TxtApaddr1.Text)
                .Parameters.AddWithValue("@Apaddr2", TxtApaddr2.Text)
                .Parameters.AddWithValue("@Apdocaddr1", TxtApdocaddr1.Text)
                .Parameters.AddWithValue("@Apdocaddr2", TxtApdocaddr2.Text)
                .Parameters.AddWithValue("@Apemail", TxtApemail.Text)
                .Parameters.AddWithValue("@Apwebsite", TxtApwebsite.Text)
                .Parameters.AddWithValue("@Apbirthday", TxtApbirthday.Text)
                .Parameters.AddWithValue("@Apsex", Mid(ComboApsex.Text, 1, 1))
                .Parameters.AddWithValue("@Aplevel", Mid(ComboAplevel.Text, 1, 1))
                .Parameters.AddWithValue("@Apcomments", TxtApcomments.Text)
                .Parameters.AddWithValue("@Appictpath", TxtAppictpath.Text)
                .Parameters.AddWithValue("@Apmappath", TxtApmappath.Text)
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .ExecuteNonQuery()
            End With

            'Insert Apphone
            'Delete Old Apphone Data

            mySql = "Delete From Apphone "
            mySql += "Where Apcode=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .ExecuteNonQuery()
            End With


            GridView.MoveFirst()
            ' Uses the same focus walk and blank-number rule as the add path, so an edit writes
            ' the same set of phone rows that a new insert would.
            For i = 0 To GridView.RowCount - 1

                If Not GridView.GetFocusedRowCellValue("Apphoneno").ToString.Length = 0 Then

                    mySql = "Insert Into Apphone(Apcode,Apphonetype,Apphoneno,Apphoneext)"
                    mySql += " Values (?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                        .Parameters.AddWithValue("@Apphonetype", Mid(GridView.GetFocusedRowCellValue("Apphonetype").ToString, 1, 1))
                        .Parameters.AddWithValue("@Apphoneno", GridView.GetFocusedRowCellValue("Apphoneno").ToString)
                        .Parameters.AddWithValue("@Apphoneext", GridView.GetFocusedRowCellValue("Apphoneext").ToString)
                        .ExecuteNonQuery()
                    End With

                End If

                GridView.MoveNext()
            Next

            'Delete Apcontact
            mySql = "Delete From Apcontact "
            mySql += "Where Apcode=?"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = myTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                .ExecuteNonQuery()
            End With

            'Insert Apcontact
            GridViewContact.MoveFirst()
            For i = 0 To GridViewContact.RowCount - 1

                If Not GridViewContact.GetFocusedRowCellValue("Apcontactname").ToString.Length = 0 Then

                    mySql = "Insert Into Apcontact(Apcode,Apcontacttitle,Apcontactname,Apcontactposition,Apcontactbirthday,"
                    mySql += "Apcontacttel,Apcontactemail)"

                    mySql += " Values (?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?,"
                    mySql += "?)"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = myTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Apcode", TxtApcode.Text)
                        .Parameters.AddWithValue("@Apcontacttitle", GridViewContact.GetFocusedRowCellValue("Apcontacttitle").ToString)
                        .Parameters.AddWithValue("@Apcontactname", GridViewContact.GetFocusedRowCellValue("Apcontactname").ToString)
                        .Parameters.AddWithValue("@Apcontactposition", GridViewContact.GetFocusedRowCellValue("Apcontactposition").ToString)
                        .Parameters.AddWithValue("@Apcontactbirthday", GridViewContact.GetFocusedRowCellValue("Apcontactbirthday").ToString)
                        .Parameters.AddWithValue("@Apcontacttel", GridViewContact.GetFocusedRowCellValue("Apcontacttel").ToString)
                        .Parameters.AddWithValue("@Apcontactemail", GridViewContact.GetFocusedRowCellValue("Apcontactemail").ToString)
                        .ExecuteNonQuery()
                    End With

                End If

                GridViewContact.MoveNext()
            Next

            ' The header update and both delete-and-reinsert passes become visible together only
            ' at this commit.
            myTrans.Commit()

            ' Focus goes back to the first row of each grid after a successful save. After a
            ' failure it stays wherever the loop stopped.
            GridView.MoveFirst()
            GridViewContact.MoveFirst()

            If myClearText = "Y" Then Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                myTrans.Rollback()
            Catch ex1 As Exception
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' The delete button passes straight to DeleteData, with no confirmation or rights check in
    ''' this handler.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub


End Class
