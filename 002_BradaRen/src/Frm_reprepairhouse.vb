''' <summary>
''' Windows form that produces room-repair and housekeeping reports, either previewed or opened in
''' the Stimulsoft designer. Six radio buttons pick the report: by date range, by date range plus
''' person code, or by date range plus a status code. Each radio button's CheckedChanged handler
''' shows and hides the matching filter controls. PrintData and DesignReport both read those
''' controls to build an OleDb query, fill a DataSet and hand it to a report template from
''' myReportPath. Load runs CleckPermission first, which sets three access flags and toolbar buttons
''' from the Permission table, and then ClearText; all database work shares myConn, which each
''' routine reopens and then closes.
''' </summary>
Public Class Frm_reprepairhouse
    ''' <summary>
    ''' Copied from the Canopen column by CleckPermission; stays True when no Permission row matches
    ''' this user and form.
    ''' </summary>
    Private mCanopen As Boolean = True
    ''' <summary>
    ''' Gates PrintData at its start and the Print toolbar button. Defaults to True, so a user
    ''' without a Permission row can print.
    ''' </summary>
    Private mCanprint As Boolean = True
    ''' <summary>
    ''' Gates DesignReport before it touches the connection, and the Design toolbar button. Defaults
    ''' to True, the same as mCanprint.
    ''' </summary>
    Private mCandesign As Boolean = True
    ''' <summary>
    ''' CleckPermission runs before ClearText, so the toolbar is already enabled or disabled when
    ''' the form first appears. ClearText then sets up the default by-day repair layout.
    ''' </summary>
    Private Sub Frm_reprepairhouse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Tooltip for the lookup button. The button itself stays hidden until a by-person report
        ' is selected.
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Form-level shortcuts mirror the toolbar: F4, F5, F6 and F9 call the same routines as Clear,
    ''' Print, Design and Exit. Because of that, the permission flags checked inside PrintData and
    ''' DesignReport also apply to the keys.
    ''' </summary>
    Private Sub Frm_reprepairhouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait pushes a Tab keystroke, which moves focus to the next control in tab order.
            ' Enter and Down arrow therefore both act like Tab.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' In SendKeys syntax "+" means Shift, so Up arrow sends Shift+Tab and moves focus back
            ' one control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab. Marking the Return character as handled stops
    ''' it from also reaching the focused control as a keypress.
    ''' </summary>
    Private Sub Frm_reprepairhouse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = CType(ChrW(Keys.Return), Char) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the by-day repair report. Both date pickers are set to the current
    ''' moment, and the person code is emptied and hidden. The status combo goes back to its first
    ''' item.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False
        ' SelectedIndex 0 requires ComboStatus to hold at least one item. With an empty list this
        ' assignment throws.
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = False
        Txtdaybegin.Visible = True
        ' Both ends of the range start at the same value, so the default query covers a single
        ' date until the user changes either picker.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        TxtCode.Text = ""
        TxtCode.Visible = False
        ' Setting Checked raises RadioButton1_CheckedChanged only when the value actually changes.
        ' If RadioButton1 is already checked, its handler does not run here, so ComboRepairstatus
        ' is not reset by this call.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Each checked radio button chooses a template file, a SQL text, a DataTable name and a
    ''' caption. The rows are filled; if none come back, a message is shown instead of a report.
    ''' Otherwise the template is loaded, compiled, given three variables and the data, then
    ''' previewed. The six tests are independent If blocks rather than ElseIf, so the result depends
    ''' on which buttons report Checked.
    ''' </summary>
    Private Sub PrintData()
        Try


            ' Exit Sub here is inside the Try, so the Finally block still runs and closes myConn.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Dim mReport As New Stimulsoft.Report.StiReport
            Dim mCmd As New OleDb.OleDbCommand
            Dim mReportName As String
            Dim mCondition As String
            '============เปิดการเชื่อมต่อฐานข้อมูล==================
            Dim mConnect As OleDb.OleDbConnection = myConn
            ' An OleDbConnection's ConnectionString can only be assigned while the connection is
            ' closed, so it is closed first. It is then reopened with myStrConn. The adapters
            ' below find it already open and leave it open.
            If mConnect.State = ConnectionState.Open Then mConnect.Close()
            mConnect.ConnectionString = myStrConn
            mConnect.Open()
            ' Setting mConnect to Nothing only drops the local alias. myConn itself stays open for
            ' the Fill calls.
            mConnect = Nothing
            '==========================================
            If RadioButton1.Checked Then
                mReportName = myReportPath & "\Rep_roomrepairbyday.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From View_roomrepair "
                ' The date bounds are spliced into the SQL as whatever text SeekDate returns.
                ' BETWEEN includes both ends of the range. Only the person code or status in the
                ' other branches goes through a placeholder.
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " Order By Docno"
                mTableName = "View_roomrepair"
                ' The caption is sent to the report as ShowCondition. It is built from the
                ' pickers' displayed Text, not from their DateTime values.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                Dim MyDs As New DataSet
                ' Fill stores the rows in a DataTable named mTableName, and the emptiness check on
                ' the next line reads the table back by that same name.
                MyDa.Fill(MyDs, mTableName)
                ' An empty result shows a no-data message and returns before any template is
                ' loaded.
                If MyDs.Tables(mTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The template is loaded with its script language set, then compiled. Companyname,
                ' Printname and ShowCondition are assigned only after Compile, on the compiled
                ' report.
                mReport.Load(mReportName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mCondition
                ' RegData registers the whole DataSet, whose single table carries mTableName. Show
                ' then opens the preview window.
                mReport.RegData(MyDs)
                mReport.Show()
            End If
            If RadioButton2.Checked Then
                mReportName = myReportPath & "\Rep_roomrepairbyperson.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From View_roomrepair "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' OleDb binds "?" placeholders by position, not by the name passed to
                ' AddWithValue. The one parameter added below fills this placeholder. For example,
                ' a code box holding P001 selects rows whose Personcode equals "P001".
                mSqlString += " And Personcode = ? "
                mSqlString += " Order By Docno"
                mTableName = "View_roomrepair"
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้รับมอบหมาย : " & TxtCode.Text & " "
                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                ' TxtCode is filled either by typing or by the BtnSeek1 lookup.
                MyDa.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)
                If MyDs.Tables(mTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mCondition
                mReport.RegData(MyDs)
                mReport.Show()
            End If

            If RadioButton3.Checked Then
                mReportName = myReportPath & "\Rep_roomrepairbystatus.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From  View_roomrepair "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                ' Same date range as the other branches, narrowed to one Repairstatus value
                ' through the placeholder.
                mSqlString += " And  Repairstatus = ? "
                mSqlString += " Order By Docno"
                mTableName = "View_roomrepair"
                ' The caption shows the full combo text, while the query below uses only its first
                ' character.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboRepairstatus.Text & " "
                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                ' Mid$(text, 1, 1) keeps only the first character of the selected item's text. An
                ' item whose text starts with "2" filters on Repairstatus = "2".
                MyDa.SelectCommand.Parameters.AddWithValue("?", Mid$(ComboRepairstatus.Text, 1, 1))
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)
                If MyDs.Tables(mTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mCondition
                mReport.RegData(MyDs)
                mReport.Show()
            End If


            ' Same shape as the by-day repair branch, but it reads View_housekeeping and uses the
            ' housekeeping template.
            If RadioButton4.Checked Then
                mReportName = myReportPath & "\Rep_housekeepingbyday.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From  View_housekeeping "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " Order By Docno"
                mTableName = "View_housekeeping"
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)
                If MyDs.Tables(mTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mCondition
                mReport.RegData(MyDs)
                mReport.Show()
            End If
            ' Housekeeping counterpart of the by-person repair branch, with the same positional
            ' Personcode parameter.
            If RadioButton5.Checked Then
                mReportName = myReportPath & "\Rep_housekeepingbyperson.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From  View_housekeeping "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " And Personcode = ? "
                mSqlString += " Order By Docno"
                mTableName = "View_housekeeping"
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้รับมอบหมาย : " & TxtCode.Text & " "
                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                MyDa.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)
                If MyDs.Tables(mTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mCondition
                mReport.RegData(MyDs)
                mReport.Show()
            End If

            If RadioButton6.Checked Then
                mReportName = myReportPath & "\Rep_housekeepingbystatus.mrt"
                Dim mSqlString, mTableName As String
                ' This branch reads the Housekeepinghead table directly instead of
                ' View_housekeeping. The filled DataTable carries that table's name.
                mSqlString = "Select * From Housekeepinghead "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " And  Status = ? "
                mSqlString += " Order By Docno"
                mTableName = "Housekeepinghead"
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboStatus.Text & " "
                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                ' Takes the first character of ComboStatus, not ComboRepairstatus, because
                ' RadioButton6 shows ComboStatus.
                MyDa.SelectCommand.Parameters.AddWithValue("?", Mid$(ComboStatus.Text, 1, 1))
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)
                If MyDs.Tables(mTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.Compile()
                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = mCondition
                mReport.RegData(MyDs)
                mReport.Show()
            End If

        Catch ex As Exception
            ' Any failure while opening the connection, filling, or loading and compiling the
            ' template ends up here. The exception text is shown and no report is displayed.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally runs on normal completion, on each Exit Sub and after an exception. It
            ' restores the cursor and closes myConn, so the next routine finds the connection
            ' closed.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()

    End Sub
    ''' <summary>
    ''' Runs the same six queries as PrintData, one per checked radio button, but skips the
    ''' empty-result check and the report variables. It opens the Stimulsoft designer on the
    ''' template with the filled DataSet registered. The permission test sits before the Try, so
    ''' returning there leaves the connection untouched.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim mReport As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '============เปิดการเชื่อมต่อฐานข้อมูล==================
            Dim mConnect As OleDb.OleDbConnection = myConn
            If mConnect.State = ConnectionState.Open Then mConnect.Close()
            mConnect.ConnectionString = myStrConn
            mConnect.Open()
            mConnect = Nothing
            '==========================================
            Dim mReportName As String
            If RadioButton1.Checked Then

                mReportName = myReportPath & "\Rep_roomrepairbyday.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From View_roomrepair "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " Order By Docno"
                mTableName = "View_roomrepair"

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                Dim MyDs As New DataSet
                ' Unlike PrintData there is no row-count check, so the designer opens even when
                ' Fill returns no rows.
                MyDa.Fill(MyDs, mTableName)

                mReport.Compile()
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.RegData(MyDs)
                ' Design opens the report designer for the loaded template, with the DataSet
                ' registered as its data.
                mReport.Design()
            End If

            If RadioButton2.Checked Then

                mReportName = myReportPath & "\Rep_roomrepairbyperson.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From View_roomrepair "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " And Personcode = ? "
                mSqlString += " Order By Docno"
                mTableName = "View_roomrepair"

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                ' Positional binding, same as in PrintData: this value fills the single Personcode
                ' placeholder.
                MyDa.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)

                mReport.Compile()
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.RegData(MyDs)
                mReport.Design()
            End If
            If RadioButton3.Checked Then

                mReportName = myReportPath & "\Rep_roomrepairbystatus.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From  View_roomrepair "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " And  Repairstatus = ? "
                mSqlString += " Order By Docno"
                mTableName = "View_roomrepair"

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                ' First character of the repair status combo, as in the matching print branch.
                MyDa.SelectCommand.Parameters.AddWithValue("?", Mid$(ComboRepairstatus.Text, 1, 1))
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)

                mReport.Compile()
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.RegData(MyDs)
                mReport.Design()
            End If



            If RadioButton4.Checked Then

                mReportName = myReportPath & "\Rep_housekeepingbyday.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From  View_housekeeping "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " Order By Docno"
                mTableName = "View_housekeeping"

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)

                mReport.Compile()
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.RegData(MyDs)
                mReport.Design()
            End If

            If RadioButton5.Checked Then

                mReportName = myReportPath & "\Rep_housekeepingbyperson.mrt"
                Dim mSqlString, mTableName As String
                mSqlString = "Select * From  View_housekeeping "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " And Personcode = ? "
                mSqlString += " Order By Docno"
                mTableName = "View_housekeeping"

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                MyDa.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)

                mReport.Compile()
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.RegData(MyDs)
                mReport.Design()
            End If
            If RadioButton6.Checked Then

                mReportName = myReportPath & "\Rep_housekeepingbystatus.mrt"
                Dim mSqlString, mTableName As String
                ' Like the print branch, the status design view reads Housekeepinghead rather than
                ' the housekeeping view.
                mSqlString = "Select * From Housekeepinghead "
                mSqlString += " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSqlString += " And  Status = ? "
                mSqlString += " Order By Docno"
                mTableName = "Housekeepinghead"

                Dim MyDa As New OleDb.OleDbDataAdapter(mSqlString, myConn)
                MyDa.SelectCommand.Parameters.AddWithValue("?", Mid$(ComboStatus.Text, 1, 1))
                Dim MyDs As New DataSet
                MyDa.Fill(MyDs, mTableName)

                mReport.Compile()
                mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                mReport.Load(mReportName)
                mReport.RegData(MyDs)
                mReport.Design()
            End If
        Catch ex As Exception
            ' Errors are reported the same way as in PrintData.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Closing here mirrors PrintData's Finally and covers the normal path as well as
            ' errors.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the Permission row keyed by myUserCode and this form's Name. It copies the three
    ''' Boolean columns into the access flags and disables the Print and Design toolbar buttons when
    ''' they are denied. If no row matches, all three flags keep their True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCmd As New OleDb.OleDbCommand
        Dim mFormname As String = Me.Name
        Try
            ' The command below runs on myConn, so the connection is reset and opened the same way
            ' as in the report routines.
            Dim mConnect As OleDb.OleDbConnection = myConn
            If mConnect.State = ConnectionState.Open Then mConnect.Close()
            mConnect.ConnectionString = myStrConn
            mConnect.Open()
            mConnect = Nothing
            Dim mSql As String
            ' The two placeholders are bound in order: the user code first for Personcode, then
            ' the form name for Formname.
            mSql = "Select * From Permission Where Personcode=? "
            mSql += "And Formname=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", mFormname)
                Dim mDr As OleDb.OleDbDataReader = .ExecuteReader
                ' Read moves to the first row, and HasRows tells whether any row came back. If
                ' several rows match, only the first one's values are used.
                mDr.Read()
                If mDr.HasRows Then
                    ' The column values are converted to Boolean implicitly. A DBNull in any of
                    ' these columns throws, which leaves any flags set before it and lands in the
                    ' Catch.
                    mCanopen = mDr.Item("Canopen")
                    mCanprint = mDr.Item("Canprint")
                    mCandesign = mDr.Item("Candesign")
                    ' Disabling the button does not block F5. PrintData repeats the mCanprint
                    ' check itself.
                    If mCanprint = False Then
                        ToolStripPrint.Enabled = False
                    End If
                    If mCanopen = False Then

                        myConn.Close()
                    End If
                    If mCandesign = False Then
                        ToolStripDesign.Enabled = False
                    End If
                End If
                ' Closes the connection on the success path; the Catch closes it when the lookup
                ' fails.
                myConn.Close()
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
 

    ''' <summary>
    ''' Layout for the by-day repair report: only the two dates are shown. None of the handlers
    ''' tests its own Checked value, so each runs both when its button is checked and when it is
    ''' unchecked. For that reason every handler sets every filter control, not just the ones it
    ''' shows.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False
        ' Both combos return to their first item whenever the report type changes, so a status
        ' picked for one report does not carry into another.
        ComboRepairstatus.SelectedIndex = 0
        ComboRepairstatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ' The person code is also cleared on every switch, so a code looked up for one report is
        ' dropped.
        TxtCode.Text = ""
        TxtCode.Visible = False

    End Sub

    ''' <summary>
    ''' Layout for the by-person repair report: the dates plus the code box and its lookup button.
    ''' Label3 becomes the assignee-code caption.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้รับมอบหมาย"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True
        ComboRepairstatus.SelectedIndex = 0
        ComboRepairstatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Layout for the repair-status report: the dates plus ComboRepairstatus, whose first character
    ''' PrintData and DesignReport bind to Repairstatus.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "สถานะ"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = False
        BtnSeek1.Visible = False
        ComboRepairstatus.SelectedIndex = 0
        ComboRepairstatus.Visible = True
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Same layout as RadioButton1, because the housekeeping-by-day report also needs only the date
    ''' range.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False
        ComboRepairstatus.SelectedIndex = 0
        ComboRepairstatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Same layout as RadioButton2, for the housekeeping-by-person report, which binds TxtCode to
    ''' Personcode.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้รับมอบหมาย"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True
        ComboRepairstatus.SelectedIndex = 0
        ComboRepairstatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Layout for the housekeeping-status report: ComboStatus is shown instead of
    ''' ComboRepairstatus, matching the Status filter on Housekeepinghead.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "สถานะ"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = False
        BtnSeek1.Visible = False
        ComboRepairstatus.SelectedIndex = 0
        ComboRepairstatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboStatus.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' The lookup button is visible only for RadioButton2 and RadioButton5, and it acts only under
    ''' those two. Both branches are identical because both reports share the TxtCode box.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(159, 101)
            ' ShowDialog blocks until the lookup form closes, so the line that reads the result
            ' runs after the user has finished with it. Dispose is needed because a form shown
            ' with ShowDialog is not disposed when it closes.
            frm.ShowDialog(Me)
            frm.Dispose()
            ' The code box takes whatever myFormParameterStrA holds once the dialog has returned.
            Me.TxtCode.Text = myFormParameterStrA


        End If
        ' Housekeeping-by-person counterpart of the block above; it fills the same TxtCode box.
        If RadioButton5.Checked Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Me.TxtCode.Text = myFormParameterStrA


        End If

    End Sub
End Class
