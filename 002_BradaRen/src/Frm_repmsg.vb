' Builds and previews reports of guest messages and logbook entries, or opens them in the
' Stimulsoft designer. Each report is filtered by a date range and, for some reports, by a person
' code or a status. On load, CleckPermission reads this user's rights for this form from the
' Permission table into three flags, which PrintData and DesignReport check, and ClearText resets
' the inputs. Six radio buttons pick the report, and their CheckedChanged handlers show only the
' inputs that report uses. PrintData and DesignReport read the same controls to build identical
' queries over the shared connection myConn, which every routine reopens with myStrConn and closes
' when done.
Imports Stimulsoft.Report
Imports System.Data.OleDb

Public Class Frm_repmsg
    ''' <summary>
    ''' The permission flags start True, so a user with no matching Permission row can open, print
    ''' and design. CleckPermission overwrites them only when a row is found.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' Permissions are loaded first. ClearText then selects the first report type and sets both
    ''' dates to today.
    ''' </summary>
    Private Sub Frm_repmsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(Me.BtnSeek1, "ค้นหารหัส")
        Call CleckPermission()
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Enter and Down arrow move forward through the controls and Up moves back, by sending Tab or
    ''' Shift+Tab. F4 clears, F5 prints, F6 designs and F9 closes. F5 and F6 go through the same
    ''' permission guards as the toolbar buttons.
    ''' </summary>
    Private Sub Frm_repmsg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait blocks until the simulated Tab has been processed, so focus has moved
            ' before the handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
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
    End Sub
    Private Sub Frm_repmsg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so the focused control does not also act on it
        ' after KeyDown has already turned Enter into a Tab.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Restores the start-up state: date range shown, code box and status combos hidden, the by-day
    ''' guest message report selected. F4 and the Clear button use it as well as Load.
    ''' </summary>
    Private Sub ClearText()
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = False
        Me.BtnSeek1.Visible = False
        ' SelectedIndex 0 requires the combo to hold at least one item; on an empty list this
        ' assignment throws.
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdaybegin.DateTime = Date.Now
        Me.Txtdayend.Visible = True
        Me.Txtdayend.DateTime = Date.Now
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        ' Setting Checked raises RadioButton1_CheckedChanged only when the button was not already
        ' checked. That handler also resets ComboMsgstatus and the label texts, which this routine
        ' does not touch.
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        ' TxtCode was hidden a few lines above, and a hidden control cannot take focus, so focus
        ' stays on RadioButton1 unless TxtCode is visible.
        Me.TxtCode.Focus()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Reopens the connection and looks up the name for the typed person code. It then runs the
    ''' query for whichever radio button is checked and previews the matching .mrt template with the
    ''' data and three caption variables. Any exception is reported in a message box, and the
    ''' Finally block always restores the cursor and closes myConn.
    ''' </summary>
    Private Sub PrintData()
        Dim strSave As String
        Dim strText As String = ""
        Dim strSQL As String
        Dim ReadData As OleDbDataReader = Nothing

        Try
            ' The guard is inside Try, so even an early exit passes through Finally, which resets
            ' the cursor and closes the connection.
            If mCanprint = False Then Exit Sub
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim mReport As New StiReport
            Dim mComm As New OleDbCommand
            Dim mDataAdapter As OleDbDataAdapter
            Dim mDataSet As DataSet
            With myConn
                ' The shared connection is closed if open and reopened with myStrConn, so the
                ' routine starts from a known state whatever an earlier routine left behind.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            strText = ""
            ' Fetches the person's name for the code in TxtCode. Only the by-user and by-person
            ' report captions use it, but the lookup runs for every report type.
            strSQL = "Select * From Personcode Where Personcode=? "
            With mComm
                .CommandType = CommandType.Text : .CommandText = strSQL : .Connection = myConn
                .Parameters.AddWithValue("@Personcode", Me.TxtCode.Text)
                ReadData = .ExecuteReader
            End With
            ' Read is called before HasRows. With no matching code, for example when TxtCode is
            ' empty, strText stays "" and the caption shows an empty name.
            ReadData.Read()
            If ReadData.HasRows Then
                ' A NULL Personname comes back as DBNull. Assigning that to a String throws, which
                ' lands in the Catch and stops the report.
                strText = ReadData("Personname")
            End If
            ReadData.Close()
            ' Each report type has its own If block. Only the block whose radio button is checked
            ' runs, and every block follows the same query, fill, empty-check, load, compile,
            ' variables, show sequence.
            If Me.RadioButton1.Checked Then
                strSave = myReportPath & "\Rep_guestmsgbyday.mrt"
                strSQL = "Select * From Guestmsg "
                ' The two date bounds are spliced into the SQL text as returned by SeekDate. Only
                ' the code and status filters in other blocks go through ? parameters.
                strSQL = strSQL & " Where Msgday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " " & "Order By Item"
                Dim mstrTable As String = "Guestmsg"
                ' The caption echoes the dates as the pickers display them, not as the values sent
                ' in the query.
                Dim mShowCondition As String = " ตั้งแต่วันที่ : " & Me.Txtdaybegin.Text & "  ถึงวันที่ : " & Me.Txtdayend.Text & " "
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, mstrTable)
                ' When nothing matches, the user sees a message and the routine leaves before any
                ' template is loaded. Finally closes the connection again, and closing an already
                ' closed OleDb connection does nothing.
                If mDataSet.Tables(mstrTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                ' The script language is set before Load and Compile. The caption variables are
                ' assigned through the indexer after Compile, so they land in the compiled report
                ' instance that Show renders.
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                ' RegData registers the DataSet, whose table was filled under the name Guestmsg,
                ' as the report's data.
                mReport.RegData(mDataSet)
                mReport.Show()
            End If
            If Me.RadioButton2.Checked Then
                strSave = myReportPath & "\Rep_guestmsgbyuser.mrt"
                strSQL = "Select * From Guestmsg "
                strSQL = strSQL & " Where Msgday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                ' OleDb matches ? markers by position, not by name. The "@Usercode" name is
                ' ignored, and each parameter's order of addition must follow the order of the ?
                ' marks.
                strSQL = strSQL & " And Usercode =? "
                strSQL = strSQL & " " & "Order By Item"
                Dim mstrTable As String = "Guestmsg"
                ' Adds the typed code and the name found by the earlier Personcode lookup to the
                ' caption.
                Dim mShowCondition As String = " ตั้งแต่วันที่ : " & Me.Txtdaybegin.Text & " ถึงวันที่ : " & Me.Txtdayend.Text & " รหัสผู้บันทึก : " & Me.TxtCode.Text & " ชื่อ : " & strText & " "
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", Me.TxtCode.Text)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, mstrTable)
                If mDataSet.Tables(mstrTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDataSet)
                mReport.Show()
            End If
            If Me.RadioButton3.Checked Then
                strSave = myReportPath & "\Rep_guestmsgbystatus.mrt"
                strSQL = "Select * From  Guestmsg "
                strSQL = strSQL & " Where Msgday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                ' Status reports filter on a single character taken from the chosen combo entry.
                strSQL = strSQL & " And  Msgstatus =? "
                strSQL = strSQL & " " & "Order By Item"
                Dim mstrTable As String = "Guestmsg"
                Dim mShowCondition As String = " ตั้งแต่วันที่ : " & Me.Txtdaybegin.Text & " ถึงวันที่ : " & Me.Txtdayend.Text & " สถานะ : " & Me.ComboMsgstatus.Text & " "
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                ' Mid(…, 1, 1) keeps only the first character of the combo text. An entry whose
                ' text starts with "1" sends "1", and an empty text sends "".
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Msgstatus", Mid(Me.ComboMsgstatus.Text, 1, 1))
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, mstrTable)
                If mDataSet.Tables(mstrTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDataSet)
                mReport.Show()
            End If
            ' The last three blocks repeat the same pattern against the Logbook table, filtering
            ' on Logday instead of Msgday.
            If Me.RadioButton4.Checked Then
                strSave = myReportPath & "\Rep_logbookbyday.mrt"
                strSQL = "Select * From  Logbook "
                strSQL = strSQL & " Where Logday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " " & "Order By Item"
                Dim mstrTable As String = "Logbook"
                Dim mShowCondition As String = " ตั้งแต่วันที่ : " & Me.Txtdaybegin.Text & "  ถึงวันที่ : " & Me.Txtdayend.Text & " "
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, mstrTable)
                If mDataSet.Tables(mstrTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDataSet)
                mReport.Show()
            End If
            If Me.RadioButton5.Checked Then
                strSave = myReportPath & "\Rep_logbookbyperson.mrt"
                strSQL = "Select * From  Logbook  "
                strSQL = strSQL & " Where Logday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                ' The by-person logbook filters on Personcode, with the value coming from TxtCode,
                ' the same box the by-user guest message report uses for Usercode.
                strSQL = strSQL & " And Personcode =? "
                strSQL = strSQL & " " & "Order By Item"
                Dim mstrTable As String = "Logbook"
                Dim mShowCondition As String = " ตั้งแต่วันที่ : " & Me.Txtdaybegin.Text & " ถึงวันที่ : " & Me.Txtdayend.Text & " รหัสผู้รับเรื่อง : " & Me.TxtCode.Text & " ชื่อ : " & strText & " "
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", Me.TxtCode.Text)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, mstrTable)
                If mDataSet.Tables(mstrTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDataSet)
                mReport.Show()
            End If
            If Me.RadioButton6.Checked Then
                strSave = myReportPath & "\Rep_logbookbystatus.mrt"
                strSQL = "Select * From Logbook  "
                strSQL = strSQL & " Where Logday  Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " And  Logstatus =? "
                strSQL = strSQL & " " & "Order By Item"
                Dim mstrTable As String = "Logbook"
                Dim mShowCondition As String = " ตั้งแต่วันที่ : " & Me.Txtdaybegin.Text & " ถึงวันที่ : " & Me.Txtdayend.Text & " สถานะ : " & Me.ComboLogstatus.Text & " "
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                ' As with messages, only the first character of the logbook status combo text is
                ' passed as the parameter.
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Logstatus", Mid(Me.ComboLogstatus.Text, 1, 1))
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, mstrTable)
                If mDataSet.Tables(mstrTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mShowCondition
                mReport.RegData(mDataSet)
                mReport.Show()
            End If
        Catch ex As Exception
            ' Any failure, whether in the connection, the SQL, a missing template or a compile
            ' error, is shown with the exception message and not rethrown.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Runs the same queries as PrintData for the checked report type, then opens the matching
    ''' template in the Stimulsoft designer with that data registered. There is no empty-result
    ''' check and no caption variables are set, so the designer opens even when no rows match.
    ''' </summary>
    Private Sub DesignReport()
        Dim strSave As String
        Dim strSQL As String
        Dim strTable As String
        Dim mDataAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        ' Unlike PrintData, this guard sits before the Try, so an early exit skips the Finally
        ' block; nothing has been opened at that point.
        If mCandesign = False Then Exit Sub
        Dim mReport As New StiReport
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            If Me.RadioButton1.Checked Then
                strSave = myReportPath & "\Rep_guestmsgbyday.mrt"
                strSQL = "Select * From Guestmsg "
                strSQL = strSQL & " Where Msgday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " " & "Order By Item"
                strTable = "Guestmsg"
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, strTable)
                ' Compile runs on the newly created, still empty report. Script language and
                ' template are applied afterwards, and Design then works on the loaded template.
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.RegData(mDataSet)
                ' Design opens the designer window with the filled DataSet registered, so the
                ' template's previews can use the current selection.
                mReport.Design()
            End If
            If Me.RadioButton2.Checked Then
                strSave = myReportPath & "\Rep_guestmsgbyuser.mrt"
                strSQL = "Select * From Guestmsg "
                strSQL = strSQL & " Where Msgday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " And Usercode =? "
                strSQL = strSQL & " " & "Order By Item"
                strTable = "Guestmsg"
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                ' As in PrintData, the OleDb parameter is bound by position to the single ? in the
                ' query.
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", Me.TxtCode.Text)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, strTable)
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.RegData(mDataSet)
                mReport.Design()
            End If
            If Me.RadioButton3.Checked Then
                strSave = myReportPath & "\Rep_guestmsgbystatus.mrt"
                strSQL = "Select * From  Guestmsg "
                strSQL = strSQL & " Where Msgday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " And  Msgstatus =? "
                strSQL = strSQL & " " & "Order By Item"
                strTable = "Guestmsg"
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                ' Only the first character of the status text is sent, matching the print path.
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Msgstatus", Mid(Me.ComboMsgstatus.Text, 1, 1))
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, strTable)
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.RegData(mDataSet)
                mReport.Design()
            End If
            If Me.RadioButton4.Checked Then
                strSave = myReportPath & "\Rep_logbookbyday.mrt"
                strSQL = "Select * From  Logbook "
                strSQL = strSQL & " Where Logday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " " & "Order By Item"
                strTable = "Logbook"
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, strTable)
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.RegData(mDataSet)
                mReport.Design()
            End If
            If Me.RadioButton5.Checked Then
                strSave = myReportPath & "\Rep_logbookbyperson.mrt"
                strSQL = "Select * From  Logbook  "
                strSQL = strSQL & " Where Logday Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " And Personcode =? "
                strSQL = strSQL & " " & "Order By Item"
                strTable = "Logbook"
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", Me.TxtCode.Text)
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, strTable)
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.RegData(mDataSet)
                mReport.Design()
            End If
            If Me.RadioButton6.Checked Then
                strSave = myReportPath & "\Rep_logbookbystatus.mrt"
                strSQL = "Select * From Logbook  "
                strSQL = strSQL & " Where Logday  Between" & SeekDate(Me.Txtdaybegin.DateTime) & " And " & SeekDate(Me.Txtdayend.DateTime) & " "
                strSQL = strSQL & " And  Logstatus =? "
                strSQL = strSQL & " " & "Order By Item"
                strTable = "Logbook"
                mDataAdapter = New OleDbDataAdapter(strSQL, myConn)
                mDataAdapter.SelectCommand.Parameters.AddWithValue("@Logstatus", Mid(Me.ComboLogstatus.Text, 1, 1))
                mDataSet = New DataSet
                mDataAdapter.Fill(mDataSet, strTable)
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.Vb
                mReport.Load(strSave)
                mReport.RegData(mDataSet)
                mReport.Design()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Looks up the row for myUserCode and this form's Name in the Permission table. When one
    ''' exists, it copies Canopen, Canprint and Candesign into the flags and disables the Print and
    ''' Design toolbar buttons the user may not use. With no row, the defaults of True stay in
    ''' force.
    ''' </summary>
    Private Sub CleckPermission()
        Dim MComm As New OleDbCommand
        Dim strSave As String = Me.Name
        Dim strSQL As String
        Dim ReadData As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn : .Open()
            End With
            ' Two positional ? markers; the user code is added first and the form name second to
            ' match.
            strSQL = "Select * From Permission Where Personcode=? "
            strSQL = strSQL & "And Formname=?"
            With MComm
                .CommandType = CommandType.Text : .CommandText = strSQL : .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", strSave)
                ReadData = .ExecuteReader
            End With
            ' Read is called before HasRows, so only the first matching row is used if several
            ' exist.
            ReadData.Read()
            If ReadData.HasRows Then
                ' Each column is converted implicitly to Boolean. A NULL value throws, and the
                ' flags assigned before it keep their new values while later ones keep theirs.
                Me.mCanopen = ReadData("Canopen")
                Me.mCanprint = ReadData("Canprint")
                Me.mCandesign = ReadData("Candesign")
                If Me.mCanprint = False Then Me.ToolStripPrint.Enabled = False
                ' A false Canopen here only closes the connection early. In this class mCanopen
                ' has no other effect, and the form stays open.
                If Me.mCanopen = False Then myConn.Close()
                If Me.mCandesign = False Then Me.ToolStripDesign.Enabled = False
            End If
            ' Closes the connection in the normal path. The Catch closes it too, since this
            ' routine has no Finally.
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each CheckedChanged handler runs whenever its button's Checked value changes, including when
    ''' it becomes unchecked, and none tests Checked. The layout left on screen is whatever the last
    ''' handler to run in a change sets. This one shows only the date range.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label3.Text = ""
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = False
        Me.BtnSeek1.Visible = False
        ' Both status combos go back to their first entry, and both must hold at least one item or
        ' this line throws.
        Me.ComboMsgstatus.SelectedIndex = 0
        Me.ComboMsgstatus.Visible = False
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
    End Sub
    ''' <summary>
    ''' Layout for the by-user message report: dates plus the code box and the search button that
    ''' fills it.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label3.Text = "รหัสผู้บันทึก"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = True
        Me.BtnSeek1.Visible = True
        Me.ComboMsgstatus.SelectedIndex = 0
        Me.ComboMsgstatus.Visible = False
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
    End Sub
    ''' <summary>
    ''' Layout for the message-status report: dates plus ComboMsgstatus. The code box is cleared and
    ''' hidden so a stale code is not shown.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label3.Text = "สถานะ"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        Me.BtnSeek1.Visible = False
        Me.ComboMsgstatus.SelectedIndex = 0
        Me.ComboMsgstatus.Visible = True
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
    End Sub
    ''' <summary>
    ''' Layout for the by-day logbook report. Label3 is given a text but stays hidden, so that text
    ''' never appears here.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = False
        Me.BtnSeek1.Visible = False
        Me.ComboMsgstatus.SelectedIndex = 0
        Me.ComboMsgstatus.Visible = False
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
    End Sub
    ''' <summary>
    ''' Layout for the by-person logbook report, reusing TxtCode and BtnSeek1 just like the by-user
    ''' message report.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label3.Text = "รหัสผู้รับเรื่อง"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = True
        Me.BtnSeek1.Visible = True
        Me.ComboMsgstatus.SelectedIndex = 0
        Me.ComboMsgstatus.Visible = False
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = False
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
    End Sub
    ''' <summary>
    ''' Layout for the logbook-status report: dates plus ComboLogstatus, with the message status
    ''' combo hidden.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label3.Text = "สถานะ"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.Label3.Visible = True
        Me.TxtCode.Text = ""
        Me.TxtCode.Visible = False
        Me.BtnSeek1.Visible = False
        Me.ComboMsgstatus.SelectedIndex = 0
        Me.ComboMsgstatus.Visible = False
        Me.ComboLogstatus.SelectedIndex = 0
        Me.ComboLogstatus.Visible = True
        Me.Txtdaybegin.Visible = True
        Me.Txtdayend.Visible = True
    End Sub
    ''' <summary>
    ''' BtnSeek1 is shown only for the by-user and by-person reports, and both branches do the same
    ''' thing: open the person search modally, then copy its result into TxtCode.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If Me.RadioButton2.Checked Then
            Dim mForm As New Frm_seekpersoncode
            ' The search form is placed at fixed coordinates, then shown modally with this form as
            ' owner, so the code below runs only after it closes.
            mForm.Location = New Point(159, 101)
            mForm.ShowDialog(Me)
            mForm.Dispose()
            ' The chosen code is passed back through the shared myFormParameterStrA, read after
            ' the dialog is disposed. TxtCode takes whatever that variable holds at this point.
            Me.TxtCode.Text = myFormParameterStrA
        End If
        If Me.RadioButton5.Checked Then
            Dim mForm As New Frm_seekpersoncode
            mForm.Location = New Point(159, 101)
            mForm.ShowDialog(Me)
            mForm.Dispose()
            Me.TxtCode.Text = myFormParameterStrA
        End If
    End Sub
End Class
