' Maintains the Roundcode table, where each row is a code with begin and end times and a derived
' close time. Load reads this user's permissions for the form and resets the entry fields. Leaving
' the code box, or picking from the seek dialog, loads an existing row and switches the title to
' Edit mode. SaveData then reads that title to choose between insert and update. Every database
' method closes, reconfigures and reopens the shared myConn, so none depends on the state a
' previous call left it in.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_roundcode

#Region "Permission"
    ''' <summary>
    ''' Permission flags default to True, so a user with no Permission row for this form keeps full
    ''' rights; CleckPermission only narrows them.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanadd As Boolean = True
    Private mCanedit As Boolean = True
    Private mCandelete As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' Title captured at load; SetMode always builds the Add/Edit title from this base rather than
    ''' from the current, already decorated text.
    ''' </summary>
    Dim mFormtext As String = ""

#End Region

    Private Sub Frm_roundcode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหาข้อมูล")
        mFormtext = Me.Text
        ' Permissions are read before ClearText so the toolbar is disabled before the user can
        ' act.
        CleckPermission()
        ClearText()
    End Sub
    Private Sub Frm_roundcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab, so
        ' the fields can be walked with the keyboard.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' Function keys mirror the toolbar (F2 save, F3 delete, F4 clear, F5 print, F6 design, F9
        ' close), and each target method checks its own permission flag.
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            Call DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            Call DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            ' F12 hands the current title to SwitchMode, and that title decides whether the next
            ' save inserts or updates.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_roundcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Marking Enter handled stops the character reaching the focused control after KeyDown
            ' has already turned it into a Tab.
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    Private Sub ClearText()
        TxtRoundcode.Text = ""
        ' Begin and end both start at the current time from Timenow, so the hour fields always
        ' hold text that the save methods can parse.
        TxtRoundbegin.Text = Timenow()
        TxtRoundend.Text = Timenow()
        ' Resetting the title to Add mode makes the next SaveData call AddData.
        Me.Text = SetMode(mFormtext, "Add")
        TxtRoundcode.Focus()
    End Sub
    Private Sub CleckPermission()
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim Myview As OleDbDataReader
        ' The lookup uses the form's Name and not its caption, so the Permission table is keyed by
        ' control name.
        Dim Formid As String = Me.Name

        Try
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' OleDb binds "?" placeholders by position, so the two parameters must be added in
            ' this order; their names are ignored.
            Sql = "Select * From Permission Where Personcode=? "
            Sql &= "And Formname=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Formid)
            End With
            Myview = Cmd.ExecuteReader
            ' Only the first matching row is read. When no row exists, HasRows is False and the
            ' True defaults stay in place.
            Myview.Read()
            If Myview.HasRows Then
                mCanopen = Myview("Canopen")
                mCanadd = Myview("Canadd")
                mCanedit = Myview("Canedit")
                mCandelete = Myview("Candelete")
                mCanprint = Myview("Canprint")
                mCandesign = Myview("Candesign")
                ' Save is disabled only when both add and edit are denied, because one button
                ' serves both modes.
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
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub
    Private Sub SaveData()
        ' Save is blocked only when both add and edit are denied.
        If mCanadd = False And mCanedit = False Then Exit Sub
        ' ChkMode reads the mode from the title: "A" inserts, and any other value goes to
        ' EditData.
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub
    Private Sub AddData()
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim Myview As OleDbDataReader
        Dim Mytran As OleDbTransaction
        Dim Hrb As Integer
        Dim Hre As Integer
        ' Closehour is stored in Roundchkend. When the round passes midnight, its hour runs past
        ' 24 so that it still sorts after the begin hour.
        Dim Closehour As String 'ชั่วโมงปิดรอบ ชั่วโมงที่จะใช้ตรวจสอบการบันทึกเข้าออก

        If mCanadd = False Then Exit Sub
        If TxtRoundcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'หาจำนวนวัน
        Hrb = Mid(TxtRoundbegin.Text, 1, 2)
        Hre = Mid(TxtRoundend.Text, 1, 2)
        ' A strict comparison means equal hours also count as crossing midnight. Begin 22:00 and
        ' end 06:15 give 6+24 and "30:15"; begin 08:00 and end 08:30 give "32:30"; begin 08:00 and
        ' end 17:00 stay "17:00".
        If Hre > Hrb Then
            Closehour = TxtRoundend.Text
        Else
            ' Addition binds tighter than &, so Hre + 24 is summed as a number before the colon
            ' and the minutes from characters 4–5 are appended.
            Closehour = Hre + 24 & ":" & Mid(TxtRoundend.Text, 4, 2)
        End If

        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            'Check Myconn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'Begin Trans    
            Mytran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Check ซ้ำ
            Sql = "Select * From Roundcode Where Roundcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Mytran
                ' Parameters are cleared first because the same command object is reused for the
                ' insert below.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roundcode", TxtRoundcode.Text)
            End With
            Myview = Cmd.ExecuteReader
            Myview.Read()
            ' An existing code stops the insert; updating it needs Edit mode, reached by loading
            ' the code first.
            If Myview.HasRows Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", _
                                   "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' The reader must be closed before the same connection can run the insert.
            Myview.Close()

            'Insert
            Sql = "Insert Into Roundcode (Roundcode,Roundbegin,Roundend,Roundchkend)"
            Sql = Sql & " Values (?,"
            Sql = Sql & "?,"
            Sql = Sql & "?,"
            Sql = Sql & "?)"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Mytran
                .Parameters.Clear()
                ' The four values must be added in the column order of the Insert, since OleDb
                ' ignores the parameter names.
                .Parameters.AddWithValue("@Roundcode", TxtRoundcode.Text)
                .Parameters.AddWithValue("@Roundbegin", TxtRoundbegin.Text)
                .Parameters.AddWithValue("@Roundend", TxtRoundend.Text)
                .Parameters.AddWithValue("@Roundchkend", Closehour)
                .ExecuteNonQuery()
            End With

            'Commit    
            Mytran.Commit()   'commit แล้วไม่สามารถ Rollback ได้
            ' myClearText decides whether the fields reset after a successful save or stay showing
            ' what was saved.
            If myClearText = "Y" Then
                Call ClearText()
            End If

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Rollback is wrapped because Mytran is Nothing if the failure came before
            ' BeginTransaction, and rolling back a committed transaction also throws.
            Try
                Mytran.Rollback()
            Catch
            End Try
        Finally
            ' Finally closes the connection on every path, including the early exits inside the
            ' Try.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Leaving the code box with any text looks the code up; a match switches the form to Edit
    ''' mode, and a miss leaves the fields and mode unchanged.
    ''' </summary>
    Private Sub TxtApgroupcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRoundcode.Leave
        If TxtRoundcode.Text.Length > 0 Then
            Call ShowRoundcode(TxtRoundcode.Text)
        End If
    End Sub
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeek.Click
        Dim Frm As New Frm_seekroundcode
        ' The seek dialog is shown modally at a fixed screen offset, then the form reads
        ' myFormParameterStrA; an empty value is ignored by ShowRoundcode.
        Frm.Location = New System.Drawing.Point(159, 101)
        Frm.ShowDialog(Me)
        Call ShowRoundcode(myFormParameterStrA)
    End Sub
    Private Sub ShowRoundcode(ByVal SeekCode As String)
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim Myview As OleDbDataReader
        Try
            ' The empty-code check sits inside Try so that the connection is not touched for an
            ' empty lookup.
            If SeekCode.Length = 0 Then Exit Sub

            'Check Myconn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Sql = "Select * From Roundcode Where Roundcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Parameters.AddWithValue("@Roundcode", SeekCode)
            End With
            Myview = Cmd.ExecuteReader
            Myview.Read()
            If Myview.HasRows Then
                ' Only a found row switches the title to Edit; nothing else here marks the record
                ' as existing.
                Me.Text = SetMode(mFormtext, "Edit")

                TxtRoundcode.Text = Myview("Roundcode")
                TxtRoundbegin.Text = Myview("Roundbegin")
                ' Roundchkend is not loaded because EditData recomputes it from the begin and end
                ' fields on every save.
                TxtRoundend.Text = Myview("Roundend")
            End If
            Myview.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub EditData()
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim Myview As OleDbDataReader
        Dim Mytran As OleDbTransaction
        Dim Hrb As Integer
        Dim Hre As Integer
        Dim Closehour As String 'ชั่วโมงปิดรอบ ชั่วโมงที่จะใช้ตรวจสอบการบันทึกเข้าออก

        ' Only the edit right is checked here; SaveData has already let through users who hold at
        ' least one of add or edit.
        If mCanedit = False Then Exit Sub

        If TxtRoundcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
               "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'หาจำนวนวัน
        Hrb = Mid(TxtRoundbegin.Text, 1, 2)
        Hre = Mid(TxtRoundend.Text, 1, 2)
        ' Same close-time derivation as AddData, so both paths store Roundchkend identically for
        ' the same times.
        If Hre > Hrb Then
            Closehour = TxtRoundend.Text
        Else
            Closehour = Hre + 24 & ":" & Mid(TxtRoundend.Text, 4, 2)
        End If

        If TxtRoundcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
               "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            'Check Myconn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'Begin Trans    
            Mytran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            Sql = "Select * From Roundcode Where Roundcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Mytran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roundcode", TxtRoundcode.Text)
            End With
            Myview = Cmd.ExecuteReader
            Myview.Read()
            ' If the row vanished since it was loaded, the title falls back to Add mode so the
            ' next save inserts it instead.
            If Not Myview.HasRows Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", _
                                   "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Myview.Close()

            'Update
            Sql = "Update Roundcode Set "
            Sql = Sql & "Roundbegin=?,"
            Sql = Sql & "Roundend=?,"
            Sql = Sql & "Roundchkend=? "
            Sql = Sql & "Where Roundcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Mytran
                .Parameters.Clear()
                ' The order matches the placeholders: the three Set values first, then Roundcode
                ' last for the Where clause.
                .Parameters.AddWithValue("@Roundbegin", TxtRoundbegin.Text)
                .Parameters.AddWithValue("@Roundend", TxtRoundend.Text)
                .Parameters.AddWithValue("@Roundchkend", Closehour)
                .Parameters.AddWithValue("@Roundcode", TxtRoundcode.Text)
                .ExecuteNonQuery()
            End With

            'Commit    
            Mytran.Commit()   'commit แล้วไม่สามารถ Rollback ได้
            ' As in AddData, myClearText decides whether the fields reset after the commit.
            If myClearText = "Y" Then
                Call ClearText()
            End If
        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                Mytran.Rollback()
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
        Dim Cmd As New OleDbCommand
        Dim Sql As String
        Dim Mytran As OleDbTransaction

        ' Delete needs only the delete right and a non-empty code. There is no existence check, so
        ' a code with no row still commits and clears the form.
        If mCandelete = False Then Exit Sub

        If TxtRoundcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสโปรดตรวจสอบ ! ", _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            'Check Myconn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            'Begin Trans    
            Mytran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'deletesql
            Sql = "Delete From Roundcode "
            Sql = Sql & "Where Roundcode=?"
            With Cmd
                .CommandType = CommandType.Text
                .CommandText = Sql
                .Connection = myConn
                .Transaction = Mytran
                .Parameters.AddWithValue("@Roundcode", TxtRoundcode.Text)
                .ExecuteNonQuery()
            End With

            'Commit    
            Mytran.Commit()   'commit แล้วไม่สามารถ Rollback ได้
            ' Unlike add and edit, delete always clears the fields, ignoring myClearText, and this
            ' also returns the form to Add mode.
            Call ClearText()

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
            "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                Mytran.Rollback()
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
        Try
            ' The permission check sits inside Try, and the Finally below still resets the cursor
            ' and closes the connection on this exit.
            If mCanprint = False Then Exit Sub

            Dim Sql As String
            Dim MyAdapter As OleDbDataAdapter
            Dim MyDS As DataSet
            Dim RptFile As String

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim Rpt As New StiReport

            'Check Myconn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            ' Every Roundcode row is loaded, ordered by code, into a DataSet table named
            ' "Roundcode" that the report binds to.
            Sql = "Select * From Roundcode Order By Roundcode"
            MyAdapter = New OleDbDataAdapter(Sql, myConn)
            MyDS = New DataSet
            MyAdapter.Fill(MyDS, "Roundcode")
            'check data
            If MyDS.Tables("Roundcode").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", _
                    "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            'call form report
            RptFile = myReportPath & "\Rep_roundcode.mrt"
            Rpt.ScriptLanguage = StiReportLanguageType.VB
            Rpt.Load(RptFile)
            ' The report is compiled before its variables are set, because the indexer writes into
            ' the compiled report instance.
            Rpt.Compile()
            ' The company and user names are passed as report variables, and the dataset is
            ' registered as the data source before Show renders it.
            Rpt("Companyname") = myCompanyName
            Rpt("Printname") = myUserName
            Rpt.RegData(MyDS)

            Rpt.Show()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally restores the default cursor on every path, including errors raised while
            ' loading or compiling the report.
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    Private Sub DesignReport()
        ' The permission check comes before the Try, so a denied user never changes the cursor or
        ' the connection.
        If mCandesign = False Then Exit Sub

        Dim Sql As String
        Dim MyAdapter As OleDbDataAdapter
        Dim MyDS As DataSet
        Dim RptFile As String
        Dim Rpt As New StiReport
        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            'Check Myconn
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()

            Sql = "Select * From Roundcode Order By Roundcode"
            MyAdapter = New OleDbDataAdapter(Sql, myConn)
            MyDS = New DataSet
            ' Unlike PrintData there is no empty-data check, so the designer opens even when the
            ' table has no rows.
            MyAdapter.Fill(MyDS, "Roundcode")

            'call form report
            RptFile = myReportPath & "\Rep_roundcode.mrt"
            Rpt.ScriptLanguage = StiReportLanguageType.VB
            Rpt.Load(RptFile)
            ' The dataset is registered without compiling, so the designer shows the "Roundcode"
            ' table as its data source for editing the layout.
            Rpt.RegData(MyDS)
            Rpt.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
            myConn.Close()
        End Try

    End Sub

End Class
