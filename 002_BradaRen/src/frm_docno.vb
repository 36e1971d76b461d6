''' <summary>
''' Edits the document numbering settings: a reference and a run number for each of twelve document
''' kinds, all stored in the Docno table. On load, CleckPermission reads the current user's rights
''' for this form, and then ShowDocno fills the paired controls from Docno. AddData writes every
''' pair back in one transaction, after a confirmation prompt, and then closes the form. Each of
''' these methods reopens the shared myConn with myStrConn and closes it again before returning.
''' </summary>
Public Class Frm_docno
    ''' <summary>
    ''' Starts as True, so a user with no matching Permission row keeps this right. CleckPermission
    ''' overwrites it from the Canopen column.
    ''' </summary>
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' Also starts as True and is overwritten from Canadd. When it is False, AddData returns
    ''' without doing anything, whether it was called from the toolbar or from F2.
    ''' </summary>
    Dim mCanadd As Boolean = True


    ''' <summary>
    ''' Permissions are read first, so ToolStripAdd is already disabled for a user without add
    ''' rights before any data appears.
    ''' </summary>
    Private Sub Frm_docno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CleckPermission()
        ShowDocno()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending a Tab, and Up moves it back, because "+" means
    ''' Shift in SendKeys. F2 goes through AddData, so the permission check and confirmation still
    ''' apply. F9 closes the form without saving.
    ''' </summary>
    Private Sub Frm_docno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            AddData()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so marking the Enter character handled keeps it
    ''' from also reaching the focused control as input.
    ''' </summary>
    Private Sub Frm_docno_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the row for myUserCode and this form's Name. OleDb binds "?" placeholders by
    ''' position and ignores the parameter names, so the parameters must be added in the order
    ''' Personcode, then Formname.
    ''' </summary>
    Private Sub CleckPermission()
        Dim Command As New OleDb.OleDbCommand
        Dim mForm As String = Me.Name
        Dim Sql As String
        Dim Record As OleDb.OleDbDataReader
        Try
            With myConn
                ' A connection string can only be set while the connection is closed, so any
                ' connection left open is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Sql = "Select * From Permission Where Personcode=? "
            Sql = Sql & "And Formname=?"
            With Command
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mForm)
                Record = .ExecuteReader()
            End With
            ' Only the first matching row is used. If there is no row, HasRows is False and both
            ' flags keep their True defaults.
            Record.Read()
            If Record.HasRows Then
                ' A DBNull or a value that does not convert to Boolean throws here, and the Catch
                ' shows the message in a warning box.
                mCanopen = Record("Canopen")
                mCanadd = Record("Canadd")
                If mCanadd = False Then ToolStripAdd.Enabled = False
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub

    ''' <summary>
    ''' Saves all twelve reference/run pairs in a single UPDATE inside a ReadCommitted transaction.
    ''' The user can cancel at the prompt by answering No.
    ''' </summary>
    Private Sub AddData()
        Dim Command As New OleDb.OleDbCommand
        Dim Sql As String
        Dim Tx As OleDb.OleDbTransaction
        If mCanadd = False Then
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
            Tx = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            ' Each run number is written into the SQL text from its control's Value. Each
            ' reference is a "?" placeholder. The statement has no Where clause, so it sets these
            ' columns on every Docno row, which matches ShowDocno reading only the first row.
            Sql = "Update Docno Set  "
            Sql = Sql & "Ardocref=?,"
            Sql = Sql & "Ardocrun=" & TxtArdocrun.Value & ","
            Sql = Sql & "Apdocref=?,"
            Sql = Sql & "Apdocrun=" & TxtApdocrun.Value & ","
            Sql = Sql & "Stcoderef=?,"
            Sql = Sql & "Stcoderun=" & TxtStcoderun.Value & ","
            Sql = Sql & "Recvstdocref=?,"
            Sql = Sql & "Recvstdocrun=" & TxtRecvstdocrun.Value & ","
            Sql = Sql & "Opendocref=?,"
            Sql = Sql & "Opendocrun=" & TxtOpendocrun.Value & ","
            Sql = Sql & "Reservationdocref=?,"
            Sql = Sql & "Reservationdocrun=" & TxtReservationdocrun.Value & ","
            Sql = Sql & "Foliodocref=?,"
            Sql = Sql & "Foliodocrun=" & TxtFoliodocrun.Value & ","
            Sql = Sql & "Tempdocref=?,"
            Sql = Sql & "Tempdocrun=" & TxtTempdocrun.Value & ","
            Sql = Sql & "Taxdocref=?,"
            Sql = Sql & "Taxdocrun=" & TxtTaxdocrun.Value & ","
            Sql = Sql & "Repairdocref=?,"
            Sql = Sql & "Repairdocrun=" & TxtRepairdocrun.Value & ","
            Sql = Sql & "Housekeepingdocref=?,"
            Sql = Sql & "Housekeepingdocrun=" & TxtHousekeepingdocrun.Value & ","
            Sql = Sql & "Openstroomdocref=?,"
            Sql = Sql & "Openstroomdocrun=" & TxtOpenstroomdocrun.Value & " "
            With Command
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Tx
                ' These twelve values bind by position to the twelve "ref=?" placeholders,
                ' Ardocref first and Openstroomdocref last. Reordering either list would put
                ' values in the wrong columns.
                .Parameters.AddWithValue("@Ardocref", TxtArdocref.Text)
                .Parameters.AddWithValue("@Apdocref", TxtApdocref.Text)
                .Parameters.AddWithValue("@Stcoderef", TxtStcoderef.Text)
                .Parameters.AddWithValue("@Recvstdocref", TxtRecvstdocref.Text)
                .Parameters.AddWithValue("@Opendocref", TxtOpendocref.Text)
                .Parameters.AddWithValue("@Reservationdocref", TxtReservationdocref.Text)
                .Parameters.AddWithValue("@Foliodocref", TxtFoliodocref.Text)
                .Parameters.AddWithValue("@Tempdocref", TxtTempdocref.Text)
                .Parameters.AddWithValue("@Taxdocref", TxtTaxdocref.Text)
                .Parameters.AddWithValue("@Repairdocref", TxtRepairdocref.Text)
                .Parameters.AddWithValue("@Housekeepingdocref", TxtHousekeepingdocref.Text)
                .Parameters.AddWithValue("@Openstroomdocref", TxtOpenstroomdocref.Text)
                .ExecuteNonQuery()
            End With
            ' The form closes only after a successful commit. If anything fails, the form stays
            ' open with the user's entries intact.
            Tx.Commit()
            Me.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback is in its own empty Try, so an error during rollback cannot replace the
            ' warning already shown.
            Try
                Tx.Rollback()
            Catch
            End Try
        Finally
            ' Runs on success and on failure, so the shared connection is left closed either way.
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Fills each reference text box from its "ref" column and each run control's Value from its
    ''' "run" column, using the first Docno row. If the table is empty, the controls keep their
    ''' design-time contents.
    ''' </summary>
    Private Sub ShowDocno()
        Dim Command As New OleDb.OleDbCommand
        Dim Sql As String
        Dim Record As OleDb.OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Sql = "Select * From Docno "
            With Command
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                Record = .ExecuteReader()
            End With
            ' If a column is DBNull, the assignment throws and the warning box appears. Controls
            ' filled before that column keep their new values, and the ones after it stay
            ' unchanged.
            Record.Read()
            If Record.HasRows Then
                TxtApdocref.Text = Record("Apdocref")
                TxtApdocrun.Value = Record("Apdocrun")
                TxtArdocref.Text = Record("Ardocref")
                TxtArdocrun.Value = Record("Ardocrun")
                TxtStcoderef.Text = Record("Stcoderef")
                TxtStcoderun.Value = Record("Stcoderun")
                TxtRecvstdocref.Text = Record("Recvstdocref")
                TxtRecvstdocrun.Value = Record("Recvstdocrun")
                TxtOpendocref.Text = Record("Opendocref")
                TxtOpendocrun.Value = Record("Opendocrun")
                TxtReservationdocref.Text = Record("Reservationdocref")
                TxtReservationdocrun.Value = Record("Reservationdocrun")
                TxtFoliodocref.Text = Record("Foliodocref")
                TxtFoliodocrun.Value = Record("Foliodocrun")
                TxtTempdocref.Text = Record("Tempdocref")
                TxtTempdocrun.Value = Record("Tempdocrun")
                TxtTaxdocref.Text = Record("Taxdocref")
                TxtTaxdocrun.Value = Record("Taxdocrun")
                TxtRepairdocref.Text = Record("Repairdocref")
                TxtRepairdocrun.Value = Record("Repairdocrun")
                TxtHousekeepingdocref.Text = Record("Housekeepingdocref")
                TxtHousekeepingdocrun.Value = Record("Housekeepingdocrun")
                TxtOpenstroomdocref.Text = Record("Openstroomdocref")
                TxtOpenstroomdocrun.Value = Record("Openstroomdocrun")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Closes without saving, the same as pressing F9.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
