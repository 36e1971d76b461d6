' Maintains the Stgroupcode table of group codes and descriptions through an add, edit and delete
' form, and lists it in a report that can be previewed or opened in the report designer. On load,
' the Permission row for the current user and this form's name sets six flags. These flags disable
' toolbar buttons and are checked again inside each action routine. The current mode is kept in
' the window title: ClearText and ShowStgroupcode write Add or Edit into it through SetMode, and
' SaveData reads it back with ChkMode to choose between AddData and EditData. Each database
' routine reopens the shared myConn from myStrConn and closes it again before returning.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Public Class Frm_stgroupcode
    ''' <summary>
    ''' The permission flags start True, so when no Permission row matches the user and form, every
    ''' action stays allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the title as it was at load, so every SetMode call builds the mode-marked title from
    ''' this base text instead of from a title that is already marked.
    ''' </summary>
    Dim mFormtext As String = ""
    Private Sub Frm_stgroupcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' The title has to be captured before ClearText runs, because ClearText overwrites Me.Text
        ' with the Add-marked version.
        mFormtext = Me.Text
        ' Permissions are loaded before the form is cleared and before any user action, so the
        ' button states and flags are already set when the user can act.
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward with a simulated Tab, and Up sends Shift+Tab. The F-keys
    ''' call the same routines as the toolbar buttons, so each routine checks its own permission
    ''' flag, because a shortcut still works when its button is disabled.
    ''' </summary>
    Private Sub Frm_stgroupcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' Replaces the title with the result of SwitchMode, and that title is what ChkMode
            ' inspects on the next save.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_stgroupcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so only the Tab navigation produced in KeyDown
        ' takes effect.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets both fields and puts the form in Add mode. Focus returns to the code box, so the next
    ''' time it is left the Leave handler looks the code up again.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtStgroupcode.Text = ""
        Me.TxtStgroupdes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")
        Me.TxtStgroupcode.Focus()
    End Sub

    ''' <summary>
    ''' Reads the permission flags for this user and form. OleDb binds ? placeholders by position,
    ''' so the Personcode parameter must be added before the Formname parameter.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mcmd As New OleDbCommand
        Dim mFromname As String = Me.Name
        Dim mStrSql As String
        Dim mdr As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mStrSql = "Select * From Permission Where Personcode=? "
            mStrSql = mStrSql & "And Formname=?"
            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFromname)
                mdr = .ExecuteReader
            End With
            ' Only the first matching row is read, and any further Permission rows for the same
            ' user and form are ignored.
            mdr.Read()
            If mdr.HasRows Then
                ' With Option Strict Off each Item value is converted to Boolean at run time. A
                ' value that cannot convert throws into the Catch, and the flags not yet assigned
                ' keep their True defaults.
                mCanopen = mdr.Item("Canopen")
                mCanadd = mdr.Item("Canadd")
                mCanedit = mdr.Item("Canedit")
                mCandelete = mdr.Item("Candelete")
                mCanprint = mdr.Item("Canprint")
                mCandesign = mdr.Item("Candesign")
                ' There is no edit button, so the save button stays enabled while either add or edit is allowed.
                If Not mCanadd And Not mCanedit Then ToolStripSave.Enabled = False
                If Not mCandelete Then ToolStripDel.Enabled = False
                If Not mCanprint Then ToolStripPrint.Enabled = False
                If Not mCandesign Then ToolStripDesign.Enabled = False
                If Not mCanopen Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' A failure here is only reported. The form stays usable with whatever flags were set
            ' before the error.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    ''' <summary>
    ''' Chooses the save path from the mode in the title. For example, a title marked Add makes
    ''' ChkMode return "A" and calls AddData, and any other result goes to EditData.
    ''' </summary>
    Private Sub SaveData()
        If Not mCanadd And Not mCanedit Then Exit Sub

        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
      
    End Sub
    ''' <summary>
    ''' Asks for confirmation before opening any connection. It then checks for a duplicate code and
    ''' inserts the new row inside one transaction.
    ''' </summary>
    Private Sub AddData()
        Dim mcmd As New OleDbCommand
        Dim mStrSql As String
        Dim mdr As OleDbDataReader
        Dim mTranSac As OleDbTransaction = Nothing
        If Not mCanadd Then Exit Sub

        If TxtStgroupcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Once the connection has a local transaction, OleDb requires each command on it to
            ' carry that transaction, which is why both commands below set .Transaction.
            mTranSac = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStrSql = "Select * From Stgroupcode Where Stgroupcode=?"

            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = mTranSac
                ' mcmd is reused for the insert, so clearing the parameters stops the lookup's
                ' parameter from being sent again.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
                mdr = .ExecuteReader
            End With

            mdr.Read()
            ' An existing code blocks the insert. For example, saving again while still in Add
            ' mode after a save that did not clear the form lands here, because the code now
            ' exists.
            If mdr.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mdr.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection can run the insert.
            mdr.Close()

            ' The placeholder order, code then description, matches the order in which the
            ' parameters are added below.
            mStrSql = "Insert Into Stgroupcode (Stgroupcode,Stgroupdes)"
            mStrSql = mStrSql & " Values (?,"
            mStrSql = mStrSql & "?)"

            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = mTranSac
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
                .Parameters.AddWithValue("@Stgroupdes", TxtStgroupdes.Text)
                .ExecuteNonQuery()
            End With
            mTranSac.Commit()
            ' Whether the form resets after a successful insert depends on the shared myClearText
            ' setting. Without a reset, the values and the Add mode stay on screen.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed. For example, if the failure happened before
            ' BeginTransaction, mTranSac is still Nothing.
            Try
                mTranSac.Rollback()
            Catch
            End Try
        Finally
            ' Runs on every path, including the duplicate exit that already closed the connection.
            ' Closing a closed OleDb connection does nothing.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving the code box with a stored code switches the form to Edit, an unknown code to Add.
    ''' </summary>
    Private Sub Txtstgroupcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtStgroupcode.Leave
        ' An empty code leaves the current mode and fields as they are.
        If TxtStgroupcode.Text.Length > 0 Then
            Call ShowStgroupcode(Me.TxtStgroupcode.Text)
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' Opens the search dialog modally at a fixed position, then loads whatever code is in the
        ' shared myFormParameterStrA. An empty value makes ShowStgroupcode return without changes.
        Dim frm As New Frm_seekstgroupcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Call ShowStgroupcode(myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Loads a stored group into the fields and switches to Edit mode.
    ''' </summary>
    Private Sub ShowStgroupcode(ByVal SeekCode As String)
        Dim mcmd As New OleDbCommand
        Dim mStrSql As String
        Dim mdr As OleDbDataReader
        Try
            ' Returns before the connection is opened, so an empty code touches no data and does
            ' not change the mode.
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mStrSql = "Select * From Stgroupcode Where Stgroupcode=?"

            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Parameters.AddWithValue("@Stgroupcode", SeekCode)
                mdr = .ExecuteReader
            End With
            mdr.Read()
            ' A stored code fills both fields and switches to Edit. An unknown code switches to
            ' Add but leaves the typed code and any description in place for a new entry.
            If mdr.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' Item returns Object, which is converted to String at run time. A null
                ' description in the table would throw into the Catch after the mode was already
                ' set to Edit.
                Me.TxtStgroupcode.Text = mdr.Item("Stgroupcode")
                Me.TxtStgroupdes.Text = mdr.Item("Stgroupdes")
            Else
                Me.Text = SetMode(mFormtext, "Add")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks that the code still exists inside the transaction. If it is gone, the title goes back
    ''' to Add, so the next save takes the insert path.
    ''' </summary>
    Private Sub EditData()
        Dim mcmd As New OleDbCommand
        Dim mStrSql As String
        Dim mdr As OleDbDataReader
        Dim mTranSac As OleDbTransaction = Nothing
        If Not mCanedit Then Exit Sub

        If TxtStgroupcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mTranSac = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStrSql = "Select * From Stgroupcode Where Stgroupcode=?"

            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = mTranSac
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
                mdr = .ExecuteReader
            End With

            mdr.Read()
            If Not mdr.HasRows Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mdr.Close()
                myConn.Close()
                Exit Sub
            End If
            mdr.Close()

            ' Only the description changes, with the code as the row key. The placeholder order,
            ' description then code, matches the order of the parameters below.
            mStrSql = "Update Stgroupcode Set "
            mStrSql = mStrSql & "Stgroupdes=? "
            mStrSql = mStrSql & "Where Stgroupcode=?"

            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = mTranSac
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stgroupdes", TxtStgroupdes.Text)
                .Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
                .ExecuteNonQuery()
            End With
            mTranSac.Commit()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTranSac.Rollback()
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
    ''' No existence check is made, so deleting an unknown code affects zero rows and still commits
    ''' and clears the form. The mode in the title is not consulted.
    ''' </summary>
    Private Sub DeleteData()
        Dim mcmd As New OleDbCommand
        Dim mStrSql As String
        Dim mTranSac As OleDbTransaction = Nothing

        If Not mCandelete Then Exit Sub

        If TxtStgroupcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mTranSac = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mStrSql = "Delete From Stgroupcode "
            mStrSql = mStrSql & "Where Stgroupcode=?"

            With mcmd
                .CommandType = CommandType.Text
                .CommandText = mStrSql
                .Connection = myConn
                .Transaction = mTranSac
                .Parameters.AddWithValue("@Stgroupcode", TxtStgroupcode.Text)
                .ExecuteNonQuery()
            End With
            mTranSac.Commit()
            ' The form is always cleared after a delete, regardless of myClearText, because the
            ' shown record no longer exists.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTranSac.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Loads every group, ordered by code, into a DataSet table named Stgroupcode and previews it
    ''' with the report file in myReportPath. An empty table shows an information message instead of
    ''' a report.
    ''' </summary>
    Private Sub PrintData()
        Try
            If Not mCanprint Then Exit Sub
            ' The Finally block restores the default cursor on every exit, including the
            ' empty-data exit.
            Cursor.Current = Cursors.WaitCursor
            Dim mReport As New Stimulsoft.Report.StiReport
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mStrSql As String = "Select * From Stgroupcode Order By Stgroupcode"
            Dim mda As New OleDbDataAdapter(mStrSql, myConn)
            Dim mds As New DataSet
            mda.Fill(mds, "Stgroupcode")

            If mds.Tables("Stgroupcode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            Dim mNamefile As String = myReportPath & "\Rep_stgroupcode.mrt"

            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mNamefile)
            ' The report is compiled before the company and printer name values are assigned
            ' through its indexer, and then the DataSet is registered as its data.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            mReport.RegData(mds)
            mReport.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Uses the same query and report file as PrintData, but opens the designer without compiling
    ''' or checking for rows, so the layout can be edited even when the table is empty.
    ''' </summary>
    Private Sub DesignReport()
        If Not mCandesign Then Exit Sub
        Dim mReport As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim mStrSql As String = "Select * From Stgroupcode Order By Stgroupcode"
            Dim mda As New OleDbDataAdapter(mStrSql, myConn)
            Dim mds As New DataSet
            mda.Fill(mds, "Stgroupcode")
            Dim mNamefile As String = myReportPath & "\Rep_stgroupcode.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mNamefile)
            mReport.RegData(mds)
            mReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
