Imports System.data.oledb
Imports stimulsoft.report
''' <summary>
''' Maintains records of the Personcode table with one shared connection, myConn. Each database
''' method closes myConn, opens it fresh and closes it again when done. Whether a save adds or edits
''' is decided by a mode kept in the form title. ShowPersoncode sets it to edit when a code is
''' found, and ClearText sets it back to add.
''' </summary>
Public Class Frm_personcode
    ''' <summary>
    ''' The six permission flags start as True. If CleckPermission finds no Permission row for the
    ''' user and this form, every action stays allowed.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the title as the form loaded it, so SetMode always builds the Add or Edit title from
    ''' this base and not from a title that already carries a mode.
    ''' </summary>
    Private mFormtext As String = ""
    Private Sub Frm_personcode_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' The base title must be captured before ClearText runs, because ClearText is the first
        ' call that rewrites Me.Text through SetMode.
        mFormtext = Me.Text
        ' ตรวจสอบสิทธิ์
        CleckPermission()
        ' ล้างข้อความ
        ClearText()
    End Sub
    Private Sub Frm_personcode_KeyDown(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward by sending Tab. Up sends Shift+Tab, since "+" means
        ' Shift in SendKeys. The function keys run the same methods as the toolbar buttons, so
        ' each key passes through the same permission checks.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 passes the current title to SwitchMode and keeps the result. The mode it returns
            ' decides whether the next save adds or edits.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub
    Private Sub Frm_personcode_KeyPress(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles Me.KeyPress
        ' Marking the Enter character as handled keeps it from reaching the focused control after
        ' KeyDown has already turned Enter into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        TxtPersoncode.Text = ""
        TxtPersontitle.Text = ""
        TxtPersonname.Text = ""
        TxtPasswords.Text = ""
        ' The user flag defaults to "N" for a new record.
        ComboPrguser.Text = "N"
        ' Clearing always returns the form to add mode, so the next save inserts unless a code is
        ' loaded again.
        Me.Text = SetMode(mFormtext, "Add")
        TxtPersoncode.Focus()
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    Private Sub SaveData()
        ' Save goes ahead if either right is granted. AddData and EditData each check their own
        ' flag again, because one of the two may still be False here.
        If mCanadd = False And mCanedit = False Then
            Exit Sub
        End If
        ' ChkMode reads the mode from the title. Only "A" inserts. Any other result updates the
        ' existing record.
        If ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub
    Private Sub AddData()
        Dim mySql As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDataReader As OleDb.OleDbDataReader
        Dim myTransaction As OleDb.OleDbTransaction

        ' Repeats the add-right check, because SaveData lets the call through when only the edit
        ' right is granted.
        If mCanadd = False Then
            Exit Sub
        End If

        ' ตรวจสอบความถูกต้อง
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' สอบถามการบันทึก
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", _
                           "Message", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            ' เปิดการเชื่อมข้อมูล
            With myConn
                ' ConnectionString can only be changed while the connection is closed, so an open
                ' connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' เริ่มต้น Transaction
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' ตรวจสอบรหัสซ้ำ
            mySql = "Select * From Personcode " & _
                    "Where Personcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Connection = myConn
                .Transaction = myTransaction
                myDataReader = .ExecuteReader
            End With
            ' Read moves to the first row, if there is one. HasRows then shows whether any record
            ' already uses this code.
            myDataReader.Read()
            If myDataReader.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", _
                                "Message", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
                myDataReader.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection can run the insert, because an
            ' OleDb connection allows only one open reader at a time.
            myDataReader.Close()

            ' บันทึกข้อมูล
            mySql = "Insert Into Personcode (Personcode,Persontitle,Personname,Passwords,Prguser)"

            mySql = mySql & " Values (?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?,"
            mySql = mySql & "?)"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                ' OleDb binds "?" markers by position, not by name. These five values must stay in
                ' the same order as the column list in the Insert.
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                ' Only the first character of the combo text is stored, e.g. a text of "Yes" is
                ' saved as "Y".
                .Parameters.AddWithValue("@Prguser", Mid(ComboPrguser.Text, 1, 1))
                .Connection = myConn
                .Transaction = myTransaction
                .ExecuteNonQuery()
            End With

            ' จบการบันทึก
            myTransaction.Commit()
            ' When myClearText is not "Y", the saved values stay on screen and the form stays in
            ' add mode. Pressing F2 again then fails the duplicate check instead of updating the
            ' record.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Try
                ' The inner Try swallows a failed Rollback. This covers an error that came before
                ' BeginTransaction, when myTransaction was never assigned.
                myTransaction.Rollback()
            Catch
            End Try
        Finally
            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        End Try
    End Sub
    Private Sub TxtPersoncode_Leave(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles TxtPersoncode.Leave
        ' An empty code is not looked up. A code with no stored record leaves the form and its
        ' mode as they are. A code that is found loads the record and switches the form to edit
        ' mode.
        If TxtPersoncode.Text.Length > 0 Then
            ShowPersoncode(TxtPersoncode.Text)
        End If

    End Sub
    Private Sub BtnSeek_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myFormSeek As New Frm_seekpersoncode

        myFormSeek.Location = New Point(159, 101)
        myFormSeek.ShowDialog(Me)
        ' The lookup dialog returns its choice in myFormParameterStrA. An empty value means
        ' nothing was chosen, and ShowPersoncode then returns at once.
        ShowPersoncode(myFormParameterStrA)
    End Sub
    Private Sub ShowPersoncode(ByVal SeekCode As String)
        Dim mySql As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDataReader As OleDb.OleDbDataReader

        Try
            ' ตรวจสอบความถูกต้อง
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            ' เปิดการเชื่อมข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' เรียกดูข้อมูล
            mySql = "Select * From Personcode Where Personcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.AddWithValue("@Personcode", SeekCode)
                .Connection = myConn
                myDataReader = .ExecuteReader
            End With
            ' Only the first matching record is used. A DBNull in any of the five columns cannot
            ' be converted to text, so it throws and is reported by the Catch.
            myDataReader.Read()
            If myDataReader.HasRows = True Then
                ' The mode changes to edit before the fields are filled. If a field assignment
                ' then throws, the form is left in edit mode.
                Me.Text = SetMode(mFormtext, "Edit")
                TxtPersoncode.Text = myDataReader.Item("Personcode")
                TxtPersontitle.Text = myDataReader.Item("Persontitle")
                TxtPersonname.Text = myDataReader.Item("Personname")
                TxtPasswords.Text = myDataReader.Item("Passwords")
                ComboPrguser.Text = myDataReader.Item("Prguser")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub EditData()
        Dim mySql As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDataReader As OleDb.OleDbDataReader
        Dim myTransaction As OleDb.OleDbTransaction

        ' ตรวจสอบสิทธิการแก้ไข
        If mCanedit = False Then
            Exit Sub
        End If

        ' ตรวจสอบความถูกต้อง
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' สอบถามการแก้ไข
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", _
                           "Message", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            ' เปิดการเชื่อมข้อมูล
            With myConn
                ' The same close, set, open sequence as in AddData, so ConnectionString is never
                ' changed on an open connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' เริ่มต้น Transaction
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' ตรวจสอบข้อมูลที่แก้ไข
            mySql = "Select * From Personcode " & _
                    "Where Personcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Connection = myConn
                .Transaction = myTransaction
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            ' If the record was deleted after it was loaded, the form falls back to add mode. The
            ' next save then inserts the code as a new record.
            If myDataReader.HasRows = False Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", _
                                "Message", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
                myDataReader.Close()
                myConn.Close()
                Exit Sub
            End If
            myDataReader.Close()

            ' แก้ไขข้อมูล
            mySql = "Update Personcode Set "
            mySql = mySql & "Persontitle=?, "
            mySql = mySql & "Personname=?, "
            mySql = mySql & "Passwords=?, "
            mySql = mySql & "Prguser=? "
            mySql = mySql & "Where Personcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                ' The parameter order matches the "?" order in the statement. The four Set values
                ' come first and Personcode comes last for the Where clause.
                .Parameters.AddWithValue("@Persontitle", TxtPersontitle.Text)
                .Parameters.AddWithValue("@Personname", TxtPersonname.Text)
                .Parameters.AddWithValue("@Passwords", TxtPasswords.Text)
                .Parameters.AddWithValue("@Prguser", Mid(ComboPrguser.Text, 1, 1))
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Connection = myConn
                .Transaction = myTransaction
                .ExecuteNonQuery()
            End With

            ' จบการแก้ไข
            myTransaction.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Try
                myTransaction.Rollback()
            Catch
            End Try
        Finally
            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub
    ''' <summary>
    ''' There is no existence check, so a code with no stored record deletes nothing, yet still
    ''' commits and clears the form.
    ''' </summary>
    Private Sub DeleteData()
        Dim mySql As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myTransaction As OleDb.OleDbTransaction

        ' ตรวจสอบสิทธิการลบ
        If mCandelete = False Then
            Exit Sub
        End If

        ' ตรวจสอบความถูกต้อง
        If TxtPersoncode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' สอบถามการลบ
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", _
                           "Message", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        Try
            ' เปิดการเชื่อมข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' เริ่มต้น Transaction
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' ลบข้อมูล
            mySql = "Delete From Personcode "
            mySql = mySql & "Where Personcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                ' This command is new in this method, so no parameter needs clearing before the
                ' only one is added.
                .Parameters.AddWithValue("@Personcode", TxtPersoncode.Text)
                .Connection = myConn
                .Transaction = myTransaction
                .ExecuteNonQuery()
            End With

            ' จบการลบ
            myTransaction.Commit()
            ' Unlike add and edit, delete always clears the form, whatever the value of
            ' myClearText.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            Try
                myTransaction.Rollback()
            Catch
            End Try
        Finally
            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Fills a DataSet from Personcode, in code order and without the Passwords column, then passes
    ''' it to the report stored in Rep_personcode.mrt under myReportPath.
    ''' </summary>
    Private Sub PrintData()
        Dim mySql As String
        Dim myDataAdapter As OleDb.OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim ReportFile As String

        If mCanprint = False Then
            Exit Sub
        End If

        Dim myReport As New StiReport

        Try
            ' Cursor
            Cursor.Current = Cursors.WaitCursor

            ' เรียกดูข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' ตรวจสอบข้อมูล
            mySql = "Select Personcode,Persontitle,Personname,Prguser From Personcode Order By Personcode"
            myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Personcode")
            ' An empty table stops here with a message, so the report never opens with no data.
            If myDataSet.Tables("Personcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", _
                                "Message", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            ' พิมพ์รายงาน
            ReportFile = myReportPath & "\Rep_personcode.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(ReportFile)
            ' The two report variables are set after Compile, on the compiled report. The dataset
            ' is registered under the table name "Personcode" used by Fill.
            myReport.Compile()
            myReport.Item("Companyname") = myCompanyName
            myReport.Item("Printname") = myUserName
            myReport.RegData(myDataSet)
            myReport.Show()

            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
        Finally
            ' The wait cursor is reset in Finally, so it is cleared on success, on failure and on
            ' the early exit for an empty table.
            Cursor.Current = Cursors.Default
            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the same report and data in the designer. Unlike PrintData, it does not check for rows
    ''' and does not compile, so the designer opens even when the table is empty.
    ''' </summary>
    Private Sub DesignReport()
        Dim mySql As String
        Dim myDataAdapter As OleDb.OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim ReportFile As String

        If mCandesign = False Then
            Exit Sub
        End If

        Dim myReport As New StiReport

        Try
            ' Cursor
            Cursor.Current = Cursors.WaitCursor

            ' เรียกดูข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' เรียกดูข้อมูล
            mySql = "Select Personcode,Persontitle,Personname,Prguser From Personcode Order By Personcode"
            myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Personcode")

            ' ออกแบบรายงาน
            ReportFile = myReportPath & "\Rep_personcode.mrt"
            myReport.ScriptLanguage = StiReportLanguageType.VB
            myReport.Load(ReportFile)
            myReport.RegData(myDataSet)
            myReport.Design()
            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' ปิดการเชื่อมข้อมูล
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Permission row that matches the current user code and this form's Name, then
    ''' copies its six flags into the fields. If no row exists, the flags keep their True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySql As String
        Dim myCommand As New OleDb.OleDbCommand
        Dim myDataReader As OleDb.OleDbDataReader
        ' Permissions are keyed by the form's Name, not by its title, so changing the mode in the
        ' title does not affect the lookup.
        Dim myFormName As String = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Permission Where Personcode=? "
            mySql = mySql & "And Formname=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                ' Concatenating with "" turns a myUserCode of Nothing into an empty string, so the
                ' parameter always has a value.
                .Parameters.AddWithValue("@Personcode", "" & myUserCode)
                .Parameters.AddWithValue("@Formname", myFormName)
                .Connection = myConn
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                mCanopen = myDataReader.Item("Canopen")
                mCanadd = myDataReader.Item("Canadd")
                mCanedit = myDataReader.Item("Canedit")
                mCandelete = myDataReader.Item("Candelete")
                mCanprint = myDataReader.Item("Canprint")
                mCandesign = myDataReader.Item("Candesign")

                ' Save is disabled only when both add and edit are denied, because the one Save
                ' button serves both modes.
                If mCanadd = False And mCanedit = False Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = False Then
                    ToolStripDel.Enabled = False
                End If
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                            "Message", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
End Class
