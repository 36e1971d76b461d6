''' <summary>
''' Maintains the Nationcode lookup table (a code and its description) through a single form. On
''' load it reads the current user's Permission row for this form into six flags, and every action
''' checks its flag before doing anything. The form's title carries the mode: ClearText sets Add, a
''' successful lookup sets Edit, and SaveData uses that mode to choose between insert and update.
''' Each database action reopens the shared myConn from myStrConn, does its work, and closes it
''' again. Writes run inside a transaction that is rolled back on any error.
''' </summary>
Public Class Frm_nationcode
    ''' <summary>
    ''' The six permission flags start as True, so a user with no Permission row for this form keeps
    ''' every right.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Holds the designer's title before any mode is applied, so SetMode always builds from the
    ''' plain title and never stacks a second mode onto it.
    ''' </summary>
    Dim mFormtext As String = ""

    Private Sub Frm_nationcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek, "ค้นหาข้อมูล")
        ' The title must be saved before ClearText runs, because ClearText rebuilds Me.Text from
        ' this value.
        mFormtext = Me.Text

        'เช็คสิทธิ์
        CleckPermission()

        'เคลียร์ข้อความ
        ClearText()
    End Sub

    Private Sub Frm_nationcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus forward, and Up sends Shift+Tab to move back. The
        ' function keys mirror the toolbar buttons, so the same permission checks apply in both
        ' places.
        If e.KeyCode = Keys.Enter Then 'กดปุ่ม enter
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then 'กดปุ่มลูกศรด้านล่าง
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then 'กดปุ่มลูกศรด้านบน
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
            ' F12 passes the current title through SwitchMode, so the user can change the mode
            ' that SaveData will act on.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_nationcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'เอาไว้เปลี่ยนจาก enter เป็น tab
        If e.KeyChar = Chr(13) Then
            ' Marking the Enter character as handled stops it from reaching the focused control,
            ' so Enter acts only as the Tab sent in KeyDown.
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Empties both boxes and sets Add mode, so the next save inserts a new row unless a later
    ''' lookup finds an existing code.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtNationcode.Text = ""
        Me.TxtNationdes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")

        Me.TxtNationcode.Focus()
    End Sub

    Private Sub CleckPermission()
        ' The command is parameterized with positional "?" markers. OleDb binds them in the order
        ' the parameters are added, not by name.
        Dim mCmdTmp As New OleDb.OleDbCommand
        Dim mSQLQuery As String
        Dim mDr As OleDb.OleDbDataReader
        Dim mFormName As String = Me.Name
        Try
            With myConn
                ' The connection is shared, so it is closed first in case an earlier action left
                ' it open; the connection string can only be set while it is closed.
                If .State = ConnectionState.Open Then
                    .Close() 'ปิดการเชื่อต่อถ้ายังเปิดอยู่
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQLQuery = "Select * From Permission Where Personcode=? "
            mSQLQuery = mSQLQuery & "And Formname=?"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
                mDr = .ExecuteReader
            End With
            ' Read moves to the first matching row. If several rows match this user and form, only
            ' the first is used.
            mDr.Read()
            If mDr.HasRows Then 'ถ้าเจอข้อมูลจะทำการ จับค่าใส่ตัวแปร
                ' Each column is converted to Boolean. A null value would throw, and the Catch
                ' below would then show the message while the flags stay at their defaults.
                mCanopen = mDr("Canopen")
                mCanadd = mDr("Canadd")
                mCanedit = mDr("Canedit")
                mCandelete = mDr("Candelete")
                mCanprint = mDr("Canprint")
                mCandesign = mDr("Candesign")

                ' Save is disabled only when both add and edit are denied. A user with only one of
                ' the two keeps the button, and AddData or EditData then refuses the mode that
                ' isn't allowed.
                If Not mCanadd And Not mCanedit Then ToolStripSave.Enabled = False
                If Not mCandelete Then ToolStripDel.Enabled = False
                If Not mCanprint Then ToolStripPrint.Enabled = False
                If Not mCandesign Then ToolStripDesign.Enabled = False

                If Not mCanopen Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        ' Checks the same condition that disabled the Save button, because F2 reaches here even
        ' when the button is disabled.
        If Not mCanadd And Not mCanedit Then
            Exit Sub
        End If

        ' The mode comes from the title. For example, after ShowNationcode finds code "TH", the
        ' title is in Edit mode and F2 calls EditData. After ClearText it is in Add mode and
        ' AddData runs.
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

    Private Sub AddData()
        If Not mCanadd Then Exit Sub

        Dim mCmdTmp As New OleDb.OleDbCommand
        Dim mSQLQuery As String
        Dim mDr As OleDb.OleDbDataReader

        ' A blank code is rejected before the confirmation prompt, so no connection is opened for
        ' it.
        If Me.TxtNationcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim mTrans As OleDb.OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close() 'ปิดการเชื่อต่อถ้ายังเปิดอยู่
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The duplicate check and the insert share one transaction, so both see the same
            ' connection state and the insert can be rolled back.
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'เช็คข้อมูลซ้ำ
            mSQLQuery = "Select * From Nationcode Where Nationcode=?"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.AddWithValue("@Nationcode", Me.TxtNationcode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' A duplicate ends the method without committing. The Finally block still runs on Exit
            ' Sub and closes the connection, which drops the open transaction.
            If mDr.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mDr.Close()
                myConn.Close()
                Exit Sub
            End If
            mDr.Close()

            'จัดเก็บข้อมูล
            mSQLQuery = "Insert Into Nationcode (Nationcode,Nationdes)"
            mSQLQuery = mSQLQuery & " Values (?,"
            mSQLQuery = mSQLQuery & "?)"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Transaction = mTrans
                ' The same command object is reused, so the code parameter from the duplicate
                ' check must be cleared; otherwise three values would be bound to two markers.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Nationcode", Me.TxtNationcode.Text)
                .Parameters.AddWithValue("@Nationdes", Me.TxtNationdes.Text)
                .ExecuteNonQuery()
            End With

            mTrans.Commit()
            ' The shared myClearText setting decides whether a successful save empties the form.
            ' With any other value the entered code and description stay on screen.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' Rollback is wrapped in its own Try because mTrans is still Nothing if opening
                ' the connection failed, and the original error message has already been shown.
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtNationcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNationcode.Leave
        ' Leaving the code box with text runs a lookup. If the code exists, the form switches to
        ' Edit mode and shows the stored description. If not, the mode and the typed description
        ' are left as they were.
        If Me.TxtNationcode.Text.Length > 0 Then   'ถ้าใส่รหัสจะ ให้ค้นหาข้อมูล
            ShowNationcode(Me.TxtNationcode.Text)
        End If
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' The search form is shown modally at a fixed position. After it closes,
        ' myFormParameterStrA is looked up, and an empty value makes ShowNationcode return without
        ' a query.
        Dim frm As New Frm_seeknationcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)

        Call ShowNationcode(myFormParameterStrA)
    End Sub

    Private Sub ShowNationcode(ByVal SeekCode As String)
        Dim mCmdTmp As New OleDb.OleDbCommand
        Dim mSQLQuery As String
        Dim mDr As OleDb.OleDbDataReader

        Try
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQLQuery = "Select * From Nationcode Where Nationcode=?"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Parameters.AddWithValue("@Nationcode", SeekCode)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' Edit mode is set only when a row is found, so a failed lookup never moves the form
            ' out of Add mode.
            If mDr.HasRows Then 'พบข้อมูล
                Me.Text = SetMode(mFormtext, "Edit")
                ' The bang syntax reads the named column from the current row, replacing both
                ' boxes with the stored values, including the code's stored form.
                Me.TxtNationcode.Text = mDr!Nationcode
                Me.TxtNationdes.Text = mDr!Nationdes
            End If
            mDr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub EditData()
        If Not mCanedit Then Exit Sub

        Dim mCmdTmp As New OleDb.OleDbCommand
        Dim mSQLQuery As String
        Dim mDr As OleDb.OleDbDataReader

        ' Edit uses the same blank-code and confirmation checks as add, in the same order.
        If Me.TxtNationcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim mTrans As OleDb.OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close() 'ปิดการเชื่อต่อถ้ายังเปิดอยู่
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            mSQLQuery = "Select * From Nationcode Where Nationcode=?"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.AddWithValue("@Nationcode", Me.TxtNationcode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' If the code no longer exists, the form is switched back to Add mode. A second F2
            ' then inserts the code instead of failing again.
            If Not mDr.HasRows Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mDr.Close()
                myConn.Close()
                Exit Sub
            End If
            mDr.Close()

            'จัดเก็บข้อมูล
            mSQLQuery = "Update Nationcode Set "
            ' The description marker comes before the code marker in the SQL, so the parameters
            ' below are added in that order. Swapping them would bind the description to the WHERE
            ' clause.
            mSQLQuery = mSQLQuery & "Nationdes=? "
            mSQLQuery = mSQLQuery & "Where Nationcode=?"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Nationdes", Me.TxtNationdes.Text)
                .Parameters.AddWithValue("@Nationcode", Me.TxtNationcode.Text)
                .ExecuteNonQuery()
            End With

            mTrans.Commit()
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub

    Private Sub DeleteData()
        ' Unlike edit, delete does not check first that the code exists. Deleting an unknown code
        ' affects no rows, still commits, and still clears the form.
        If Not mCandelete Then Exit Sub
        Dim mCmdTmp As New OleDb.OleDbCommand
        Dim mSQLQuery As String

        If Me.TxtNationcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim mTrans As OleDb.OleDbTransaction
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close() 'ปิดการเชื่อต่อถ้ายังเปิดอยู่
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mSQLQuery = "Delete From Nationcode "
            mSQLQuery = mSQLQuery & "Where Nationcode=?"
            With mCmdTmp
                .CommandType = CommandType.Text
                .CommandText = mSQLQuery
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.AddWithValue("@Nationcode", Me.TxtNationcode.Text)
                .ExecuteNonQuery()
            End With

            mTrans.Commit()

            ' The form is always cleared after a delete, whatever myClearText holds, so a removed
            ' code isn't left on screen in Edit mode.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    Private Sub PrintData()
        Dim mAdapter As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mSQLQuery As String
        Dim myReportFile As String
        Dim myStiReport As Stimulsoft.Report.StiReport

        Try
            ' This check sits inside the Try, so the Finally block still resets the cursor and
            ' closes the connection even when printing is denied.
            If Not mCanprint Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            myStiReport = New Stimulsoft.Report.StiReport
            With myConn
                If .State = ConnectionState.Open Then
                    .Close() 'ปิดการเชื่อต่อถ้ายังเปิดอยู่
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQLQuery = "Select * From Nationcode Order By Nationcode"
            mAdapter = New OleDb.OleDbDataAdapter(mSQLQuery, myConn)
            mDs = New DataSet
            ' The whole table is loaded into the DataSet under the table name "Nationcode", sorted
            ' by code. The report reads from this copy, so the connection can be closed once Fill
            ' returns.
            mAdapter.Fill(mDs, "Nationcode")
            ' An empty table stops here with a notice, so no report file is loaded for zero rows.
            If mDs.Tables("Nationcode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Asterisk) 'แสดงข้อความแจ้งเตือน
                myConn.Close()
                Exit Sub
            End If

            ' The report file name is fixed and joined to the shared report folder with a
            ' backslash, so myReportPath is expected without a trailing separator.
            myReportFile = myReportPath & "\Rep_nationcode.mrt"
            myStiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStiReport.Load(myReportFile)
            ' The report is compiled before the company and user names are assigned. Both values
            ' are then registered with the data and the report is shown.
            myStiReport.Compile()
            myStiReport("Companyname") = myCompanyName 'ส่งค่าไป Report (myCompanyName ประกาศไว้ใน Module)
            myStiReport("Printname") = myUserName 'ส่งค่าไป Report (myUserName ประกาศไว้ใน Module)
            myStiReport.RegData(mDs)
            myStiReport.Show()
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

    Private Sub DesignReport()
        ' Design skips the empty-table check and the Compile step, so the designer opens even when
        ' the table has no rows, with the current data registered as its source.
        If Not mCandesign Then Exit Sub
        Dim mAdapter As OleDb.OleDbDataAdapter
        Dim mDs As DataSet
        Dim mSQLQuery As String
        Dim myReportFile As String
        Dim myStiReport As Stimulsoft.Report.StiReport

        myStiReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close() 'ปิดการเชื่อต่อถ้ายังเปิดอยู่
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQLQuery = "Select * From Nationcode Order By Nationcode"
            mAdapter = New OleDb.OleDbDataAdapter(mSQLQuery, myConn)
            mDs = New DataSet
            mAdapter.Fill(mDs, "Nationcode")

            myReportFile = myReportPath & "\Rep_nationcode.mrt"
            myStiReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            myStiReport.Load(myReportFile)
            myStiReport.RegData(mDs)
            ' The connection is closed after Design returns. The Finally block closes it again and
            ' restores the cursor on both paths.
            myStiReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

End Class
