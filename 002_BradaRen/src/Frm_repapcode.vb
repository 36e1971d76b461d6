' Builds supplier (Apcode) listing reports with Stimulsoft from an OleDb database. The user picks
' one of seven report options with RadioButton1 to RadioButton7 and fills in either a code range,
' a group code or a combo selection. PrintData or DesignReport then reopens the shared connection
' myConn, runs a parameterized query into a DataSet, loads the matching .mrt template from
' myReportPath, and either previews the report or opens the designer. On load, CleckPermission
' reads the Permission row for the current user and this form and sets the three permission flags
' that both actions check first.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_repapcode
    ''' <summary>
    ''' Permission flags start True and keep that value when CleckPermission finds no Permission row
    ''' for this user and form. Only mCanprint and mCandesign are checked later, in PrintData and
    ''' DesignReport.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Load order matters: permissions are read first so the toolbar buttons are disabled before
    ''' use, then ClearText puts the inputs into the default code-range mode.
    ''' </summary>
    Private Sub Frm_repapcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(BtnSeekBegin, "ค้นหารหัส")
        Me.ToolTip.SetToolTip(BtnSeekEnd, "ค้นหารหัส")
        ' This opens and closes myConn itself, so the form does not keep a connection open after
        ' loading.
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts for the form. Enter and Down move focus forward, and Up moves it back, by
    ''' sending Tab or Shift+Tab. F4 clears, F5 prints, F6 opens the designer and F9 closes the
    ''' form.
    ''' </summary>
    Private Sub Frm_repapcode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then '13
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' The plus sign in the SendKeys string means Shift, so focus moves to the previous
            ' control.
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then 'ล้าง
            ClearText()
        End If

        ' The function-key checks are separate If blocks rather than part of the ElseIf chain, but
        ' each tests a different key, so at most one action runs per key press.
        If e.KeyCode = Keys.F5 Then 'พิมพ์
            PrintData()
        End If

        If e.KeyCode = Keys.F6 Then 'ออกแบบ
            DesignReport()
        End If

        If e.KeyCode = Keys.F9 Then 'ออก
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled here
    ''' and not processed a second time.
    ''' </summary>
    Private Sub Frm_repapcode_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to the same layout as the code-range option: two labelled code boxes with
    ''' seek buttons, and all combos hidden and set back to their first item.
    ''' </summary>
    Private Sub ClearText()
        Label1.Text = "ตั้งแต่รหัส"
        Label2.Text = "ถึงรหัส"

        Label1.Visible = True
        Label2.Visible = True

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True

        ' SelectedIndex = 0 requires every combo to hold at least one item; an empty combo would
        ' throw here.
        ComboArlevel.SelectedIndex = 0
        ComboArlevel.Visible = False
        ComboArsex.SelectedIndex = 0
        ComboArsex.Visible = False
        ComboArtype.SelectedIndex = 0
        ComboArtype.Visible = False
        ComboMonth.SelectedIndex = 0
        ComboMonth.Visible = False

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = True

        ' Checking RadioButton1 raises its CheckedChanged handler only if it was not already
        ' checked. The control settings above therefore apply the layout directly in both cases.
        RadioButton1.Checked = True

        RadioButton1.Focus()
        TxtCodeBegin.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Runs the query for whichever options are checked, and shows a preview for each one that
    ''' returns rows. Every branch follows the same steps: build SQL, fill the DataSet table named
    ''' by aDesc, stop with a message if it is empty, then load, compile, set the variables
    ''' Companyname, Printname and ShowCondition, register data and show. Any exception is reported
    ''' in a message box, and the Finally block always restores the cursor and closes myConn.
    ''' </summary>
    Private Sub PrintData()
        Dim oCmd As OleDbCommand
        Dim cmdtxt As String
        Dim ddreader As OleDbDataReader

        Dim mReport As StiReport
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet

        Dim aFile As String
        Dim aShowCondition As String
        Dim aSelectCode As String

        Dim aDesc As String

        Try
            ' Exit Sub inside Try still runs the Finally block, so the cursor is reset and myConn
            ' is closed even on this early return.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            mReport = New StiReport
            oCmd = New OleDbCommand
            ' The shared connection is closed if it is already open, then reopened with myStrConn,
            ' so each run starts from a fresh open connection.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The options are separate If blocks rather than ElseIf, so every checked option runs
            ' its own query and report.
            If RadioButton1.Checked = True Then 'รหัส
                aFile = myReportPath & "\Rep_apcodebyapcode.mrt"

                ' OleDb binds ? placeholders by position and not by name, so the two AddWithValue
                ' calls below must stay in the same order as the ? marks. BETWEEN includes both
                ' ends; for example, codes A001 to A005 return A001 and A005 as well as the codes
                ' between them.
                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apcode Between ? And ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                ' ShowCondition is the header text that echoes the chosen range. With both boxes
                ' empty, the range is empty string to empty string, which usually returns no rows
                ' and leads to the no-data message.
                aShowCondition = " ตั้งแต่รหัส : " & TxtCodeBegin.Text & "  ถึงรหัส : " & TxtCodeEnd.Text & " "
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeBegin", TxtCodeBegin.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeEnd", TxtCodeEnd.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                ' An empty result stops here with a message instead of opening an empty report.
                ' The return still passes through Finally.
                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                ' The script language is set before Load and Compile. The variables are assigned
                ' after Compile, through the report indexer.
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                ' RegData hands the DataSet to the report, whose data source must match the table
                ' name in aDesc (Apcode here).
                mReport.RegData(myDataSet)
                mReport.Show()
            End If

            ' This branch filters by supplier type. The parameter is only the first character of
            ' the ComboArtype text.
            If RadioButton2.Checked = True Then 'ประเภท
                aFile = myReportPath & "\Rep_apcodebyaptype.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Aptype = ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                aShowCondition = " ประเภทผู้จำหน่าย : " & ComboArtype.Text
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                ' Mid(text, 1, 1) takes the leading character. For example, a combo item "2 xxx"
                ' sends "2", so the items must start with the one-character type code.
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Aptype", Mid(ComboArtype.Text, 1, 1))
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                mReport.RegData(myDataSet)
                mReport.Show()

            End If

            ' This branch filters by group code. It first looks up the group description for the
            ' header, then queries the suppliers in that group.
            If RadioButton3.Checked = True Then 'กลุ่ม
                Dim aRs As String = ""
                ' A separate OleDbCommand on the same open connection is used for the lookup. Its
                ' reader must be closed before the data adapter below can use myConn.
                cmdtxt = "Select * From Apgroupcode Where Apgroupcode = ? "
                With oCmd
                    .CommandType = CommandType.Text
                    .CommandText = cmdtxt
                    .Connection = myConn
                    .Parameters.AddWithValue("@Apgroupcode", TxtCodeBegin.Text)
                    ddreader = .ExecuteReader
                End With
                ' Read is called once; HasRows then decides whether a description exists. If no
                ' group matches, aRs stays empty and the header ends in " -" with nothing after
                ' it.
                ddreader.Read()
                If ddreader.HasRows Then
                    ' The field is assigned straight to a String; a DBNull value would throw and
                    ' be caught by the outer Catch.
                    aRs = ddreader("Apgroupdes")
                End If
                ddreader.Close()

                aFile = myReportPath & "\Rep_apcodebyapgroupcode.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apgroupcode = ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                ' The header is built from the typed group code followed by the looked-up
                ' description.
                aShowCondition = " กลุ่มผู้จำหน่าย : " & TxtCodeBegin.Text & " -" & aRs & ""
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Apgroupcode", TxtCodeBegin.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                mReport.RegData(myDataSet)
                mReport.Show()
            End If

            ' This branch filters by supplier level. It uses the first character of the
            ' ComboArlevel text, in the same way as the type branch.
            If RadioButton4.Checked = True Then 'ระดับ
                aFile = myReportPath & "\Rep_apcodebyaplevel.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Aplevel = ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                aShowCondition = " ระดับผู้จำหน่าย : " & ComboArlevel.Text
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Aplevel", Mid(ComboArlevel.Text, 1, 1))
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                mReport.RegData(myDataSet)
                mReport.Show()

            End If

            ' This branch filters by month using a LIKE pattern on the Apbirthday text.
            If RadioButton5.Checked = True Then 'เดือน
                aFile = myReportPath & "\Rep_apcodebyapbirthday.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apbirthday Like ?  "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                aShowCondition = " เดือน : " & ComboMonth.Text
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                ' The first two characters of the month combo go between slashes. For example, "03
                ' xxx" gives the pattern %/03/%, which matches a stored value such as 15/03/1980.
                ' The combo items must therefore start with a two-digit month.
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Apbirthday", "%/" & Mid(ComboMonth.Text, 1, 2) & "/%")
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                mReport.RegData(myDataSet)
                mReport.Show()

            End If

            ' This branch uses the same code range as RadioButton1, but reads from View_apcode.
            If RadioButton6.Checked = True Then 'ที่อยู่/โทรศัพท์
                aFile = myReportPath & "\Rep_apcodebyaptel.mrt"

                ' The DataSet table is named View_apcode in this branch, so the .mrt template must
                ' expect that name rather than Apcode.
                aSelectCode = "Select * From View_apcode"
                aSelectCode = aSelectCode & " Where Apcode Between ? And ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "View_apcode"
                aShowCondition = " ตั้งแต่รหัส : " & TxtCodeBegin.Text & "  ถึงรหัส : " & TxtCodeEnd.Text & " "
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeBegin", TxtCodeBegin.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeEnd", TxtCodeEnd.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                mReport.RegData(myDataSet)
                mReport.Show()

            End If

            ' This branch uses the same code range and table as RadioButton1 but loads the
            ' direct-mail template.
            If RadioButton7.Checked = True Then 'direct mail
                aFile = myReportPath & "\Rep_apdirectmail.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apcode Between ? And ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                aShowCondition = " ตั้งแต่รหัส : " & TxtCodeBegin.Text & "  ถึงรหัส : " & TxtCodeEnd.Text & " "
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeBegin", TxtCodeBegin.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeEnd", TxtCodeEnd.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                If myDataSet.Tables(aDesc).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.Compile()

                mReport("Companyname") = myCompanyName
                mReport("Printname") = myUserName
                mReport("ShowCondition") = aShowCondition

                mReport.RegData(myDataSet)
                mReport.Show()
            End If

        Catch ex As Exception
            ' Any failure from opening the connection, the query, or loading or compiling the
            ' template ends up here. The message box shows the exception text appended to a fixed
            ' prefix.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' This block runs on normal completion, on an early Exit Sub and after an exception.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub


    ''' <summary>
    ''' Opens the Stimulsoft designer for the template of each checked option, with data from the
    ''' same queries that PrintData uses. Unlike PrintData, it does not stop on an empty result and
    ''' does not set the Companyname, Printname or ShowCondition variables. A single StiReport
    ''' instance is shared by all branches.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim mReport As New StiReport
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet

        Dim aFile As String
        Dim aSelectCode As String
        Dim aDesc As String

        ' Errors are handled in the same way as in PrintData, and myConn is always closed in
        ' Finally.
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The SQL and parameters here repeat those of the matching PrintData branch, so a
            ' change to one should be made to both.
            If RadioButton1.Checked = True Then 'รหัส
                aFile = myReportPath & "\Rep_apcodebyapcode.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apcode Between ? And ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeBegin", TxtCodeBegin.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeEnd", TxtCodeEnd.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                ' In every designer branch, Compile is called before ScriptLanguage is set and the
                ' template is loaded.
                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)

                ' The DataSet is registered so the designer can show the same fields that
                ' PrintData provides.
                mReport.RegData(myDataSet)
                ' Design opens the designer for the loaded template; Finally runs only after this
                ' call returns.
                mReport.Design()
            End If

            If RadioButton2.Checked = True Then 'ประเภท
                aFile = myReportPath & "\Rep_apcodebyaptype.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Aptype = ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Aptype", Mid(ComboArtype.Text, 1, 1))
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)

                mReport.RegData(myDataSet)
                mReport.Design()

            End If

            ' This branch uses the group code from TxtCodeBegin, but does not look up the group
            ' description as PrintData does.
            If RadioButton3.Checked = True Then 'กลุ่ม
                aFile = myReportPath & "\Rep_apcodebyapgroupcode.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apgroupcode = ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                ' The group code is used directly as the only positional parameter.
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Apgroupcode", TxtCodeBegin.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)

                mReport.RegData(myDataSet)
                mReport.Design()

            End If

            If RadioButton4.Checked = True Then 'ระดับ
                aFile = myReportPath & "\Rep_apcodebyaplevel.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Aplevel = ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Aplevel", Mid(ComboArlevel.Text, 1, 1))
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)

                mReport.RegData(myDataSet)
                mReport.Design()
            End If

            If RadioButton5.Checked = True Then 'เดือน
                aFile = myReportPath & "\Rep_apcodebyapbirthday.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apbirthday Like ?  "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                ' This is the same month pattern as in PrintData. For example, "11 xxx" gives
                ' %/11/%.
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@Apbirthday", "%/" & Mid(ComboMonth.Text, 1, 2) & "/%")
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)

                mReport.RegData(myDataSet)
                mReport.Design()

            End If

            ' The table name View_apcode must match the name used in PrintData so the designer
            ' sees the same data source.
            If RadioButton6.Checked = True Then 'ที่อยู่/โทรศัพท์
                aFile = myReportPath & "\Rep_apcodebyaptel.mrt"

                aSelectCode = "Select * From View_apcode"
                aSelectCode = aSelectCode & " Where Apcode Between ? And ? "
                aSelectCode = aSelectCode & " Order By Apcode"
                aDesc = "View_apcode"

                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeBegin", TxtCodeBegin.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeEnd", TxtCodeEnd.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)
                mReport.RegData(myDataSet)
                mReport.Design()

            End If

            ' This branch uses the direct-mail template with the same code range query as
            ' RadioButton1.
            If RadioButton7.Checked = True Then 'direct mail
                aFile = myReportPath & "\Rep_apdirectmail.mrt"

                aSelectCode = "Select * From Apcode"
                aSelectCode = aSelectCode & " Where Apcode Between ? And ? "
                aSelectCode = aSelectCode & " Order By Apcode"

                aDesc = "Apcode"
                myDataAdapter = New System.Data.OleDb.OleDbDataAdapter(aSelectCode, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeBegin", TxtCodeBegin.Text)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("@CodeEnd", TxtCodeEnd.Text)
                myDataSet = New System.Data.DataSet
                myDataAdapter.Fill(myDataSet, aDesc)

                mReport.Compile()
                mReport.ScriptLanguage = StiReportLanguageType.VB
                mReport.Load(aFile)

                mReport.RegData(myDataSet)
                mReport.Design()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name, and copies its
    ''' flags into the fields. The matching toolbar items are disabled when a flag is False. If no
    ''' row is found, every flag keeps its True default, and if an error occurs, only a message is
    ''' shown.
    ''' </summary>
    Private Sub CleckPermission()
        Dim oCmd As New OleDbCommand
        ' Me.Name is used as the lookup key, so renaming the form changes which Permission row
        ' applies.
        Dim aFormName As String = Me.Name
        Dim cmdtxt As String
        Dim ddreader As OleDbDataReader
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The two ? placeholders are filled by position: user code first, then form name.
            cmdtxt = "Select * From Permission Where Personcode= ? "
            cmdtxt = cmdtxt & "And Formname= ?"

            With oCmd
                .CommandType = CommandType.Text
                .CommandText = cmdtxt
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", aFormName)
                ddreader = .ExecuteReader
            End With
            ' Read is called once, so only the first matching row is used if there are duplicates.
            ddreader.Read()
            If ddreader.HasRows Then
                ' Each column value is converted to Boolean on assignment; a null value would
                ' throw and be caught below.
                mCanopen = ddreader("Canopen")
                mCanprint = ddreader("Canprint")
                mCandesign = ddreader("Candesign")

                ' Disabling the toolbar item only blocks the button. The F5 key still calls
                ' PrintData, which is why PrintData checks mCanprint itself.
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If

                ' When opening is not allowed, the only effect is closing the connection; the form
                ' itself stays open.
                If mCanopen = False Then
                    myConn.Close()
                End If

                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
            End If

            ' The connection is closed on the normal path; the Catch block closes it on the error
            ' path.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Code-range mode: both code boxes and both seek buttons are shown and cleared, and all combos
    ''' are hidden. RadioButton6 and RadioButton7 use the same layout.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Text = "ตั้งแต่รหัส"
        Label2.Text = "ถึงรหัส"
        Label1.Visible = True
        Label2.Visible = True

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = True
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Type mode: the code boxes and seek buttons are hidden and only ComboArtype is shown;
    ''' PrintData reads its first character.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ประเภทผู้จำหน่าย"
        Label1.Visible = True
        Label2.Visible = False

        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = True
        ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Group mode: only the first code box and its seek button stay visible, because this option
    ''' uses a single group code.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "รหัสกลุ่มผู้จำหน่าย"
        Label1.Visible = True
        Label2.Visible = False

        ' BtnSeekBegin opens the group seek dialog in this mode; see BtnSeekBegin_Click.
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = False

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Level mode: only ComboArlevel is shown, and the code boxes are cleared and hidden.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "ระดับผู้จำหน่าย"
        Label1.Visible = True
        Label2.Visible = False

        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = True
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Month mode: only ComboMonth is shown; PrintData reads its first two characters as the month.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "เดือน"
        Label1.Visible = True
        Label2.Visible = False

        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = True
    End Sub

    ''' <summary>
    ''' Uses the same layout as RadioButton1, because this option also takes a code range.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ตั้งแต่รหัส"
        Label2.Text = "ถึงรหัส"
        Label1.Visible = True
        Label2.Visible = True

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = True
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Uses the same layout as RadioButton1, because the direct-mail option also takes a code
    ''' range.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Label1.Text = "ตั้งแต่รหัส"
        Label2.Text = "ถึงรหัส"
        Label1.Visible = True
        Label2.Visible = True

        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True

        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = True
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the seek dialog that matches the current option, then copies the shared value
    ''' myFormParameterStrA into the start code box. The value is read after the dialog is disposed,
    ''' so the seek form must set it before it closes.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        ' Options 1, 6 and 7 all filter on Apcode, so they share the supplier seek dialog.
        If RadioButton1.Checked = True Or RadioButton6.Checked = True Or RadioButton7.Checked = True Then
            Dim aForm As New Frm_seekapcode
            aForm.Location = New Point(159, 101)
            aForm.ShowDialog(Me)
            aForm.Dispose()
            ' Whatever value myFormParameterStrA holds when the dialog returns is copied into the
            ' box, even if the dialog was closed without a choice.
            TxtCodeBegin.Text = myFormParameterStrA
        End If

        ' Group mode fills TxtCodeBegin with a group code, which PrintData passes as the
        ' Apgroupcode parameter.
        If RadioButton3.Checked = True Then
            Dim aForm As New Frm_seekapgroupcode
            aForm.Location = New Point(159, 101)
            aForm.ShowDialog(Me)
            aForm.Dispose()
            TxtCodeBegin.Text = myFormParameterStrA
        End If

        ' In this mode the code box and seek button are hidden by RadioButton4_CheckedChanged, so
        ' the button is not shown when this branch would run.
        If RadioButton4.Checked = True Then
            Dim aFom As New Frm_seeknationcode
            aFom.Location = New Point(159, 101)
            aFom.ShowDialog(Me)
            aFom.Dispose()
            TxtCodeBegin.Text = myFormParameterStrA
        End If

        ' The month layout also hides the seek button, so this branch is not reached from a
        ' visible button.
        If RadioButton5.Checked = True Then
            Dim aForm As New Frm_seekocccode
            aForm.Location = New Point(159, 101)
            aForm.ShowDialog(Me)
            aForm.Dispose()
            TxtCodeBegin.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Fills the end of the code range. It acts only for options 1, 6 and 7, the only layouts where
    ''' BtnSeekEnd and TxtCodeEnd are visible.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton1.Checked = True Or RadioButton6.Checked = True Or RadioButton7.Checked = True Then
            Dim aForm As New Frm_seekapcode
            aForm.Location = New Point(159, 101)
            aForm.ShowDialog(Me)
            aForm.Dispose()
            TxtCodeEnd.Text = myFormParameterStrA
        End If
    End Sub
End Class
