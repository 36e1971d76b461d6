''' <summary>
''' Maintains the Buildcode table, where each row pairs a code with a description, through one form
''' whose add, edit, delete, print and report-design actions can be reached from the toolbar or from
''' function keys F2 to F6. On load the form saves its base caption, reads the current user's
''' Permission row for this form into the flag fields, and then resets the inputs into add mode. The
''' mode lives in the caption: ClearText sets it to add, ShowBuildcode sets it to edit when a code
''' is found, and SaveData reads it back to choose between AddData and EditData. Every database
''' action closes and reopens the shared myConn from myStrConn, then closes it again before
''' returning. Writes run inside a read-committed transaction that is rolled back when an exception
''' is caught.
''' </summary>
Public Class Frm_buildcode
    ''' <summary>
    ''' The permission flags start as True, so every action stays allowed when no Permission row
    ''' matches the user and form, or when the lookup fails before a flag is assigned.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' The caption is captured once at load, so each SetMode call starts from the same original
    ''' caption rather than from the caption of the previous mode.
    ''' </summary>
    Dim mFormtext As String = ""
    Private Sub Frm_buildcode_Load(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        ' This must come before ClearText, because ClearText passes mFormtext to SetMode to build
        ' the add-mode caption.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub Frm_buildcode_KeyDown(ByVal sender As System.Object, _
 ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward with a simulated Tab, and Up moves it back with
        ' "+{Tab}", which SendKeys reads as Shift+Tab. These form-level keys only arrive while a
        ' child control has focus if the form's KeyPreview is on.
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
            ' F12 passes the caption through SwitchMode, and the returned text becomes the new
            ' caption, so it also decides the branch SaveData takes on the next save.
            Me.Text = myModule.SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_buildcode_KeyPress(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marking Enter as handled stops the focused control from also processing the carriage
        ' return after KeyDown has already moved focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' ClearText runs on load, on F4, from the toolbar, after every delete, and after add or edit
    ''' when myClearText is "Y".
    ''' </summary>
    Private Sub ClearText()
        TxtBuildcode.Text = ""
        TxtBuilddes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")

        TxtBuildcode.Focus()

    End Sub
    ''' <summary>
    ''' Reads at most one Permission row, the first one matching both the user code and this form's
    ''' Name, and disables the toolbar buttons the user may not use.
    ''' </summary>
    Private Sub CleckPermission()
        Dim Cmd As New OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        Dim Sql, FormName As String
        'ตรวจสอบสิทธิ์การใช้งาน

        FormName = Me.Name
        Try
            With myConn
                ' The connection is closed first because an OleDbConnection's ConnectionString
                ' cannot be changed while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ตรวจสอบสิทธิ์การใช้งาน

            Sql = "Select * From Permission Where Personcode=? "
            Sql &= "And Formname=?"
            ' OleDb ignores parameter names and fills the "?" placeholders by position, so
            ' Personcode must be added before Formname.
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", FormName)
                Rd = .ExecuteReader
            End With
            With Rd
                ' Only the first row read is used. A DBNull in any flag column makes CType throw,
                ' and the Catch below then leaves the remaining flags at their earlier values.
                .Read()
                If .HasRows Then
                    mCanopen = CType(Rd.Item("Canopen"), Boolean)

                    mCanadd = CType(Rd.Item("Canadd"), Boolean)
                    mCanedit = CType(Rd.Item("Canedit"), Boolean)
                    mCandelete = CType(Rd.Item("Candelete"), Boolean)
                    mCanprint = CType(Rd.Item("Canprint"), Boolean)
                    mCandesign = CType(Rd.Item("Candesign"), Boolean)


                    ' One Save button serves both adding and editing, so it is disabled only when
                    ' both rights are denied.
                    If (mCanadd = False And mCanedit = False) Then ToolStripSave.Enabled = False
                    If mCandelete = False Then ToolStripDel.Enabled = False
                    If mCanprint = False Then ToolStripPrint.Enabled = False
                    If mCandesign = False Then ToolStripDesign.Enabled = False
                    If mCanopen = False Then myConn.Close()

                End If 'ตรวจสอบสิทธิ์
            End With
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
             "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        SaveData()
    End Sub
    ''' <summary>
    ''' A ChkMode result of "A" means add mode, and any other result goes to EditData. Each target
    ''' method checks its own flag again, so an edit-only user in add mode gets no action and no
    ''' message.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then Exit Sub
        If myModule.ChkMode(Me.Text) = "A" Then
            AddData()
        Else
            EditData()
        End If
    End Sub

    Private Sub AddData()
        Dim Sql As String
        Dim trans As OleDb.OleDbTransaction
        Dim Cmd As New OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader

        If mCanadd = False Then Exit Sub
        If TxtBuildcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", _
           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The duplicate check and the insert share one transaction on the same connection.
            trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            'ตรวจสอบข้อมูลซ้ำ
            Sql = "Select * From Buildcode Where Buildcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                ' OleDb requires the command's Transaction to be set while the connection has a
                ' pending transaction, otherwise ExecuteReader throws.
                .Transaction = trans
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                Rd = .ExecuteReader
            End With
            With Rd
                .Read()
                ' For an existing code the method returns before the insert, without committing.
                ' Closing the connection ends the pending transaction.
                If .HasRows Then
                    MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Rd.Close()
                    myConn.Close()
                    Exit Sub
                End If
                Rd.Close()
            End With
            Sql = "Insert Into Buildcode (Buildcode,Builddes)"
            Sql &= " Values (?,"
            Sql &= "?)"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = trans
                ' Cmd still holds the @Buildcode parameter from the duplicate check, so without
                ' Clear the insert would receive three positional values. For code "B01" and
                ' description "Brick", it would get B01, B01, Brick.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                .Parameters.AddWithValue("@Builddes", TxtBuilddes.Text)
                .ExecuteNonQuery()
            End With
            trans.Commit()
            ' When myClearText is not "Y", the saved values and the add-mode caption remain.
            ' Pressing F2 again then reports the code as a duplicate instead of updating it.
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Any error from the rollback is swallowed, so the user sees only the original failure
            ' message.
            Try
                trans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving a non-empty code box looks the code up. A match fills the description and switches
    ''' to edit mode, and a miss leaves the boxes and caption as they were.
    ''' </summary>
    Private Sub TxtBuildcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuildcode.Leave
        If TxtBuildcode.Text.Length > 0 Then
            ShowBuildcode(TxtBuildcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' The seek dialog opens modally at a fixed screen position. Afterwards the shared
    ''' myFormParameterStrA is looked up, and an empty value stops inside ShowBuildcode without any
    ''' query.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Dim myfrm As New Frm_seekbuildcode
        myfrm.Location = New System.Drawing.Point(159, 101)
        myfrm.ShowDialog(Me)
        ShowBuildcode(myFormParameterStrA)
    End Sub
    Private Sub ShowBuildcode(ByVal SeekCode As String)
        Dim Sql As String
        Dim Cmd As New OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        Try
            ' An empty code returns before the connection is touched.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            Sql = "Select * From Buildcode Where Buildcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Buildcode", SeekCode)
                Rd = .ExecuteReader
            End With
            With Rd
                .Read()
                ' CStr on a DBNull description throws, which lands in the Catch with the caption
                ' already set to edit mode.
                If .HasRows Then
                    Me.Text = SetMode(mFormtext, "Edit")
                    TxtBuildcode.Text = CStr(Rd!Buildcode)
                    TxtBuilddes.Text = CStr(Rd!Builddes)
                End If
                Rd.Close()
                myConn.Close()
            End With

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' The code is looked up again inside the transaction. If it is gone, the caption returns to
    ''' add mode, so the next save inserts the row instead.
    ''' </summary>
    Private Sub EditData()
        Dim Sql As String
        Dim trans As OleDb.OleDbTransaction
        Dim Cmd As New OleDb.OleDbCommand
        Dim Rd As OleDb.OleDbDataReader
        If mCanedit = False Then Exit Sub
        If TxtBuildcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", _
           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Sql = "Select * From Buildcode Where Buildcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = trans
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                Rd = .ExecuteReader
            End With
            With Rd
                .Read()
                If Not .HasRows Then
                    Me.Text = SetMode(mFormtext, "Add")
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", "Message", _
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Rd.Close()
                    myConn.Close()
                    Exit Sub
                End If
                Rd.Close()
            End With
            ' The placeholders run Builddes first and Buildcode second, so the parameters below
            ' are added in that same order.
            Sql = "Update Buildcode Set "
            Sql &= "Builddes=? "
            Sql &= "Where Buildcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = trans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Builddes", TxtBuilddes.Text)
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                .ExecuteNonQuery()
            End With
            trans.Commit()
            If myClearText = "Y" Then
                ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                trans.Rollback()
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
    ''' There is no existence check. Deleting a code that matches no row affects zero rows, still
    ''' commits, and still clears the form.
    ''' </summary>
    Private Sub DeleteData()
        Dim Sql As String
        Dim trans As OleDb.OleDbTransaction
        Dim Cmd As New OleDb.OleDbCommand
        If mCandelete = False Then Exit Sub
        If TxtBuildcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", _
           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            trans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            Sql = "Delete From Buildcode "
            Sql &= "Where Buildcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = trans
                .Parameters.AddWithValue("@Buildcode", TxtBuildcode.Text)
                .ExecuteNonQuery()
            End With
            trans.Commit()
            ' The form is always cleared after a delete, regardless of myClearText, so the deleted
            ' code does not stay on screen in edit mode.
            ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                trans.Rollback()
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
    ''' Loads every Buildcode row, ordered by code, into a DataSet table named "Buildcode". The
    ''' report template reads that table after RegData.
    ''' </summary>
    Private Sub PrintData()
        Dim Sql, Rptfn As String
        Dim Da As OleDb.OleDbDataAdapter
        Dim Ds As DataSet
        Dim Rpt As Stimulsoft.Report.StiReport
        If mCanprint = False Then Exit Sub
        Rpt = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Buildcode Order By Buildcode"
            Da = New OleDb.OleDbDataAdapter(Sql, myConn)
            Ds = New DataSet
            Da.Fill(Ds, "Buildcode")
            ' An empty table gives an information message and no report. The template is never
            ' loaded in this case.
            If Ds.Tables("Buildcode").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            ' The template file is taken from the configured report folder and shared with
            ' DesignReport.
            Rptfn = myReportPath & "\" & "Rep_buildcode.mrt"
            Rpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Rpt.Load(Rptfn)
            ' Compile runs before the two indexer assignments, so Companyname and Printname are
            ' set on the compiled report rather than on the template.
            Rpt.Compile()

            Rpt("Companyname") = myCompanyName
            Rpt("Printname") = myUserName

            Rpt.RegData(Ds)
            Rpt.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally restores the cursor and closes the connection on every path. Closing an
            ' OleDbConnection that is already closed has no effect, so the earlier Close calls do
            ' no harm.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Uses the same query and template as PrintData but skips the empty-data check and the compile
    ''' step, then opens the Stimulsoft designer with the data registered.
    ''' </summary>
    Private Sub DesignReport()
        Dim Sql, Rptfn As String
        Dim Da As OleDb.OleDbDataAdapter
        Dim Ds As DataSet
        Dim Rpt As Stimulsoft.Report.StiReport
        If mCandesign = False Then Exit Sub
        Rpt = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            'Open Report Design
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Buildcode Order By Buildcode"
            Da = New OleDb.OleDbDataAdapter(Sql, myConn)
            Ds = New DataSet
            Da.Fill(Ds, "Buildcode")
            Rptfn = myReportPath & "\" & "Rep_buildcode.mrt"
            Rpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Rpt.Load(Rptfn)
            Rpt.RegData(Ds)
            Rpt.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' The wait cursor set above is reset here whether the designer opened or an error was
            ' shown.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
End Class
