' Builds and previews six guest reports from one filter form. The reports cover stays overlapping
' a date range, guests in a code range, guests of one nationality or occupation code, guests born
' in a chosen month, and a mailing list over a code range. The checked radio button decides which
' inputs its CheckedChanged handler shows, and which query and .mrt template PrintData and
' DesignReport use. Both methods reopen the shared myConn, fill a DataSet whose table name the
' template binds to, hand it to a StiReport and close the connection in Finally. CleckPermission
' runs on load and sets the three flags that gate printing and designing, while the seek buttons
' fill the code boxes from lookup dialogs through myFormParameterStrA.
Imports Stimulsoft.Report
Imports System.Data.OleDb

Public Class Frm_repguestinhouse
    ''' <summary>
    ''' Permission flags start True, so every action stays allowed when CleckPermission finds no row
    ''' for this user and form; a found row overwrites all three.
    ''' </summary>
    Dim mCanopen As Boolean = True, mCanprint As Boolean = True, mCandesign As Boolean = True


    ''' <summary>
    ''' Permissions are read before ClearText so the Print and Design toolbar items are already
    ''' disabled when the form first appears in its by-day mode.
    ''' </summary>
    Private Sub Frm_repguestinhouse_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnSeekBegin, "ค้นหารหัส")
        Me.ToolTip.SetToolTip(Me.BtnSeekEnd, "ค้นหารหัส")

        Call CleckPermission()
        Call ClearText()
    End Sub
    Private Sub Frm_repguestinhouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down arrow move focus forward by sending Tab, and Up sends Shift+Tab (the "+"
        ' prefix in SendKeys) to move back. Any other key falls through to the function-key
        ' shortcuts: F4 clear, F5 print, F6 design, F9 close.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F4 Then Call ClearText()
            If e.KeyCode = Keys.F5 Then Call PrintData()
            If e.KeyCode = Keys.F6 Then Call DesignReport()
            If e.KeyCode = Keys.F9 Then Me.Close()
        End If
    End Sub

    Private Sub Frm_repguestinhouse_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it goes no further once KeyDown has already
        ' turned the key into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to its start state: by-day mode with both date pickers on today, code boxes
    ''' emptied and hidden, and the month list on its first entry. Checking RadioButton1 also raises
    ''' its CheckedChanged handler when it was not already checked, which applies the same layout
    ''' again.
    ''' </summary>
    Private Sub ClearText()
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.BtnSeekBegin.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.ComboMonth.SelectedIndex = 0
        Me.ComboMonth.Visible = False
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = False
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = False
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtEndday.DateTime = Date.Now

        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
        Me.TxtCodeBegin.Focus()

    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Runs the query for the checked mode and stops with a message when it returns no rows.
    ''' Otherwise it loads the matching template, compiles it, sets its caption values and shows the
    ''' preview. The mode blocks are separate If tests rather than ElseIf, so every option found
    ''' checked runs its own report in turn.
    ''' </summary>
    Private Sub PrintData()
        Dim rptStr, rptTitle, rptSource, rptCondition As String
        Dim rptData As DataSet
        Dim rptAdapter As OleDbDataAdapter
        Dim rptDr As OleDbDataReader
        Dim rptCmd As OleDbCommand
        Dim arcType, occType As String

        Dim Report As StiReport

        Try
            ' The print check sits inside Try, so leaving here still runs Finally, which restores
            ' the cursor and closes the connection.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Report = New StiReport
            rptCmd = New OleDbCommand
            ' The shared connection is closed if left open, given the current connection string
            ' and reopened, so each run starts from the same state.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If Me.RadioButton1.Checked = True Then  'รายชื่อผู้เข้าพัก
                rptSource = myReportPath & "\Rep_guestinhousebyday.mrt"
                ' The two date bounds are not parameters: the text SeekDate returns is written
                ' straight into the SQL, so it has to be a literal the database accepts in a date
                ' comparison.
                rptStr = "Select Docno,Roomcode,Days,Beginday,Begintime,Endday,Endtime,Guestcode,Guesttitle,Guestname,"
                rptStr = rptStr & " Guestaddr1,Guestaddr2,Guesttel,Guestfax,Guestemail,IDCard,PassportNo,VisaNo,Carregno,Guestbirthday,"
                rptStr = rptStr & " Nationcode,Usercode,Arr,Dep,Bytrans,Guestcomment "
                rptStr = rptStr & " From View_saleguest"
                ' A stay qualifies when it overlaps the range, both ends included: it begins on or
                ' before the last day and ends on or after the first day.
                rptStr = rptStr & " Where  (Beginday <= " & SeekDate(TxtEndday.DateTime) & ") "
                rptStr = rptStr & " And (Endday >= " & SeekDate(TxtBeginday.DateTime) & ") "
                ' Grouping by every selected column works like DISTINCT, so identical rows from
                ' the view appear once.
                rptStr = rptStr & " Group by Docno,Roomcode,Days,Beginday,Begintime,Endday,Endtime,Guestcode,Guesttitle,Guestname,"
                rptStr = rptStr & " Guestaddr1,Guestaddr2,Guesttel,Guestfax,Guestemail,IDCard,PassportNo,VisaNo,Carregno,Guestbirthday,"
                rptStr = rptStr & " Nationcode,Usercode,Arr,Dep,Bytrans,Guestcomment "
                rptStr = rptStr & " Order By Beginday "

                ' The table name given to Fill is the name the DataSet table carries into RegData,
                ' so it has to match the data source the template binds to.
                rptTitle = "View_saleguest"
                ' The caption repeats the pickers' displayed text, not the values sent to the SQL.
                rptCondition = "ตั้งแต่วันที่ : " & Me.TxtBeginday.Text & "  ถึงวันที่ : " & Me.TxtEndday.Text & " "
                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)


                'ตรวจสอบว่าพบข้อมูลที่ต้องการพิมพ์
                If rptData.Tables(rptTitle).Rows.Count = 0 Then
                    ' Exit Sub inside Try still runs Finally, so the connection is closed there
                    ' again and the cursor restored.
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                ' The script language is set before Load and Compile. The three named values are
                ' then set on the compiled report, and RegData supplies the filled DataSet before
                ' Show opens the preview.
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = rptCondition

                Report.RegData(rptData)
                Report.Show()

            End If

            If Me.RadioButton2.Checked = True Then '// No.Customer
                rptSource = myReportPath & "\Rep_guestinhousebyguestcode.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                ' OleDb placeholders are positional, so the two AddWithValue calls bind in the
                ' order they are added, not by their names; swapping them swaps the bounds. Codes
                ' compare as text with both ends included, e.g. "A001" to "A010" takes "A005" but
                ' not "A011".
                rptStr = rptStr & " Where Guestcode Between ? And ?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"
                rptCondition = "ตั้งแต่รหัส : " & Me.TxtCodeBegin.Text & "  ถึงรหัส : " & Me.TxtCodeEnd.Text & " "
                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", Me.TxtCodeBegin.Text)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", Me.TxtCodeEnd.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)


                'ตรวจสอบว่าพบข้อมูลที่ต้องการพิมพ์
                If rptData.Tables(rptTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = rptCondition
                Report.RegData(rptData)
                Report.Show()

            End If

            If Me.RadioButton3.Checked = True Then
                ' arcType holds the nation description for the caption and stays empty when the
                ' code is not found in Nationcode.
                arcType = ""
                rptStr = "Select * From Nationcode Where Nationcode =? "
                With rptCmd
                    .CommandType = CommandType.Text
                    .CommandText = rptStr
                    .Connection = myConn
                    ' rptCmd is shared by the nationality and occupation branches, so its
                    ' parameters are cleared before the single code is bound.
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Nationcode", Me.TxtCodeBegin.Text)
                    rptDr = .ExecuteReader
                End With

                ' When no row matches, Read returns False and HasRows is False, so no description
                ' is read. Closing the reader lets the same connection run the adapter's Fill
                ' below, since an OleDb connection cannot run a second command while a reader is
                ' open on it.
                rptDr.Read()
                If rptDr.HasRows = True Then arcType = rptDr("Nationdes")
                rptDr.Close()
                '--------------------------------------------------

                rptSource = myReportPath & "\Rep_guestinhousebynationcode.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Nationcode =?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"
                ' Example: code "01" with a description found gives the label, "01- " and the
                ' description; with none found the caption ends in "- ".
                rptCondition = "รหัสสัญชาติ : " & Me.TxtCodeBegin.Text & "- " & arcType
                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Nationcode", Me.TxtCodeBegin.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)


                'ตรวจสอบว่าพบข้อมูลที่ต้องการพิมพ์
                If rptData.Tables(rptTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = rptCondition
                Report.RegData(rptData)
                Report.Show()

            End If

            If Me.RadioButton4.Checked = True Then
                ' Same lookup as the nationality branch, run against Occcode to put the occupation
                ' description in the caption.
                occType = ""
                rptStr = "Select * From Occcode Where Occcode =? "
                With rptCmd
                    .CommandType = CommandType.Text
                    .CommandText = rptStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Occcode", Me.TxtCodeBegin.Text)
                    rptDr = .ExecuteReader
                End With

                rptDr.Read()
                If rptDr.HasRows = True Then occType = rptDr("Occdes")
                rptDr.Close()

                rptSource = myReportPath & "\Rep_guestinhousebyocccode.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel  "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Occcode = ? "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"

                rptTitle = "Saleguestname"
                rptCondition = "รหัสอาชีพ : " & Me.TxtCodeBegin.Text & "- " & occType
                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                ' The occupation filter binds the same TxtCodeBegin text that the description
                ' lookup above used.
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Occcode", Me.TxtCodeBegin.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)


                'ตรวจสอบว่าพบข้อมูลที่ต้องการพิมพ์
                If rptData.Tables(rptTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = rptCondition
                Report.RegData(rptData)
                Report.Show()

            End If

            If Me.RadioButton5.Checked = True Then
                rptSource = myReportPath & "\Rep_guestinhousebyguestbirthday.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,Guestbirthday "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Guestbirthday Like ?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,Guestbirthday "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"
                rptCondition = "เดือน : " & Me.ComboMonth.Text
                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                ' The first two characters of the month entry are taken as the month digits, and
                ' any birthday text with them between slashes matches; an entry beginning "03"
                ' gives "%/03/%". The match is on text, so it selects by month only when
                ' Guestbirthday is stored as a day/month/year style string.
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Month", "%/" & Mid(Me.ComboMonth.Text, 1, 2) & "/%")
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                'ตรวจสอบว่าพบข้อมูลที่ต้องการพิมพ์
                If rptData.Tables(rptTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = rptCondition
                Report.RegData(rptData)
                Report.Show()

            End If

            If Me.RadioButton6.Checked = True Then '// No.Customer
                ' Mailing-list mode uses the same query and code-range parameters as the
                ' guest-code report; only the template differs.
                rptSource = myReportPath & "\Rep_guestdirectmail.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Guestcode Between ? And ?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"
                rptCondition = "ตั้งแต่รหัส : " & Me.TxtCodeBegin.Text & "  ถึงรหัส : " & Me.TxtCodeEnd.Text & " "
                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", Me.TxtCodeBegin.Text)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", Me.TxtCodeEnd.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)


                'ตรวจสอบว่าพบข้อมูลที่ต้องการพิมพ์
                If rptData.Tables(rptTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.Compile()
                Report("Companyname") = myCompanyName
                Report("Printname") = myUserName
                Report("ShowCondition") = rptCondition
                Report.RegData(rptData)
                Report.Show()

            End If


        Catch ex As Exception
            ' A failure in connecting, querying or loading the template ends here with the
            ' exception message; Finally then restores the cursor and closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Opens the Stimulsoft designer on the template for the checked mode, with freshly queried
    ''' data registered so the layout can be edited against the query's columns. Unlike PrintData,
    ''' it shows no message on an empty result and sets no caption values.
    ''' </summary>
    Private Sub DesignReport()
        Dim rptStr, rptTitle, rptSource As String
        Dim rptData As DataSet
        Dim rptAdapter As OleDbDataAdapter
        Dim Report As StiReport

        ' The permission check comes before Try, so a refused design leaves the connection and
        ' cursor untouched.
        If mCandesign = False Then : Exit Sub : End If
        '---------------------------------------
        Report = New StiReport

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If Me.RadioButton1.Checked = True Then
                rptSource = myReportPath & "\Rep_guestinhousebyday.mrt"
                rptStr = "Select Docno,Roomcode,Days,Beginday,Begintime,Endday,Endtime,Guestcode,Guesttitle,Guestname,"
                rptStr = rptStr & " Guestaddr1,Guestaddr2,Guesttel,Guestfax,Guestemail,IDCard,PassportNo,VisaNo,Carregno,Guestbirthday,"
                rptStr = rptStr & " Nationcode,Usercode,Arr,Dep,Bytrans,Guestcomment "
                rptStr = rptStr & " From View_saleguest"
                ' Same overlap test as PrintData: for a range of 10 to 12, a stay from 8 to 10
                ' passes (8 <= 12 and 10 >= 10), while one from 13 to 15 fails.
                rptStr = rptStr & " Where  (Beginday <= " & SeekDate(TxtEndday.DateTime) & ") "
                rptStr = rptStr & " And (Endday >= " & SeekDate(TxtBeginday.DateTime) & ") "
                rptStr = rptStr & " Group by Docno,Roomcode,Days,Beginday,Begintime,Endday,Endtime,Guestcode,Guesttitle,Guestname,"
                rptStr = rptStr & " Guestaddr1,Guestaddr2,Guesttel,Guestfax,Guestemail,IDCard,PassportNo,VisaNo,Carregno,Guestbirthday,"
                rptStr = rptStr & " Nationcode,Usercode,Arr,Dep,Bytrans,Guestcomment "
                rptStr = rptStr & " Order By Beginday "
                rptTitle = "View_saleguest"

                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                ' RegData hands the designer the dataset under rptTitle, which is how the
                ' template's fields reach the query's columns.
                Report.RegData(rptData)
                Report.Design()
            End If

            If Me.RadioButton2.Checked = True Then
                rptSource = myReportPath & "\Rep_guestinhousebyguestcode.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Guestcode Between ? And ?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"

                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", Me.TxtCodeBegin.Text)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", Me.TxtCodeEnd.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.RegData(rptData)
                Report.Design()
            End If

            If Me.RadioButton3.Checked = True Then
                rptSource = myReportPath & "\Rep_guestinhousebynationcode.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Nationcode =? "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"

                rptTitle = "Saleguestname"

                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                ' The nationality code comes from the same TxtCodeBegin box that the range modes
                ' use as their lower bound.
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Nationcode", Me.TxtCodeBegin.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.RegData(rptData)
                Report.Design()
            End If

            If Me.RadioButton4.Checked = True Then
                rptSource = myReportPath & "\Rep_guestinhousebyocccode.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Occcode =?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"

                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Occcode", Me.TxtCodeBegin.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.RegData(rptData)
                Report.Design()
            End If

            If Me.RadioButton5.Checked = True Then
                rptSource = myReportPath & "\Rep_guestinhousebyguestbirthday.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,Guestbirthday "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Guestbirthday Like ?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,Guestbirthday "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"

                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                ' The month pattern is built as in PrintData from the list's current text;
                ' ClearText selects its first entry.
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Month", "%/" & Mid(Me.ComboMonth.Text, 1, 2) & "/%")
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.RegData(rptData)
                Report.Design()
            End If

            If Me.RadioButton6.Checked = True Then
                rptSource = myReportPath & "\Rep_guestdirectmail.mrt"
                rptStr = "Select Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " From Saleguestname"
                rptStr = rptStr & " Where Guestcode Between ? And ?  "
                rptStr = rptStr & " Group by Guestcode,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel "
                rptStr = rptStr & " Order By Guestcode"
                rptTitle = "Saleguestname"

                rptAdapter = New OleDbDataAdapter(rptStr, myConn)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codebegin", Me.TxtCodeBegin.Text)
                rptAdapter.SelectCommand.Parameters.AddWithValue("@Codeend", Me.TxtCodeEnd.Text)
                rptData = New DataSet
                rptAdapter.Fill(rptData, rptTitle)

                Report.Compile()
                Report.ScriptLanguage = StiReportLanguageType.VB
                Report.Load(rptSource)
                Report.RegData(rptData)
                Report.Design()
            End If


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reads the Permission row for the signed-in user code and this form's Name, and converts its
    ''' Canopen, Canprint and Candesign columns to the Boolean flags. Print and Design toolbar items
    ''' are disabled when their flag is False. The F5 and F6 keys skip the toolbar, so they rely on
    ''' the same flags being checked inside PrintData and DesignReport.
    ''' </summary>
    Private Sub CleckPermission()
        Dim rptStr, pform As String
        Dim rptCmd As New OleDbCommand
        Dim rptDr As OleDbDataReader

        pform = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            rptStr = "Select * From Permission Where Personcode=? "
            rptStr = rptStr & "And Formname=?"
            With rptCmd
                .CommandType = CommandType.Text
                .CommandText = rptStr
                .Connection = myConn
                ' Parameter order matches the placeholders: Personcode first, then Formname.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", pform)
                rptDr = .ExecuteReader
            End With

            rptDr.Read()
            ' With no matching row the flags keep their True defaults and the toolbar stays
            ' enabled.
            If rptDr.HasRows = True Then
                mCanopen = rptDr("Canopen")
                mCanprint = rptDr("Canprint")
                mCandesign = rptDr("Candesign")
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCanopen = False Then myConn.Close()
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            ' A failure is reported and the flags keep the values assigned so far.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each CheckedChanged handler sets which inputs are visible for its mode and empties both code
    ''' boxes, so a code typed in one mode never carries into another. The handlers don't test
    ''' Checked, so they also run when their button is cleared. This handler leaves the date
    ''' pickers' values as they were.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Me.Label1.Text = "ตั้งแต่วันที่"
        Me.Label2.Text = "ถึงวันที่"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.BtnSeekBegin.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = False
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = False
        Me.TxtBeginday.Visible = True
        Me.TxtEndday.Visible = True
        Me.ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Guest-code range mode shows both code boxes and both seek buttons; the mailing-list mode
    ''' (RadioButton6) uses the same layout.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Me.Label1.Text = "ตั้งแต่รหัส"
        Me.Label2.Text = "ถึงรหัส"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.BtnSeekBegin.Visible = True
        Me.BtnSeekEnd.Visible = True
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = True
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Single-code modes hide the second box and its seek button, since their queries read only
    ''' TxtCodeBegin.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Me.Label1.Text = "รหัสสัญชาติ"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.BtnSeekBegin.Visible = True
        Me.BtnSeekEnd.Visible = False
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = True
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Occupation mode uses the same single-code layout as the nationality mode, with its own
    ''' label.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Me.Label1.Text = "รหัสอาชีพ"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.BtnSeekBegin.Visible = True
        Me.BtnSeekEnd.Visible = False
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = True
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Month mode shows only the month list; the first two characters of its text become the LIKE
    ''' pattern.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Me.Label1.Text = "เดือน"
        Me.Label1.Visible = True
        Me.Label2.Visible = False
        Me.BtnSeekBegin.Visible = False
        Me.BtnSeekEnd.Visible = False
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = False
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = False
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.ComboMonth.Visible = True
    End Sub

    ''' <summary>
    ''' Same layout as the guest-code range mode, since both queries filter Guestcode between two
    ''' bounds.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Me.Label1.Text = "ตั้งแต่รหัส"
        Me.Label2.Text = "ถึงรหัส"
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        Me.BtnSeekBegin.Visible = True
        Me.BtnSeekEnd.Visible = True
        Me.TxtCodeBegin.Text = ""
        Me.TxtCodeBegin.Visible = True
        Me.TxtCodeEnd.Text = ""
        Me.TxtCodeEnd.Visible = True
        Me.TxtBeginday.Visible = False
        Me.TxtEndday.Visible = False
        Me.ComboMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Picks the lookup dialog that fits the mode, shows it modally at a fixed position, and copies
    ''' myFormParameterStrA into the lower code box after the dialog is disposed. The chosen code
    ''' travels back through that shared variable rather than a dialog result. In by-day and month
    ''' modes the button is hidden and no branch matches.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton2.Checked = True Or RadioButton6.Checked = True Then
            Dim myfrmSeekCode As New Frm_seekarcode
            myfrmSeekCode.Location = New Point(159, 101)
            myfrmSeekCode.ShowDialog(Me)
            myfrmSeekCode.Dispose()
            Me.TxtCodeBegin.Text = myFormParameterStrA
        End If

        If RadioButton3.Checked = True Then
            Dim myfrmSeekCode As New Frm_seeknationcode
            myfrmSeekCode.Location = New Point(159, 101)
            myfrmSeekCode.ShowDialog(Me)
            myfrmSeekCode.Dispose()
            Me.TxtCodeBegin.Text = myFormParameterStrA
        End If

        If RadioButton4.Checked = True Then
            Dim myfrmSeekCode As New Frm_seekocccode
            myfrmSeekCode.Location = New Point(159, 101)
            myfrmSeekCode.ShowDialog(Me)
            myfrmSeekCode.Dispose()
            Me.TxtCodeBegin.Text = myFormParameterStrA
        End If

    End Sub

    ''' <summary>
    ''' Only the two range modes have an upper bound, so only the customer-code lookup is offered
    ''' here.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton2.Checked = True Or RadioButton6.Checked = True Then
            Dim myfrmSeekCode As New Frm_seekarcode
            myfrmSeekCode.Location = New Point(159, 101)
            myfrmSeekCode.ShowDialog(Me)
            myfrmSeekCode.Dispose()
            Me.TxtCodeEnd.Text = myFormParameterStrA
        End If
    End Sub
End Class
