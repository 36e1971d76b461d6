' Maintains stock items as three linked tables: a header row in Stcodehead, unit-and-price rows in
' Stcodedetail shown in GridView, and per-room quantities in Stcoderoom shown in
' GridViewRoomstock. Picking a code through the search dialog loads all three into the form and
' writes Edit or Add mode into the caption. Saving reads that mode back from the caption to choose
' between AddData and EditData. Each database step reopens the shared myConn from myStrConn and
' closes it afterwards. AddData writes the header, detail and room rows in one transaction, so an
' exception in any insert is followed by a rollback of the whole item.
Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The search form is shown modally at a fixed screen position. Once it closes, the code held
    ''' in myModule.myFormParameterStrA is loaded, and an empty value makes ShowStcode return
    ''' without querying.
    ''' </summary>
    Private Sub BtnSeekcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekcode.Click
        Dim MyFormSeek As New Frm_seekstcode()
        MyFormSeek.Location = New Point(159, 101)
        MyFormSeek.ShowDialog(Me)
        ShowStcode(myModule.myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Loads one item by code into the fields, the picture and both grids. If no row matches, the
    ''' fields and grids keep what they held before and the form switches to Add mode.
    ''' </summary>
    Private Sub ShowStcode(ByVal SeekCode As String)
        ' The picture is cleared before the empty-code check, so even a blank search leaves the
        ' picture box empty.
        ClearPicture()
        Dim Cmd As New OleDb.OleDbCommand
        Dim Dtp As OleDb.OleDbDataAdapter
        Dim Dts As DataSet
        Dim Readr As OleDb.OleDbDataReader
        Dim strSql As String
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                ' The shared connection is closed first if another routine left it open, so that
                ' its connection string can be reset before opening.
                If myConn.State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            strSql = "Select * From Stcodehead Where Stcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", SeekCode)
                Readr = .ExecuteReader
            End With
            Readr.Read()
            If Readr.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit")
                TxtStcode.Text = Readr("Stcode")
                TxtStdes.Text = Readr("Stdes")
                TxtStname.Text = Readr("Stname")
                TxtStgroupcode.Text = Readr("Stgroupcode")
                TxtMinquan.Value = Readr("Minquan")
                TxtMaxquan.Value = Readr("Maxquan")
                ComboCuttype.Text = Readr("Cuttype")
                ' Costtype is stored 1-based while the combo index is 0-based, so a stored 2
                ' selects index 1, the second entry. AddData writes back the first character of
                ' the combo text rather than this index.
                ComboCosttype.SelectedIndex = CInt(Readr("Costtype")) - 1
                TxtStdcost.Value = Readr("Stdcost")
                TxtStquan.Value = Readr("Stquan")
                TxtStcount.Text = Readr("Stcount")
                TxtExpdate.Value = Readr("Expdate")
                TxtStcomments.Text = Readr("Stcomments")
                TxtTotalstquan.Value = Readr("Totalstquan")
                TxtIncomecode.Text = Readr("Incomecode")

                TxtStpictpath.Text = Readr("Stpictpath")
                TxtTotalstquan.Value = Readr("Totalstquan")
                TxtIncomecode.Text = Readr("Incomecode")
                ' An empty path leaves the picture as ClearPicture left it, and a path to a
                ' missing file also ends with no image.
                If TxtStpictpath.TextLength > 0 Then
                    If System.IO.File.Exists(TxtStpictpath.Text) Then
                        Picture.Image = System.Drawing.Image.FromFile(TxtStpictpath.Text)
                    Else
                        If Picture.Image IsNot Nothing Then
                            Picture.Image.Dispose()
                            Picture.Image = Nothing
                        End If
                    End If
                End If
                ' The reader must be closed before the adapters run, because an OleDb connection
                ' allows only one open reader and Fill issues its own command on myConn.
                Readr.Close()
                strSql = "Select * From Stcodedetail Where Stcode=? Order By Stitem"
                ' Each grid gets its own adapter and DataSet. Fill leaves the already open myConn
                ' open, and the rows come back sorted by Stitem here and by Roomcode below.
                Dtp = New OleDb.OleDbDataAdapter(strSql, myConn)
                Dtp.SelectCommand.Parameters.AddWithValue("@Stcode", SeekCode)
                Dts = New DataSet
                Dts.Clear()
                Dtp.Fill(Dts, "Stcodedetail")
                GridControl.DataSource = Dts.Tables("Stcodedetail")

                strSql = "Select * From Stcoderoom Where Stcode=? Order By Roomcode"
                Dtp = New OleDb.OleDbDataAdapter(strSql, myConn)
                Dtp.SelectCommand.Parameters.AddWithValue("@Stcode", SeekCode)
                Dts = New DataSet
                Dts.Clear()
                Dtp.Fill(Dts, "Stcoderoom")
                GridControlRoomstock.DataSource = Dts.Tables("Stcoderoom")
            Else
                Me.Text = SetMode(mFormtext, "Add")
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure lands here, including a missing column or a null field that cannot be
            ' assigned to a control. The message is shown and the connection closed, and fields
            ' filled before the failure keep their new values.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Disposing before dropping the reference releases the image loaded with Image.FromFile, which
    ''' otherwise keeps its file locked.
    ''' </summary>
    Private Sub ClearPicture()
        If Picture.Image IsNot Nothing Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' Nothing is saved unless the user has add or edit rights. ChkMode reads the caption that
    ''' SetMode wrote in ShowStcode, so the mode follows the last lookup.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then Exit Sub
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    Private Sub AddData()
        Dim MyTransaction As OleDb.OleDbTransaction
        Dim Cmd As New OleDb.OleDbCommand
        Dim Readr As OleDb.OleDbDataReader
        Dim strSql As String
        Dim i, j As Integer
        ' Add rights are checked again because SaveData lets through users who only have edit
        ' rights.
        If mCanadd = False Then Exit Sub
        If TxtStcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TxtStcount.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนหน่วยนับหลักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The checks and the confirmation come before any database work, so nothing is opened
        ' until the code and main unit are filled and the user agrees.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every later command is attached to this transaction, which OleDb requires while a
            ' transaction is pending on the connection.
            MyTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            strSql = "Select * From Stcodehead Where Stcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = MyTransaction
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", TxtStcode.Text)
                Readr = .ExecuteReader
            End With
            Readr.Read()
            ' A code that already exists stops the add before anything is written. The Finally
            ' block still closes the connection.
            If Readr.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Readr.Close()
            ' When both running-number switches are "Y", the typed code is replaced by the prefix
            ' in Docno.Stcoderef followed by RunDigit of the next counter, and the counter is
            ' stored in the same transaction. For example, Stcoderun 41 puts RunDigit(42) after
            ' the prefix, and Docno is updated to 42.
            If myRunDoc = "Y" Then
                If mChkrundoc = "Y" Then
                    strSql = "Select * From Docno"
                    With Cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = MyTransaction
                        .Parameters.Clear()
                        Readr = .ExecuteReader
                    End With
                    Readr.Read()
                    If Readr.HasRows Then
                        TxtStcode.Text = Readr("Stcoderef") & RunDigit(Readr("Stcoderun") + 1)
                        i = Readr("Stcoderun") : i = i + 1
                        Readr.Close()
                        strSql = "Update Docno Set Stcoderun=" & i & ""
                        With Cmd
                            .CommandType = CommandType.Text
                            .CommandText = strSql
                            .Connection = myConn
                            .Transaction = MyTransaction
                            .Parameters.Clear()
                            .ExecuteNonQuery()
                        End With
                    End If
                    Readr.Close()
                End If
            End If

            ' OleDb binds ? markers by position, not by name, so the AddWithValue calls must stay
            ' in the order of the ? markers. The ten parameters pair with the ten ? among the
            ' sixteen columns, while the numeric and date values are written straight into the SQL
            ' text.
            Cmd.Parameters.Clear()
            strSql = "Insert Into Stcodehead(Stcode,Stdes,Stname,Stgroupcode,Minquan,Maxquan,Cuttype,Costtype,Stdcost,"
            strSql = strSql & "Stquan,Stcount,Expdate,Stcomments,Stpictpath,Totalstquan,Incomecode)"
            strSql = strSql & " Values (?,"
            Cmd.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Stdes", TxtStdes.Text)
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Stname", TxtStname.Text)
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
            strSql = strSql & "" & (TxtMinquan.Value) & ","
            strSql = strSql & "" & (TxtMaxquan.Value) & ","
            strSql = strSql & "?,"
            ' Only the first character of each combo's text is stored, so the entries must start
            ' with their one-character code.
            Cmd.Parameters.AddWithValue("@Cuttype", Mid(ComboCuttype.Text, 1, 1))
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Costtype", Mid(ComboCosttype.Text, 1, 1))
            strSql = strSql & "" & (TxtStdcost.Value) & ","
            strSql = strSql & "" & (TxtStquan.Value) & ","
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Stcount", TxtStcount.Text)
            strSql = strSql & "" & (TxtExpdate.Value) & ","
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Stcomments", TxtStcomments.Text)
            strSql = strSql & "?,"
            Cmd.Parameters.AddWithValue("@Stpictpath", TxtStpictpath.Text)
            strSql = strSql & "" & (TxtTotalstquan.Value) & ","
            strSql = strSql & "?)"
            Cmd.Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = MyTransaction
                .ExecuteNonQuery()
            End With

            ' The loop index only counts rows. The row actually read is the focused one, set by
            ' MoveFirst here and advanced by MoveNext at the end of each pass.
            GridView.MoveFirst()
            For j = 0 To GridView.RowCount - 1

                ' Rows with an empty Usecount are skipped, so blank lines in the grid are not
                ' written.
                If Me.GridView.GetFocusedRowCellValue("Usecount").ToString.Length > 0 Then
                    Cmd.Parameters.Clear()
                    strSql = "Insert Into Stcodedetail(Stcode,Stitem,Usecount,Stcut,PriceA,PriceB,PriceC,PriceD,PriceE)"
                    strSql = strSql & " Values (?,"
                    Cmd.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
                    strSql = strSql & "" & CInt(Me.GridView.GetFocusedRowCellValue("Stitem").ToString) & ","

                    ' For the Stitem 1 row, the unit is taken from TxtStcount and Stcut is the
                    ' constant 1, whatever the grid shows. These are the same values
                    ' TxtStcount_Leave puts into that row.
                    If CInt(Me.GridView.GetFocusedRowCellValue("Stitem").ToString) = 1 Then
                        strSql = strSql & "?,"
                        Cmd.Parameters.AddWithValue("@Usecount", TxtStcount.Text)
                        strSql = strSql & "" & 1 & ","
                    Else
                        strSql = strSql & "?,"
                        Cmd.Parameters.AddWithValue("@Usecount", Me.GridView.GetFocusedRowCellValue("Usecount").ToString)
                        strSql = strSql & "" & CDec(Me.GridView.GetFocusedRowCellValue("Stcut").ToString) & ","
                    End If

                    ' CDec parses each price from its text, so a blank price cell throws and the
                    ' whole save is rolled back.
                    strSql = strSql & "" & CDec(Me.GridView.GetFocusedRowCellValue("PriceA").ToString) & ","
                    strSql = strSql & "" & CDec(Me.GridView.GetFocusedRowCellValue("PriceB").ToString) & ","
                    strSql = strSql & "" & CDec(Me.GridView.GetFocusedRowCellValue("PriceC").ToString) & ","
                    strSql = strSql & "" & CDec(Me.GridView.GetFocusedRowCellValue("PriceD").ToString) & ","
                    strSql = strSql & "" & CDec(Me.GridView.GetFocusedRowCellValue("PriceE").ToString) & ")"
                    With Cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = MyTransaction
                        .ExecuteNonQuery()

                    End With
                End If
                Me.GridView.MoveNext()
            Next

            '  Start detailstock

            GridView.MoveFirst()
            GridViewRoomstock.MoveFirst()
            For j = 0 To GridViewRoomstock.RowCount - 1

                ' Rooms with no Roomcode are skipped, and the room quantity is passed as a text
                ' parameter.
                If Me.GridViewRoomstock.GetFocusedRowCellValue("Roomcode").ToString.Length > 0 Then
                    Cmd.Parameters.Clear()
                    strSql = "Insert Into Stcoderoom(Stcode,Roomcode,Roomstquan)"
                    strSql = strSql & " Values (?,"
                    Cmd.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
                    strSql = strSql & "?,"
                    Cmd.Parameters.AddWithValue("@Roomcode", Me.GridViewRoomstock.GetFocusedRowCellValue("Roomcode").ToString)
                    strSql = strSql & "?)"
                    Cmd.Parameters.AddWithValue("@Roomstquan", Me.GridViewRoomstock.GetFocusedRowCellValue("Roomstquan").ToString)
                    With Cmd
                        .CommandType = CommandType.Text
                        .CommandText = strSql
                        .Connection = myConn
                        .Transaction = MyTransaction
                        .ExecuteNonQuery()

                    End With
                End If

                Me.GridViewRoomstock.MoveNext()
            Next

            '  End detailstock


            MyTransaction.Commit()
            ' Focus returns to the first room row after the commit. ClearText runs only when the
            ' myClearText setting is "Y".
            GridViewRoomstock.MoveFirst()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' The rollback sits in its own Try because the transaction may not exist, or may
            ' already be finished, when the error occurs. A second failure there must not escape
            ' the handler.
            Try
                MyTransaction.Rollback()
            Catch

            End Try
        Finally
            ' Closing in Finally covers success, errors and the early exit on a duplicate code.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the unit box fills the first detail row with Stitem 1, the typed unit as Usecount,
    ''' and a Stcut of 1, so the base unit is present before saving.
    ''' </summary>
    Private Sub TxtStcount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtStcount.Leave
        GridView.MoveFirst()
        GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stitem"), 1)
        GridView.SetFocusedRowCellValue(Me.GridView.Columns("Usecount"), TxtStcount.Text)
        GridView.SetFocusedRowCellValue(Me.GridView.Columns("Stcut"), 1)


    End Sub

End Class
