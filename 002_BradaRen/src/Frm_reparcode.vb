Imports System.Data.OleDb
Imports Stimulsoft.Report
''' <summary>
''' Customer list report screen. It runs one of ten parameterised queries against Arcode or
''' View_arcode and shows or designs the matching template.
''' </summary>
Public Class Frm_reparcode
    ''' <summary>
    ''' All rights start as True and are lowered only by a matching Permission row.
    ''' </summary>
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' Checked at the top of PrintData. It is also mirrored in ToolStripPrint.Enabled by
    ''' CleckPermission, so both the toolbar button and F5 respect it.
    ''' </summary>
    Dim mCanprint As Boolean = True
    ''' <summary>
    ''' Checked at the top of DesignReport. CleckPermission also disables ToolStripDesign when a
    ''' Permission row sets it to False.
    ''' </summary>
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Sets tooltips, then reads permissions (which may disable toolbar buttons), then applies the
    ''' default input state.
    ''' </summary>
    Private Sub Frm_reparcode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------------------------------------
        ToolTip.SetToolTip(BtnSeekBegin, "ค้นหารหัส")
        ' Both seek buttons get their tooltip before CleckPermission runs. The tooltips therefore
        ' exist even if the permission query fails and shows its warning.
        ToolTip.SetToolTip(BtnSeekEnd, "ค้นหารหัส")
        '------------------------------------------------------------
        CleckPermission()
        ' ClearText does no database work. It runs after CleckPermission has opened and closed the
        ' shared connection, and it leaves the form in the customer-code range layout with focus
        ' on the begin code box.
        ClearText()
    End Sub
    ''' <summary>
    ''' F4, F5, F6 and F9 mirror the Clear, Print, Design and Exit toolbar items by calling the same
    ''' methods. Permission checks for printing and designing therefore still apply, because they
    ''' live inside PrintData and DesignReport.
    ''' </summary>
    Private Sub Frm_reparcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so these keys reach the form before the focused control. Enter and
        ' Down move focus forward like Tab; Up moves back with Shift+Tab.
        If e.KeyCode = Keys.Enter Then
            ' SendWait waits until the simulated Tab has been processed. Focus has therefore moved
            ' before the handler returns and the next key is read.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ' Same reset as the Clear toolbar item. It empties both code boxes and switches back
            ' to the first report type.
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' Runs the same print path as the toolbar button. mCanprint is tested inside
            ' PrintData, not here.
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            ' Runs the same design path as the toolbar button. mCandesign is tested inside
            ' DesignReport, not here.
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub Frm_reparcode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled so it is not passed on to the focused control after
        ' KeyDown has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    ''' <summary>
    ''' Shares ClearText with F4 and with Load, so all three leave the screen in the same state.
    ''' </summary>
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns the screen to the customer-code range report: both code boxes shown and empty, and
    ''' every combo hidden on its first item.
    ''' </summary>
    Private Sub ClearText()
        ' These two label texts match the ones set by the RadioButton1, 9 and 10 handlers, so the
        ' range layout looks the same however it is reached.
        Label1.Text = "ตั้งแต่รหัส"
        Label2.Text = "ถึงรหัส"
        Label1.Visible = True
        Label2.Visible = True
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = True
        ' Each combo is reset to its first item so the Mid calls in PrintData and DesignReport
        ' never get empty text.
        ComboArlevel.SelectedIndex = 0
        ' The combos are hidden but keep index 0. A later switch to a combo-based report type
        ' shows the first item until the user picks another.
        ComboArlevel.Visible = False
        ComboArsex.SelectedIndex = 0
        ComboArsex.Visible = False
        ComboArtype.SelectedIndex = 0
        ComboArtype.Visible = False
        ComboMonth.SelectedIndex = 0
        ComboMonth.Visible = False
        ' Emptying the code boxes here means a Between query run straight after a reset compares
        ' against empty text. It then normally returns no rows and shows the no-data message.
        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = True
        ' If RadioButton1 is already checked, setting it again raises no CheckedChanged. That is
        ' why the labels and visibility are set directly above.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        ' Focus ends on TxtCodeBegin, so the user can type the first code right away.
        TxtCodeBegin.Focus()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Runs the query for the checked report type. It stops with a message when the query returns
    ''' no rows; otherwise it fills the template with company, user and filter text and shows it.
    ''' </summary>
    Private Sub PrintData()
        '------------------------------------------------------------------------------------------------------------------------
        Dim MyCmd As OleDbCommand
        ' Template path for the selected type. It is built from myReportPath plus a fixed file
        ' name, and Load raises into the Catch below if the file is not there.
        Dim myrptfile As String
        Dim MyAdapter As OleDbDataAdapter
        Dim Mydataset As DataSet
        ' myTablename serves three purposes: it names the DataTable that Fill creates, it is used
        ' for the row-count check, and it is the name RegData exposes to the template.
        Dim myTablename, myCondition As String
        Dim report As StiReport
        ' Used only by the group, nationality and occupation branches to read one description row
        ' before the main query.
        Dim myReader As OleDbDataReader
        Dim myStrSql As String
        ' Each lookup branch uses its own description variable, and each is reset to "" at the
        ' start of that branch.
        Dim mydes, mydes1, mydes2 As String

        '------------------------------------------------------------------------------------------------------------------------
        Try
            ' F5 calls this method directly, bypassing the toolbar button that CleckPermission
            ' disables, so the flag is checked again here.
            If mCanprint = False Then
                ' Return inside the Try still runs Finally, so the cursor is reset and the
                ' connection closed even on this early exit.
                Return
            End If
            ' The wait cursor covers the query, the template load and the compile. Finally puts
            ' back the default cursor on every exit path.
            Cursor.Current = Cursors.WaitCursor
            ' A new StiReport is made on each call. Since only one branch runs, the object is
            ' loaded with exactly one template.
            report = New StiReport
            ' MyCmd is shared by the three description lookups. Its text, connection and
            ' parameters are all set again in each branch.
            MyCmd = New OleDbCommand
            '------------------------------------------------------------------------------------------------------------------------
            With myConn
                ' The shared connection is closed first because OleDbConnection refuses a new
                ' ConnectionString while open. Every entry point on this form reopens it this way.
                If .State = ConnectionState.Open Then .Close()
                ' The connection string is reassigned from myStrConn on every open, so a changed
                ' myStrConn takes effect on the next report.
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Each report type is a separate If. The radio buttons share one GroupBox, so only one
            ' branch runs per call.
            If RadioButton1.Checked = True Then
                ' Range report by customer code. It reads only TxtCodeBegin and TxtCodeEnd; the
                ' combos are ignored.
                myrptfile = myReportPath & "\Rep_arcodebyarcode.mrt"
                ' Select * hands the template every Arcode column, so a template can use any field
                ' without this query changing.
                myStrSql = "Select * From Arcode"
                ' OLE DB binds each ? placeholder by position, not by name, so the begin value
                ' must be added before the end value. The @names given to AddWithValue are only
                ' labels.
                myStrSql = myStrSql & " Where Arcode Between ? And ? "
                myStrSql = myStrSql & " Order By Arcode"
                ' With this name the template sees the rows as a data source called Arcode.
                myTablename = "Arcode"
                ' The heading shows the codes exactly as typed. For example, begin A001 and end
                ' A100 give the range label, A001, the second label, and A100, with the fixed
                ' spacing around them.
                myCondition = " ตั้งแต่รหัส : " & TxtCodeBegin.Text & "  ถึงรหัส : " & TxtCodeEnd.Text & " "
                ' The adapter uses the already open myConn. Fill leaves an open connection open,
                ' so the connection stays usable for the report steps that follow.
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Codes compare in the database's string order, not as numbers. A begin code above
                ' the end code normally returns no rows and ends in the no-data message below.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodebegin", TxtCodeBegin.Text)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodeend", TxtCodeEnd.Text)
                Mydataset = New DataSet
                ' Fill creates a DataTable named Arcode inside Mydataset and loads every matching
                ' row into memory before any report work starts.
                MyAdapter.Fill(Mydataset, myTablename)
                ' On an empty result the connection is closed here and again in Finally. Closing
                ' an already closed OleDbConnection has no effect.
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    ' The template's script language is set to VB before the file is loaded and
                    ' compiled.
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    ' Variables and data are set only after Load and Compile. Every template used
                    ' here receives the same three variables: company name, the printing user and
                    ' the filter text built above.
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    ' RegData exposes the DataSet under the table name given to Fill ("Arcode"
                    ' here, "View_arcode" for the contact report). Renaming it changes the name
                    ' the template sees.
                    report.RegData(Mydataset)
                    ' The rows are already held in Mydataset. Closing the connection in Finally
                    ' after Show therefore does not remove data from the displayed report.
                    report.Show()
                End If
            End If
            ' Customer type report. Its only input is ComboArtype; the code boxes are hidden and
            ' emptied by the RadioButton2 handler.
            If RadioButton2.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyartype.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Artype = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' The heading uses the whole combo item text, label included, while the query
                ' receives only its first character.
                myCondition = " ประเภทลูกค้า : " & ComboArtype.Text
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Combo items are written as "code = label", and only the first character is sent:
                ' "1 = ..." gives "1". An item with a longer code would send only its first
                ' character.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Artype", Mid(ComboArtype.Text, 1, 1))
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Group report in two steps. First a single-row lookup fetches the group description
            ' for the heading, then the adapter fetches the customers in that group.
            If RadioButton3.Checked = True Then
                mydes = ""
                ' The lookup and the main query both bind TxtCodeBegin, so the heading description
                ' and the listed customers always refer to the same code.
                myStrSql = "Select * From Argroupcode Where Argroupcode = ? "
                With MyCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConn
                    ' MyCmd is created once per call. Clearing its parameters keeps the single
                    ' positional ? from picking up a value left by an earlier lookup.
                    .Parameters.Clear()
                    ' Group, nationality and occupation use only TxtCodeBegin; TxtCodeEnd is
                    ' hidden for these types.
                    .Parameters.AddWithValue("@Argroupcode", TxtCodeBegin.Text)
                    ' The reader stays open only until Close below, before the adapter runs its
                    ' own query on the same connection.
                    myReader = .ExecuteReader
                End With
                ' Read returns False when no group matches. mydes then stays "", and the heading
                ' shows only the code followed by " -".
                myReader.Read()
                If myReader.HasRows Then
                    mydes = myReader("Argroupdes")
                End If
                ' The reader is closed before the adapter Fill further down reuses myConn.
                myReader.Close()

                ' The description lookup has no bearing on whether the report opens. Only the
                ' Arcode row count below decides that.
                myrptfile = myReportPath & "\Rep_arcodebyargroupcode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Argroupcode = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' Example: group code G01 with description Walk-in gives " ... : G01 -Walk-in".
                myCondition = " กลุ่มลูกค้า : " & TxtCodeBegin.Text & " -" & mydes
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Exact match on Argroupcode. An empty TxtCodeBegin matches only rows whose group
                ' code is empty text.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Argroupcode", TxtCodeBegin.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Nationality report, built the same way as the group report: a Nationcode lookup
            ' fills mydes1 for the heading, then Arcode is filtered on Nationcode.
            If RadioButton4.Checked = True Then
                mydes1 = ""
                myStrSql = "Select * From Nationcode Where Nationcode = ? "
                With MyCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConn
                    .Parameters.Clear()
                    ' The ? is bound to the code typed or picked into TxtCodeBegin; the hidden
                    ' TxtCodeEnd is not used.
                    .Parameters.AddWithValue("@Nationcode", TxtCodeBegin.Text)
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows Then
                    mydes1 = myReader("Nationdes")
                End If
                myReader.Close()

                myrptfile = myReportPath & "\Rep_arcodebynationcode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Nationcode = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' Example: code TH with description Thai gives the nationality label, a colon,
                ' then "TH -Thai". An unknown code leaves only "TH -".
                myCondition = " สัญชาติ : " & TxtCodeBegin.Text & " -" & mydes1
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Nationcode", TxtCodeBegin.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Occupation report, built the same way as the group report: an Occcode lookup fills
            ' mydes2 for the heading, then Arcode is filtered on Occcode.
            If RadioButton5.Checked = True Then
                mydes2 = ""
                myStrSql = "Select * From Occcode Where Occcode = ? "
                With MyCmd
                    .CommandType = CommandType.Text
                    .CommandText = myStrSql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Occcode", TxtCodeBegin.Text)
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows Then
                    ' Only the first matching Occcode row is read, since Read is called once.
                    mydes2 = myReader("Occdes")
                End If
                myReader.Close()

                myrptfile = myReportPath & "\Rep_arcodebyocccode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Occcode = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' The heading joins the typed code and the looked-up description with " -", as the
                ' group and nationality reports do.
                myCondition = " อาชีพ : " & TxtCodeBegin.Text & " -" & mydes2
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Occcode", TxtCodeBegin.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Customer level report. Its only input is ComboArlevel; the code boxes are hidden by
            ' the RadioButton6 handler.
            If RadioButton6.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyarlevel.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arlevel = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' The full level item text, for example "F = Black List", goes into the heading
                ' unchanged.
                myCondition = " ระดับลูกค้า : " & ComboArlevel.Text
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Same one-character rule as customer type: "F = Black List" sends "F".
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arlevel", Mid(ComboArlevel.Text, 1, 1))
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Birthday report by month. Arbirthday is matched as text with LIKE, not as a date
            ' value.
            If RadioButton7.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyarbirthday.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arbirthday Like ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' The heading shows the full month item, while only its first two characters go
                ' into the pattern.
                myCondition = " เดือน : " & ComboMonth.Text
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Builds a LIKE pattern from the two-digit prefix of the month item. For example,
                ' "03 = ..." gives "%/03/%", which matches any Arbirthday text containing /03/.
                ' Birthday text without the month between two slashes is never returned.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arbirthday", "%/" & Mid(ComboMonth.Text, 1, 2) & "/%")
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Customer sex report. Its only input is ComboArsex.
            If RadioButton8.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyarsex.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arsex = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                ' The full sex item text is shown in the heading; only its leading code is sent to
                ' the query.
                myCondition = " เพศ : " & ComboArsex.Text
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Sex items also carry a one-character code before " = ", so "M = ..." sends "M".
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arsex", Mid(ComboArsex.Text, 1, 1))
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Contact report. It takes the same begin and end code range as RadioButton1 but uses
            ' a different template and source.
            If RadioButton9.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyartel.mrt"
                ' The contact report reads View_arcode instead of Arcode, and its DataTable takes
                ' that name.
                myStrSql = "Select * From View_arcode"
                myStrSql = myStrSql & " Where Arcode Between ? And ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "View_arcode"
                myCondition = " ตั้งแต่รหัส : " & TxtCodeBegin.Text & "  ถึงรหัส : " & TxtCodeEnd.Text & " "
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' The same begin-before-end parameter order as RadioButton1 applies here, because
                ' View_arcode is also queried with two positional ?s.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodebegin", TxtCodeBegin.Text)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodeend", TxtCodeEnd.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
            ' Direct-mail report. Its query, parameters and heading are the same as the
            ' RadioButton1 range report; only the template file differs.
            If RadioButton10.Checked = True Then
                ' Rows are listed in Arcode order, as in every other report on this form.
                myrptfile = myReportPath & "\Rep_directmail.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arcode Between ? And ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                myCondition = " ตั้งแต่รหัส : " & TxtCodeBegin.Text & "  ถึงรหัส : " & TxtCodeEnd.Text & " "
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodebegin", TxtCodeBegin.Text)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodeend", TxtCodeEnd.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                If Mydataset.Tables(myTablename).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Return
                Else
                    report.ScriptLanguage = StiReportLanguageType.VB
                    report.Load(myrptfile)
                    report.Compile()
                    report("Companyname") = myCompanyName
                    report("Printname") = myUserName
                    report("ShowCondition") = myCondition
                    report.RegData(Mydataset)
                    report.Show()
                End If
            End If
        Catch ex As Exception
            ' Any failure ends up here: opening the connection, a query, a missing template, or a
            ' compile error in the template. The exception text follows the fixed Thai prefix, and
            ' no report is shown.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally runs after a normal finish, after each no-data Return and after the Catch,
            ' so the cursor is always restored.
            Cursor.Current = Cursors.Default
            ' Leaves the shared connection closed for the next entry point, which reopens it with
            ' its own close-set-open sequence.
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
    ''' <summary>
    ''' Loads the selected type's template with the same query data as printing and opens the report
    ''' designer.
    ''' </summary>
    Private Sub DesignReport()
        '------------------------------------------------------------------------------------------------------------------------
        Dim MyAdapter As OleDbDataAdapter
        Dim Mydataset As DataSet
        Dim myrptfile, myTablename, myStrSql As String
        Dim report As StiReport
        '------------------------------------------------------------------------------------------------------------------------
        If mCandesign = False Then
            Exit Sub
        End If
        ' The report object is created outside the Try, unlike in PrintData; every branch below
        ' loads its template into this one instance.
        report = New StiReport
        '------------------------------------------------------------------------------------------------------------------------
        Try
            Cursor.Current = Cursors.WaitCursor
            '------------------------------------------------------------------------------------------------------------------------
            With myConn
                ' Same close, set and reopen of the shared connection as in PrintData and
                ' CleckPermission.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                ' Each design branch uses the same template file and table name as the matching
                ' print branch, so a template edited here is the one printing loads.
                myrptfile = myReportPath & "\Rep_arcodebyarcode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arcode Between ? And ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' The range parameters are bound in begin, end order, as in printing, so the
                ' designer previews the same rows the printed report would show.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodebegin", TxtCodeBegin.Text)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodeend", TxtCodeEnd.Text)
                Mydataset = New DataSet
                ' There is no empty-result check here: the designer opens even when the query
                ' returns no rows. Report variables are not set in this path.
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                ' RegData gives the designer the freshly filled Mydataset, so the template's data
                ' source can be checked against real columns and rows.
                report.RegData(Mydataset)
                ' Design opens the designer for the loaded template. Finally then closes the
                ' connection, while the data stays in Mydataset.
                report.Design()
            End If
            ' Customer type in design mode. The filter is the same one-character code taken from
            ' ComboArtype.
            If RadioButton2.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyartype.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Artype = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Artype", Mid(ComboArtype.Text, 1, 1))
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' The group design path skips the Argroupcode description lookup. No heading variable
            ' is set when designing, so the description would not be used.
            If RadioButton3.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyargroupcode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Argroupcode = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' The same exact-match filter on TxtCodeBegin as in printing. An empty box gives
                ' only rows whose group code is empty.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Argroupcode", TxtCodeBegin.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Nationality in design mode. Only the Arcode query runs; there is no Nationcode
            ' lookup.
            If RadioButton4.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebynationcode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Nationcode = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Nationcode", TxtCodeBegin.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Occupation in design mode. Only the Arcode query runs; there is no Occcode lookup.
            If RadioButton5.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyocccode.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Occcode = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Occcode", TxtCodeBegin.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Customer level in design mode, using the first character of the ComboArlevel item.
            If RadioButton6.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyarlevel.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arlevel = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arlevel", Mid(ComboArlevel.Text, 1, 1))
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Birthday month in design mode. The LIKE pattern is built the same way as in
            ' printing, for example "%/03/%" for the third month item.
            If RadioButton7.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyarbirthday.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arbirthday Like ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                ' Mid takes the first two characters of the month item, so each month item must
                ' start with a two-digit month for the pattern to match.
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arbirthday", "%/" & Mid(ComboMonth.Text, 1, 2) & "/%")
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Customer sex in design mode, using the first character of the ComboArsex item.
            If RadioButton8.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyarsex.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arsex = ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arsex", Mid(ComboArsex.Text, 1, 1))
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Contact template in design mode. The table is named View_arcode so the designer sees
            ' the data source under the same name as in printing.
            If RadioButton9.Checked = True Then
                myrptfile = myReportPath & "\Rep_arcodebyartel.mrt"
                myStrSql = "Select * From View_arcode"
                myStrSql = myStrSql & " Where Arcode Between ? And ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "View_arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodebegin", TxtCodeBegin.Text)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodeend", TxtCodeEnd.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
            ' Direct-mail template in design mode, filtered by the same code range as
            ' RadioButton1.
            If RadioButton10.Checked = True Then
                myrptfile = myReportPath & "\Rep_directmail.mrt"
                myStrSql = "Select * From Arcode"
                myStrSql = myStrSql & " Where Arcode Between ? And ? "
                myStrSql = myStrSql & " Order By Arcode"
                myTablename = "Arcode"
                MyAdapter = New OleDbDataAdapter(myStrSql, myConn)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodebegin", TxtCodeBegin.Text)
                MyAdapter.SelectCommand.Parameters.AddWithValue("@Arcodeend", TxtCodeEnd.Text)
                Mydataset = New DataSet
                MyAdapter.Fill(Mydataset, myTablename)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(myrptfile)
                report.RegData(Mydataset)
                report.Design()
            End If
        Catch ex As Exception
            ' Design errors use the same warning message as print errors, with the exception text
            ' appended.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' The connection is closed on every exit path. The designer works from the DataSet
            ' already registered.
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads this user's rights for this form from Permission, keyed on myUserCode and the form's
    ''' Name. When no row matches, the three flags keep their True defaults.
    ''' </summary>
    Private Sub CleckPermission()
        '-----------------------------------------------------------------------------------------------------------------
        Dim mysql As String
        ' A fresh command is made on each call, so the two positional parameters added below are
        ' the only ones it holds.
        Dim MyCmd As New OleDbCommand
        Dim myRes As OleDbDataReader
        ' Me.Name is "Frm_reparcode" at runtime, so renaming the form changes which Permission
        ' rows apply.
        Dim myName As String = Me.Name
        '-----------------------------------------------------------------------------------------------------------------
        Try
            ' The connection is opened here before the form has shown anything; Load calls this
            ' before ClearText.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '-------------------------------------------------------------------------------------------------------------
            mysql = "Select * From Permission Where Personcode= ? "
            mysql = mysql & "And Formname= ?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                ' myUserCode identifies the signed-in user. The same user can have a different
                ' Permission row for each form name.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", myName)
                myRes = .ExecuteReader
            End With
            ' Only the first matching row is read; any further rows for the same user and form are
            ' ignored.
            myRes.Read()
            If myRes.HasRows Then
                ' Each column value is converted to Boolean as it is assigned. The three flags are
                ' replaced only when a matching row exists.
                mCanopen = myRes("Canopen")
                mCanprint = myRes("Canprint")
                mCandesign = myRes("Candesign")
                If mCanprint = False Then
                    ' Disabling the toolbar item stops mouse clicks only. PrintData checks
                    ' mCanprint again for the F5 path.
                    ToolStripPrint.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
                If mCandesign = False Then
                    ' Like the print button, the design button is disabled here, and DesignReport
                    ' repeats the check for F6.
                    ToolStripDesign.Enabled = False
                End If
            End If
            ' Closes the connection on both outcomes: when a row matched and when none did.
            myConn.Close()
        Catch ex As Exception
            ' If the query fails before the flags are read, they keep their True defaults, and the
            ' message shows the exception text.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each report-type handler sets the visibility of every input control and empties both code
    ''' boxes, so switching type discards typed codes. These handlers run when a button is unchecked
    ''' as well as when it is checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Produces the same layout as ClearText, except that the combos keep their current
        ' selection instead of going back to index 0.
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
    ''' Customer type layout: only Label1 and ComboArtype are visible, and both seek buttons are
    ''' hidden because the type comes from the combo.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ประเภทลูกค้า"
        Label1.Visible = True
        Label2.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        ' Hidden code boxes are still emptied because PrintData and DesignReport read TxtCodeBegin
        ' whatever its visibility.
        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ' ComboArtype keeps its current item. Returning to this type after another shows the last
        ' chosen type, not the first.
        ComboArtype.Visible = True
        ComboMonth.Visible = False
    End Sub
    ''' <summary>
    ''' Group layout: one code box with its seek button. BtnSeekBegin opens the group lookup while
    ''' RadioButton3 is checked.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "รหัสกลุ่มลูกค้า"
        Label1.Visible = True
        Label2.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = True
        TxtCodeEnd.Text = ""
        ' TxtCodeEnd is hidden because the group query binds only TxtCodeBegin.
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = False
        ComboArsex.Visible = False
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub
    ''' <summary>
    ''' Nationality layout, the same as the group layout. BtnSeekBegin opens the nationality lookup
    ''' while RadioButton4 is checked.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "รหัสสัญชาติ"
        Label1.Visible = True
        Label2.Visible = False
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
    ''' Occupation layout, the same as the group layout. BtnSeekBegin opens the occupation lookup
    ''' while RadioButton5 is checked.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "รหัสอาชีพ"
        Label1.Visible = True
        Label2.Visible = False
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
    ''' Level layout: only Label1 and ComboArlevel are visible, and the code boxes are emptied and
    ''' hidden.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ระดับลูกค้า"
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
    ''' Month layout: only Label1 and ComboMonth are visible. The chosen item's first two characters
    ''' feed the birthday LIKE pattern.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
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
    ''' Sex layout: only Label1 and ComboArsex are visible; both seek buttons are hidden.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        Label1.Text = "เพศลูกค้า"
        Label1.Visible = True
        Label2.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        TxtCodeBegin.Text = ""
        TxtCodeBegin.Visible = False
        TxtCodeEnd.Text = ""
        TxtCodeEnd.Visible = False
        ComboArlevel.Visible = False
        ComboArsex.Visible = True
        ComboArtype.Visible = False
        ComboMonth.Visible = False
    End Sub
    ''' <summary>
    ''' Contact report layout, identical to RadioButton1 because both take a begin and end customer
    ''' code.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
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
    ''' Direct-mail layout, identical to RadioButton1 and RadioButton9: two code boxes, each with
    ''' its own seek button.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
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
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        ' Range reports 1, 9 and 10 all pick from customer codes. The other lookups fill the
        ' single code used by group, nationality and occupation.
        If RadioButton1.Checked = True Or RadioButton9.Checked = True Or RadioButton10.Checked = True Then
            ' Each lookup form is created new, shown modally at a fixed screen point relative to
            ' its owner, and disposed once ShowDialog returns.
            Dim frm As New Frm_seekarcode
            frm.Location = New Point(159, 101)
            ' ShowDialog blocks until the lookup closes, so the following line reads
            ' myFormParameterStrA only after the user has finished choosing.
            frm.ShowDialog(Me)
            frm.Dispose()
            ' The chosen code is taken from myFormParameterStrA after the modal lookup returns.
            TxtCodeBegin.Text = myFormParameterStrA
        End If

        ' Group lookup. The chosen group code goes into TxtCodeBegin, which both the description
        ' lookup and the group query read.
        If RadioButton3.Checked = True Then
            Dim frm As New Frm_seekargroupcode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ' Whatever myFormParameterStrA holds when the dialog closes is copied, so the lookup
            ' form decides what a cancelled search leaves in the box.
            TxtCodeBegin.Text = myFormParameterStrA
        End If

        ' Nationality lookup, filling the single code used by the RadioButton4 report.
        If RadioButton4.Checked = True Then
            Dim frm As New Frm_seeknationcode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            TxtCodeBegin.Text = myFormParameterStrA
        End If

        ' Occupation lookup, filling the single code used by the RadioButton5 report.
        If RadioButton5.Checked = True Then
            Dim frm As New Frm_seekocccode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            TxtCodeBegin.Text = myFormParameterStrA
        End If

    End Sub

    ''' <summary>
    ''' BtnSeekEnd is shown only for the range reports, so only the customer lookup is needed here.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        ' Only the three range report types have an end code, so no other type gets a lookup here.
        If RadioButton1.Checked = True Or RadioButton9.Checked = True Or RadioButton10.Checked = True Then
            Dim frm As New Frm_seekarcode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            ' The end code is set separately from the begin code. Picking the end first is
            ' allowed, and nothing checks the order of the two.
            TxtCodeEnd.Text = myFormParameterStrA
        End If
    End Sub

End Class
