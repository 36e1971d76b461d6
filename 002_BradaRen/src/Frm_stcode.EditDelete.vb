' Edits, deletes, prints and opens the report designer for one stock code record stored across
' Stcodehead, Stcodedetail and Stcoderoom. It also runs the form's lookup buttons and keeps the
' room-quantity total up to date. Every routine that opens the shared myConn first closes any open
' state, then reopens it with myStrConn, and closes it again before returning. Saving updates the
' head row, then replaces the detail and room rows outright, deleting them all for the code and
' reinserting the grid rows, all in one transaction. Lookup dialogs return their pick through
' myFormParameterStrA, which the caller reads after ShowDialog returns. TxtTotalstquan is kept
' equal to TxtStquan plus the Roomstquan grid summary whenever either side changes.
Imports System.Data.OleDb
Imports System.IO

Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Controls

Partial Public Class Frm_stcode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites the existing record for TxtStcode and never creates one: if no Stcodehead row
    ''' matches, it stops before any write. It returns silently when mCanedit is False, and warns
    ''' and returns when TxtStcode or TxtStcount is empty or the user answers No to the
    ''' confirmation.
    ''' </summary>
    Private Sub EditData()
        Dim mySql As String
        Dim dtrRec As OleDbDataReader
        Dim cmdCommon As New OleDbCommand
        Dim trnA As OleDbTransaction
        Dim I As Integer

        If (mCanedit = False) Then Exit Sub
        If (TxtStcode.Text.Length = 0) Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If (TxtStcount.Text.Length = 0) Then
            MessageBox.Show("ไม่มีการป้อนหน่วยนับหลักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            ' myConn is shared by the form's routines, so it is closed if it was left open and
            ' then reopened with myStrConn, starting from a known state.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Every command below is enlisted in this ReadCommitted transaction, so the head
            ' update and the detail and room replacement commit or roll back together.
            trnA = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '---Head---
            mySql = "Select * From Stcodehead Where Stcode=?"
            ' OleDb binds ? placeholders by position, not by name, so parameters must be added in
            ' the same order as the ? marks appear in the SQL; the @ names are only labels.
            cmdCommon.Parameters.Clear()
            cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                dtrRec = .ExecuteReader
            End With
            ' Read moves onto the first row and HasRows reports whether the query returned any, so
            ' a missing code is caught before anything is written.
            dtrRec.Read()
            If (dtrRec.HasRows = False) Then
                ' When the code is not on file, the form title is set through SetMode with "Add"
                ' before the warning is shown.
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Leaving here skips Commit, but the Finally block still runs and closes the
                ' connection.
                Exit Sub
            End If
            ' The reader has to be closed before the next command runs on the same connection.
            dtrRec.Close()

            ' The Update sets fifteen columns from the form controls. Stcode is appended last in
            ' the WHERE clause, so its parameter must be added sixteenth.
            mySql = "Update Stcodehead Set "
            cmdCommon.Parameters.Clear()
            mySql &= "Stdes=?,"
            cmdCommon.Parameters.AddWithValue("@Stdes", TxtStdes.Text)
            mySql &= "Stname=?,"
            cmdCommon.Parameters.AddWithValue("@Stname", TxtStname.Text)
            mySql &= "Stgroupcode=?,"
            cmdCommon.Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
            mySql &= "Minquan=?,"
            cmdCommon.Parameters.AddWithValue("@Minquan", TxtMinquan.Value)
            mySql &= "Maxquan=?,"
            cmdCommon.Parameters.AddWithValue("@Maxquan", TxtMaxquan.Value)
            mySql &= "Cuttype=?,"
            ' Only the first character of the combo text is stored. For a combo text such as "A -
            ' item" the column gets "A"; Costtype below works the same way.
            cmdCommon.Parameters.AddWithValue("@Cuttype", Mid(ComboCuttype.Text, 1, 1))
            mySql &= "Costtype=?,"
            cmdCommon.Parameters.AddWithValue("@Costtype", Mid(ComboCosttype.Text, 1, 1))
            mySql &= "Stdcost=?,"
            cmdCommon.Parameters.AddWithValue("@Stdcost", TxtStdcost.Value)
            mySql &= "Stquan=?,"
            cmdCommon.Parameters.AddWithValue("@Stquan", TxtStquan.Value)
            mySql &= "Stcount=?,"
            cmdCommon.Parameters.AddWithValue("@Stcount", TxtStcount.Text)
            mySql &= "Expdate=?,"
            cmdCommon.Parameters.AddWithValue("@Expdate", TxtExpdate.Value)
            mySql &= "Stcomments=?,"
            cmdCommon.Parameters.AddWithValue("@Stcomments", TxtStcomments.Text)
            mySql &= "Stpictpath=?, "
            cmdCommon.Parameters.AddWithValue("@Stpictpath", TxtStpictpath.Text)
            mySql &= "Totalstquan=?,"
            cmdCommon.Parameters.AddWithValue("@Totalstquan", TxtTotalstquan.Value)
            mySql &= "Incomecode=? "
            cmdCommon.Parameters.AddWithValue("@Incomecode", TxtIncomecode.Text)

            mySql &= "Where Stcode=?"
            cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                .ExecuteNonQuery()
            End With

            '---- Detail -----
            mySql = "Delete From Stcodedetail "
            ' Detail rows are replaced, not merged. All existing Stcodedetail rows for the code
            ' are deleted, then the grid's rows are inserted afresh inside the same transaction.
            mySql &= "Where Stcode=?"
            cmdCommon.Parameters.Clear()
            cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                .ExecuteNonQuery()
            End With

            ' The loop reads values with GetFocusedRowCellValue, so it walks the grid by moving
            ' the focus. MoveFirst must come first, and MoveNext must run on every pass, including
            ' skipped rows, for RowCount passes to visit each row once.
            GridView.MoveFirst()
            For I = 0 To GridView.RowCount - 1
                ' Rows whose Usecount is empty are skipped and not saved.
                If (GridView.GetFocusedRowCellValue("Usecount").ToString.Length > 0) Then

                    mySql = "Insert Into Stcodedetail(Stcode,Stitem,Usecount,Stcut,PriceA,PriceB,PriceC,PriceD,PriceE)"
                    cmdCommon.Parameters.Clear()
                    mySql &= " Values (?,"
                    cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
                    mySql &= "?,"
                    ' Stitem goes through ToString and CInt, so an empty or non-integer cell
                    ' throws, and the whole save rolls back.
                    cmdCommon.Parameters.AddWithValue("@Stitem", CInt(GridView.GetFocusedRowCellValue("Stitem").ToString))
                    ' Item 1 takes its values from the head rather than the grid: Usecount is
                    ' TxtStcount and Stcut is fixed at 1. Every other item takes both values from
                    ' its grid cells.
                    If (CInt(GridView.GetFocusedRowCellValue("Stitem").ToString) = 1) Then
                        mySql &= "?,"
                        cmdCommon.Parameters.AddWithValue("@Usecount", TxtStcount.Text)
                        mySql &= "?,"
                        cmdCommon.Parameters.AddWithValue("@Stcut", 1)
                    Else
                        mySql &= "?,"
                        cmdCommon.Parameters.AddWithValue("@Usecount", GridView.GetFocusedRowCellValue("Usecount").ToString)
                        mySql &= "?,"
                        cmdCommon.Parameters.AddWithValue("@Stcut", CDec(GridView.GetFocusedRowCellValue("Stcut").ToString))
                    End If

                    mySql &= "?,"
                    ' Each price cell is converted to text and then to Decimal with CDec. An empty
                    ' or non-numeric price therefore raises an exception that rolls back the head
                    ' update as well.
                    cmdCommon.Parameters.AddWithValue("@PriceA", CDec(GridView.GetFocusedRowCellValue("PriceA").ToString))
                    mySql &= "?,"
                    cmdCommon.Parameters.AddWithValue("@PriceB", CDec(GridView.GetFocusedRowCellValue("PriceB").ToString))
                    mySql &= "?,"
                    cmdCommon.Parameters.AddWithValue("@PriceC", CDec(GridView.GetFocusedRowCellValue("PriceC").ToString))
                    mySql &= "?,"
                    cmdCommon.Parameters.AddWithValue("@PriceD", CDec(GridView.GetFocusedRowCellValue("PriceD").ToString))
                    mySql &= "?)"
                    cmdCommon.Parameters.AddWithValue("@PriceE", CDec(GridView.GetFocusedRowCellValue("PriceE").ToString))
                    With cmdCommon
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = trnA
                        .ExecuteNonQuery()
                    End With
                End If

                GridView.MoveNext()
            Next

            '---Room---
            mySql = "Delete From Stcoderoom "
            ' Room rows follow the same delete-then-reinsert pattern. A grid row whose Roomcode is
            ' empty, such as a fresh row from BtnAddItemRoomcode, is not saved.
            mySql &= "Where Stcode=?"
            cmdCommon.Parameters.Clear()
            cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                .ExecuteNonQuery()
            End With

            GridViewRoomstock.MoveFirst()
            For I = 0 To GridViewRoomstock.RowCount - 1
                If (GridViewRoomstock.GetFocusedRowCellValue("Roomcode").ToString.Length > 0) Then
                    mySql = "Insert Into Stcoderoom(Stcode,Roomcode,Roomstquan)"
                    cmdCommon.Parameters.Clear()
                    mySql &= " Values (?,"
                    cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
                    mySql &= "?,"
                    cmdCommon.Parameters.AddWithValue("@Roomcode", GridViewRoomstock.GetFocusedRowCellValue("Roomcode").ToString)
                    mySql &= "?)"
                    ' Roomstquan is passed as the raw cell value without conversion, unlike the
                    ' detail prices.
                    cmdCommon.Parameters.AddWithValue("@Roomstquan", GridViewRoomstock.GetFocusedRowCellValue("Roomstquan"))
                    With cmdCommon
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = trnA
                        .ExecuteNonQuery()
                    End With

                End If
                GridViewRoomstock.MoveNext()
            Next
            ' Commit is reached only after every head, detail and room command has succeeded.
            trnA.Commit()

            GridView.MoveFirst()
            ' The form is cleared after a save only when myClearText holds "Y"; otherwise the
            ' edited values stay on screen.
            If (myClearText = "Y") Then
                ClearText()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback sits in its own Try because trnA is still Nothing when the failure came
            ' before BeginTransaction; the error that call raises is ignored.
            Try
                trnA.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub


    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the head, detail and room rows for TxtStcode in one transaction. It first requires
    ''' mCandelete, a non-empty code, a Yes answer and an existing head row.
    ''' </summary>
    Private Sub DeleteData()
        Dim mySql As String
        Dim dtrRec As OleDbDataReader
        Dim cmdCommon As New OleDbCommand
        Dim trnA As OleDbTransaction

        If (mCandelete = False) Then Exit Sub
        If (TxtStcode.Text.Length = 0) Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            trnA = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            '---Head---
            mySql = "Select * From Stcodehead Where Stcode=?"
            cmdCommon.Parameters.Clear()
            cmdCommon.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                dtrRec = .ExecuteReader
            End With
            dtrRec.Read()
            If (dtrRec.HasRows = False) Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            dtrRec.Close()

            ' Parameters are not cleared after the lookup, so the single @Stcode parameter added
            ' for the Select is reused by all three Delete statements, each of which has exactly
            ' one ?.
            mySql = "Delete From Stcodehead "
            mySql &= "Where Stcode=?"
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                .ExecuteNonQuery()
            End With

            '---- Detail -----
            mySql = "Delete From Stcodedetail "
            mySql &= "Where Stcode=?"
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                .ExecuteNonQuery()
            End With

            '---Room---
            mySql = "Delete From Stcoderoom "
            mySql &= "Where Stcode=?"
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = trnA
                .ExecuteNonQuery()
            End With

            ' ClearText runs only after a successful commit; when the delete fails, the form keeps
            ' its values.
            trnA.Commit()
            Call ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                trnA.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' ShowStcode is called with the current code after PrintData returns, whether or not a report
    ''' was shown, whenever TxtStcode is non-empty.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
        If (TxtStcode.Text.Length > 0) Then ShowStcode(TxtStcode.Text)
    End Sub
    ''' <summary>
    ''' Fills one DataSet with three tables filtered by TxtStcode and hands it to the Stimulsoft
    ''' report Rep_stcode.mrt for preview. It returns at once when mCanprint is False.
    ''' </summary>
    Private Sub PrintData()
        Dim mySql As String
        Dim dadCommon As OleDbDataAdapter
        Dim dtsCommon As DataSet
        Dim cPath As String

        If (mCanprint = False) Then Exit Sub

        Dim myReport As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '---Head----
            mySql = "Select *  From Stcodehead Where Stcode=? "
            ' Each new adapter adds its table to the same dtsCommon. The name passed to Fill
            ' becomes the DataTable name that RegData registers with the report.
            dadCommon = New OleDbDataAdapter(mySql, myConn)
            dadCommon.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            dtsCommon = New DataSet
            dadCommon.Fill(dtsCommon, "Stcodehead")

            '---Detail----
            mySql = "Select * From Stcodedetail Where Stcode=? "
            dadCommon = New OleDbDataAdapter(mySql, myConn)
            dadCommon.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            dadCommon.Fill(dtsCommon, "Stcodedetail")

            '---Room----
            mySql = "Select * From View_stcoderoom  Where Stcode=? "
            dadCommon = New OleDbDataAdapter(mySql, myConn)
            dadCommon.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            dadCommon.Fill(dtsCommon, "View_stcoderoom")

            ' Only the head table is checked. With no head row the user is warned and no report is
            ' shown, even if detail or room rows exist.
            If (dtsCommon.Tables("Stcodehead").Rows.Count = 0) Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myConn.Close()
                Exit Sub
            End If

            ' The report file is looked up in the folder held by myReportPath.
            cPath = myReportPath & "\Rep_stcode.mrt"

            With myReport
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(cPath)
                ' The report is compiled first, then the Companyname and Printname variables are
                ' filled from myCompanyName and myUserName. RegData supplies the data before Show
                ' opens the preview.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                .RegData(dtsCommon)
                .Show()
            End With
            myConn.Close()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Loads the same three tables as PrintData and opens Rep_stcode.mrt in the Stimulsoft designer
    ''' with that data registered. There is no empty-record check, no compile step and no variable
    ''' assignment, so the designer opens even when TxtStcode matches nothing. It returns at once
    ''' when mCandesign is False.
    ''' </summary>
    Private Sub DesignReport()
        Dim mySql As String
        Dim dadCommon As OleDbDataAdapter
        Dim dtsCommon As DataSet
        Dim cPath As String

        If (mCandesign = False) Then Exit Sub
        Dim myReport As New Stimulsoft.Report.StiReport

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '---Head----
            mySql = "Select *  From Stcodehead Where Stcode=? "
            dadCommon = New OleDbDataAdapter(mySql, myConn)
            dadCommon.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            dtsCommon = New DataSet
            dadCommon.Fill(dtsCommon, "Stcodehead")

            '---Detail----
            mySql = "Select * From Stcodedetail Where Stcode=? "
            dadCommon = New OleDbDataAdapter(mySql, myConn)
            dadCommon.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            dadCommon.Fill(dtsCommon, "Stcodedetail")

            '---Room----
            mySql = "Select * From View_stcoderoom  Where Stcode=? "
            dadCommon = New OleDbDataAdapter(mySql, myConn)
            dadCommon.SelectCommand.Parameters.AddWithValue("@Stcode", TxtStcode.Text)
            dadCommon.Fill(dtsCommon, "View_stcoderoom")

            cPath = myReportPath & "\Rep_stcode.mrt"

            With myReport
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(cPath)
                .RegData(dtsCommon)
                .Design()
            End With
            myConn.Close()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a one-table DataSet named Images, with a String column Code and a Byte[] column
    ''' Picture, holding the picture file named in TxtStpictpath. When that path is non-empty, any
    ''' image already in Picture is disposed and cleared first. The schema is written to
    ''' ShowImage.xsd in the application folder on every call. The table is returned with no rows
    ''' when the file does not exist.
    ''' </summary>
    Public Function ShowdataPicture() As DataSet
        Dim dtsData As DataSet
        Dim dtbImages As DataTable
        If (TxtStpictpath.TextLength > 0) Then
            If Not (Picture.Image Is Nothing) Then
                Picture.Image.Dispose()
                Picture.Image = Nothing
            End If
        End If
        dtsData = New DataSet
        dtsData.Tables.Add("Images")
        dtsData.Tables(0).Columns.Add("Code", Type.GetType("System.String"))
        dtsData.Tables(0).Columns.Add("Picture", Type.GetType("System.Byte[]"))
        dtsData.WriteXmlSchema(Application.StartupPath & "\ShowImage.xsd")
        If File.Exists(TxtStpictpath.Text) Then
            dtbImages = dtsData.Tables(0)
            AddImageRow(dtbImages, "01", TxtStpictpath.Text)
        End If
        Return (dtsData)
    End Function

    ''' <summary>
    ''' Reads the whole file into one Byte array and adds one row, with Setcode in column 0 and the
    ''' bytes in column 1, matching the column order built by ShowdataPicture. FileShare.ReadWrite
    ''' lets the file be opened even while another handle has it open for writing.
    ''' </summary>
    Private Sub AddImageRow(ByRef tbl As DataTable, ByVal Setcode As String, ByVal filename As String)
        Dim fs As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
        Dim br As New BinaryReader(fs)
        Dim row As DataRow = tbl.NewRow()
        row(0) = Setcode
        row(1) = br.ReadBytes(CInt(br.BaseStream.Length))
        tbl.Rows.Add(row)
        br = Nothing
        fs.Close()
        fs = Nothing
    End Sub

    ''' <summary>
    ''' The seek dialog is modal. After it closes, the value in myFormParameterStrA is checked
    ''' against Stgroupcode, and TxtStgroupcode changes only if a matching row exists.
    ''' </summary>
    Private Sub BtnSeekgroupcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekgroupcode.Click
        Dim frmSeek As New Frm_seekstgroupcode
        frmSeek.Location = New Point(159, 101)
        frmSeek.ShowDialog(Me)
        Call ShowStgroupcode(myFormParameterStrA)
        TxtStgroupcode.Focus()
    End Sub
    Private Sub ShowStgroupcode(ByVal SeekCode As String)
        Dim mySql As String
        Dim dtrRec As OleDbDataReader
        Dim cmdCommon As New OleDbCommand

        Try
            ' An empty SeekCode returns before the connection is touched. A code with no
            ' Stgroupcode row leaves TxtStgroupcode as it was.
            If (SeekCode.Length = 0) Then
                Exit Sub
            End If
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Stgroupcode Where Stgroupcode=?"
            cmdCommon.Parameters.AddWithValue("@Stgroupcode", SeekCode)
            With cmdCommon
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                dtrRec = .ExecuteReader
            End With
            dtrRec.Read()
            If (dtrRec.HasRows) Then
                ' The text box receives the code as stored in the table, not the value handed in.
                TxtStgroupcode.Text = CStr(dtrRec!Stgroupcode)
                ' The connection is closed here when a row was found, in the Else branch otherwise,
                ' or in the catch block.
                myConn.Close()
            Else
                dtrRec.Close()
                myConn.Close()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the group code, the income code pick is copied straight into TxtIncomecode without a
    ''' database check. The copy happens only when the dialog left a non-empty value.
    ''' </summary>
    Private Sub BtnSeekIncomecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekIncomecode.Click
        Dim frmSeek As New Frm_seekincomecode
        frmSeek.Location = New Point(159, 101)
        frmSeek.ShowDialog(Me)
        If (myFormParameterStrA.Length > 0) Then TxtIncomecode.Text = myFormParameterStrA
        TxtIncomecode.Focus()
    End Sub

    ''' <summary>
    ''' While the room grid has focus, the form's KeyPreview is off, so key presses reach the grid
    ''' without the form's key handlers seeing them first. The LostFocus handler below turns it back
    ''' on.
    ''' </summary>
    Private Sub GridViewRoomstock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRoomstock.GotFocus
        KeyPreview = False
    End Sub
    Private Sub GridViewRoomstock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRoomstock.LostFocus
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Fills Roomcode of the focused room row from the pick left in myFormParameterStrA. An empty
    ''' pick leaves the cell unchanged.
    ''' </summary>
    Private Sub RpRoomcode_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpRoomcode.ButtonClick
        Dim frmSeek As New Frm_seekroomcode
        frmSeek.Location = New Point(159, 101)
        frmSeek.ShowDialog(Me)
        If (myFormParameterStrA.Length > 0) Then
            GridViewRoomstock.SetFocusedRowCellValue(GridViewRoomstock.Columns("Roomcode"), myFormParameterStrA)

        End If
    End Sub

    ''' <summary>
    ''' A new row starts with an empty Roomcode and a quantity of 0. If Roomcode stays empty,
    ''' EditData does not save the row.
    ''' </summary>
    Private Sub BtnAddItemRoomcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddItemRoomcode.Click
        GridViewRoomstock.AddNewRow()
        GridViewRoomstock.SetFocusedRowCellValue(GridViewRoomstock.Columns("Roomcode"), "")
        GridViewRoomstock.SetFocusedRowCellValue(GridViewRoomstock.Columns("Roomstquan"), 0)

    End Sub

    ''' <summary>
    ''' After the focused row is removed, the summary is refreshed before it is read, so
    ''' TxtTotalstquan becomes TxtStquan plus the remaining room quantities. For example, TxtStquan
    ''' 10 with rooms of 3 and 5 gives 18, and removing the 5 row gives 13.
    ''' </summary>
    Private Sub BtnRemoveRoomcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveRoomcode.Click
        GridViewRoomstock.DeleteRow(GridViewRoomstock.FocusedRowHandle)
        GridViewRoomstock.UpdateTotalSummary()
        Dim tRoomstquan As Decimal = CDec(Me.Roomstquan.SummaryItem.SummaryValue)
        Me.TxtTotalstquan.Value = TxtStquan.Value + tRoomstquan
    End Sub

    ''' <summary>
    ''' Recalculates the total only while mChkLoop is True, and only for edits in the Roomstquan
    ''' column. UpdateTotalSummary refreshes the summary before its value is read.
    ''' </summary>
    Private Sub GridViewRoomstock_CellValueChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewRoomstock.CellValueChanged
        If (mChkLoop = True) Then
            If (e.Column.Name = "Roomstquan") Then
                GridViewRoomstock.UpdateTotalSummary()
                Dim tRoomstquan As Decimal = CDec(Me.Roomstquan.SummaryItem.SummaryValue)
                Me.TxtTotalstquan.Value = TxtStquan.Value + tRoomstquan
            End If
        End If

    End Sub

    ''' <summary>
    ''' Leaving TxtStquan recomputes the same total, so a change to the head quantity shows up
    ''' without any grid edit.
    ''' </summary>
    Private Sub TxtStquan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStquan.Leave
        GridViewRoomstock.UpdateTotalSummary()
        Dim tRoomstquan As Decimal = CDec(Me.Roomstquan.SummaryItem.SummaryValue)
        Me.TxtTotalstquan.Value = TxtStquan.Value + tRoomstquan
    End Sub

End Class
