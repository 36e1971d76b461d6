Imports System.Data
Imports System.Data.OleDb
Public Class Frm_opencode
    ''' <summary>
    ''' These six permission flags start True, so if CleckPermission finds no Permission row for the
    ''' user and form, every action stays allowed. Each data method checks its own flag, so keyboard
    ''' shortcuts are blocked even though they bypass the disabled toolbar buttons.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' This holds the form's original title. ClearText and the mode changes rebuild the window
    ''' title from it through SetMode, and that title is what ChkMode later reads to choose between
    ''' add and edit.
    ''' </summary>
    Private mFormtext As String = ""
    Private Sub Frm_opencode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' The original title has to be captured before ClearText runs, because ClearText builds
        ' the Add-mode title from mFormtext.
        mFormtext = Me.Text
        ''เช็คสิทธิ
        CleckPermission()
        ' The permission check runs first, so a save or delete triggered right after load already
        ' sees the restricted flags.
        ClearText()

    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. The function keys
    ''' map to the same methods as the toolbar buttons.
    ''' </summary>
    Private Sub Frm_opencode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}")
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}")
        If e.KeyCode = Keys.F2 Then SaveData()
        If e.KeyCode = Keys.F3 Then DeleteData()
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Me.Close()
        ' F12 replaces the title with the result of SwitchMode. Because the mode lives in the
        ' title, this changes whether the next F2 adds or edits.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub

    Private Sub Frm_opencode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ''เช็คการกด Enter
        If e.KeyChar = ChrW(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' This resets the form to a blank Add-mode entry and returns focus to the code box, ready for
    ''' a new record.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtOpencode.Text = ""
        Me.TxtOpendes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtOpencode.Focus()
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub

    Private Sub SaveData()
        ' Save is refused only when both add and edit are denied. With Canadd False and Canedit
        ' True, the save still gets here, but AddData exits silently when the title is in Add
        ' mode.
        If mCanadd = False And mCanedit = False Then Exit Sub
        ' Anything other than "A" from ChkMode goes to EditData, so a title that SetMode set to
        ' Edit, or one that SwitchMode changed, leads to an update.
        If ChkMode(Me.Text) = "A" Then AddData() Else EditData()
    End Sub

    Private Sub AddData()
        If mCanadd = False Then Exit Sub
        If Me.TxtOpencode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The user's confirmation is asked before any database work, so answering No leaves the
        ' connection untouched.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim mySQL As String
        Dim myTrans As OleDbTransaction = Nothing
        Dim MyCmd As New OleDbCommand
        Dim myDr As OleDbDataReader
        Try
            ' Every data method in this form reopens the connection myConn in the same way: close
            ' it if it is open, reset the connection string, then open it.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check and the insert both run inside this ReadCommitted transaction
            ' and share the same command object.
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ''----------------------
            mySQL = "Select * From Opencode Where Opencode=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                ' OleDb binds parameters to ? placeholders by position, so the order in which they
                ' are added is what counts, not the "@" names.
                .Parameters.AddWithValue("@Opencode", Me.TxtOpencode.Text)
                .Connection = myConn
                .Transaction = myTrans
                myDr = .ExecuteReader()
            End With
            myDr.Read()
            ' HasRows reports whether the query returned any row at all, whatever Read returned.
            ' So any existing row with this code blocks the insert with a duplicate warning.
            If myDr.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader must be closed before the same connection can run the INSERT.
            myDr.Close()
            ''----------------------
            mySQL = "Insert Into Opencode (Opencode,Opendes)"
            mySQL &= " Values (?,"
            mySQL &= "?)"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                ' The two values are added in the same order as the two ? placeholders in the
                ' VALUES list.
                .Parameters.AddWithValue("@Opencode", Me.TxtOpencode.Text)
                .Parameters.AddWithValue("@Opendes", Me.TxtOpendes.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' The fields are cleared only when myClearText is "Y". Otherwise the code stays on
            ' screen in Add mode: if "A01" was just saved and F2 is pressed again, AddData finds
            ' "A01" and shows the duplicate warning.
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                ' Rollback has its own Try because it can fail too, for example if the error
                ' happened before BeginTransaction set myTrans. Any failure from it is ignored
                ' after the error message has been shown.
                myTrans.Rollback()
            Catch

            End Try
        Finally
            ' The Finally block closes the connection on success, on error, and on the early Exit
            ' Sub after a duplicate.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the code box with text in it loads any matching record. When there is no match, the
    ''' description and the mode are left as they were.
    ''' </summary>
    Private Sub TxtArgroupcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOpencode.Leave
        If Me.TxtOpencode.Text.Length > 0 Then ShowOpencode(Me.TxtOpencode.Text)
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myFrmSeekOpencode As New Frm_seekopencode
        ' The search dialog gets a fixed Location before it is shown modally with this form as its
        ' owner.
        myFrmSeekOpencode.Location = New Point(159, 101)
        myFrmSeekOpencode.ShowDialog(Me)
        ' After the dialog closes, whatever code is left in myFormParameterStrA is looked up. An
        ' empty value makes ShowOpencode return without touching the form.
        ShowOpencode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' This looks up one code. When a row is found, it switches the title to Edit mode and fills
    ''' both text boxes from that row, so the next save runs EditData.
    ''' </summary>
    Private Sub ShowOpencode(ByVal SeekCode As String)
        Dim mySQL As String
        Dim MyCmd As New OleDbCommand
        Dim myDr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Opencode Where Opencode=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                .Parameters.AddWithValue("@Opencode", SeekCode)
                .Connection = myConn
                myDr = .ExecuteReader()
            End With
            myDr.Read()
            ' The title moves to Edit only when a row exists. If a record was loaded earlier and
            ' the user then types a code that does not exist, the title stays Edit, and EditData
            ' later turns it back to Add with a warning.
            If myDr.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit")
                Me.TxtOpencode.Text = myDr!Opencode
                Me.TxtOpendes.Text = myDr!Opendes
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' This updates only the description. Opencode acts as the key in the WHERE clause and is never
    ''' changed by this method.
    ''' </summary>
    Private Sub EditData()
        If mCanedit = False Then Exit Sub
        If Me.TxtOpencode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim mySQL As String
        Dim myTrans As OleDbTransaction = Nothing
        Dim MyCmd As New OleDbCommand
        Dim myDr As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ''----------------------
            mySQL = "Select * From Opencode Where Opencode=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                .Parameters.AddWithValue("@Opencode", Me.TxtOpencode.Text)
                .Connection = myConn
                .Transaction = myTrans
                myDr = .ExecuteReader()
            End With
            myDr.Read()
            ' When the code is not found, the title is switched back to Add, so the next save
            ' inserts the code as a new record.
            If myDr.HasRows = False Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDr.Close()
            ''----------------------
            mySQL = "Update Opencode Set "
            mySQL &= "Opendes=? "
            mySQL &= "Where Opencode=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                ' The parameters follow the order of the ? placeholders: Opendes first for SET,
                ' then Opencode for WHERE.
                .Parameters.AddWithValue("@Opendes", Me.TxtOpendes.Text)
                .Parameters.AddWithValue("@Opencode", Me.TxtOpencode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            If myClearText = "Y" Then ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

    ''' <summary>
    ''' This deletes by the code in the box after confirmation. No existence check is made, so a
    ''' code with no row deletes nothing, still commits, and clears the form without a message.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        If Me.TxtOpencode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim mySQL As String
        Dim myTrans As OleDbTransaction = Nothing
        Dim MyCmd As New OleDbCommand
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ''----------------------
            mySQL = "Delete From Opencode "
            mySQL &= "Where Opencode=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                .Parameters.AddWithValue("@Opencode", Me.TxtOpencode.Text)
                .Connection = myConn
                .Transaction = myTrans
                .ExecuteNonQuery()
            End With
            myTrans.Commit()
            ' Unlike add and edit, a delete always clears the form, whatever the value of
            ' myClearText.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTrans.Rollback()
            Catch

            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' This loads every Opencode row, sorted by code, into a DataSet table named "Opencode" and
    ''' shows the report template Rep_opencode.mrt from myReportPath filled with that data.
    ''' </summary>
    Private Sub PrintData()
        Try
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Dim myReport As New Stimulsoft.Report.StiReport
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySQL As String = "Select * From Opencode Order By Opencode"
            Dim myDA As New OleDbDataAdapter(mySQL, myConn)
            Dim myDS As New DataSet
            myDA.Fill(myDS, "Opencode")

            ' An empty table ends the method with an information message, so no report is loaded
            ' or compiled.
            If myDS.Tables("Opencode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            Dim DrpReportname As String = myReportPath & "\" & "Rep_opencode.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(DrpReportname)
            ' The company and user names are assigned to the report after Compile, on the compiled
            ' report. RegData then supplies the DataSet under its "Opencode" table name.
            myReport.Compile()
            myReport("Companyname") = myCompanyName
            myReport("Printname") = myUserName
            myReport.RegData(myDS)
            myReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The wait cursor set at the start is restored here on every path, including the early
            ' permission exit and errors.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' This opens the same template and data in the report designer, not the viewer. Unlike
    ''' PrintData, it does not stop when the table is empty, so the designer opens even when there
    ''' are no rows.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim myReport As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mySQL As String = "Select * From Opencode Order By Opencode"
            Dim myDA As New OleDbDataAdapter(mySQL, myConn)
            Dim myDS As New DataSet
            myDA.Fill(myDS, "Opencode")
            Dim DrpReportname As String = myReportPath & "\" & "Rep_opencode.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myReport.Load(DrpReportname)
            myReport.RegData(myDS)
            myReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' This reads the Permission row for the current user code and this form's Name. It copies each
    ''' column into the matching flag and disables the toolbar buttons for denied actions.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySQL As String
        Dim MyCmd As New OleDbCommand
        Dim MydataReader As OleDbDataReader
        Dim Frmname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL &= "And Formname=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Frmname)
                .Connection = myConn
                MydataReader = .ExecuteReader()
            End With
            MydataReader.Read()
            ' If there is no matching row, the flags keep their True defaults and every button
            ' stays enabled.
            If MydataReader.HasRows Then
                mCanopen = MydataReader!Canopen
                mCanadd = MydataReader!Canadd
                mCanedit = MydataReader!Canedit
                mCandelete = MydataReader!Candelete
                mCanprint = MydataReader!Canprint
                mCandesign = MydataReader!Candesign
                ' The Save button is disabled only when both add and edit are denied, which
                ' mirrors the test in SaveData.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            ''-----Permission
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

End Class
