' Lets the user pick one of ten reservation reports, collects the filters that report needs, and
' either previews it or opens its Stimulsoft template in the designer. On load, CleckPermission
' reads the user's permission row into the three flags below, and ClearText resets the inputs to
' the first report. Each radio button's CheckedChanged handler shows only the inputs its report
' uses, and BtnSeek1 fills TxtCode from a lookup dialog. PrintData and DesignReport run the same
' sequence against the shared myConn: reopen it, fill a DataSet table named after the source table
' or view, load the .mrt file from myReportPath, register the data, then show or design it. The
' room-plan report (RadioButton10) is the exception in PrintData: it builds its rows in code from
' several queries.
Imports System.Data.OleDb
Imports Stimulsoft.Report
Public Class Frm_reprsv
    ''' <summary>
    ''' Permission flags for this form, all True until CleckPermission overwrites them. When no
    ''' Permission row matches the user and form, they keep these defaults and every action stays
    ''' available. PrintData exits at once when mCanprint is False, and DesignReport exits when
    ''' mCandesign is False.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' The permission check runs before ClearText so the toolbar buttons are already disabled when
    ''' the form first appears. ClearText then selects the by-date report with today's date as both
    ''' ends of the range.
    ''' </summary>
    Private Sub Frm_reprsv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. F5 and F6 call the
    ''' same methods as the toolbar buttons, so they are still blocked by the permission flags even
    ''' though only the buttons are disabled. F4 resets the form and F9 closes it.
    ''' </summary>
    Private Sub Frm_reprsv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait blocks until the Tab keystroke has been processed, so focus has already
            ' moved by the time this handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        ' These tests sit outside the If/ElseIf chain above, but KeyCode holds a single key, so at
        ' most one branch in the whole handler acts per key press.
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

    Private Sub Frm_reprsv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Character 13 is the carriage return that Enter produces after KeyDown. Marking it
        ' handled stops default processing of that character, because KeyDown has already turned
        ' the key into a Tab.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns the form to the by-date report's default state: a visible from/to date range set to
    ''' today, with the month box, status combo, code box and lookup button hidden and cleared.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False

        ' Builds "MM/yyyy" by slicing the date's string form, which only works when the current
        ' culture renders dates as dd/MM/yyyy. For example, "05/03/2024 10:15:00" gives characters
        ' 4–5 "03" and 7–10 "2024", so the result is "03/2024".
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)

        TxtMonth.Visible = False
        BtnSeek1.Visible = False

        ' SelectedIndex 0 requires the combo to hold at least one item; otherwise the assignment
        ' throws.
        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now

        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now


        TxtCode.Text = ""
        TxtCode.Visible = False

        ' Setting Checked raises RadioButton1_CheckedChanged only when the button was not already
        ' checked. That handler reapplies much of the same layout and also sets the label
        ' captions.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Runs the report chosen by the radio buttons. Each branch tests its own button separately, so
    ''' with one button checked, one report runs. Every branch except the plan report fills one
    ''' DataSet table from RSVhead or View_rsv, limited by the Beginday range and an optional
    ''' parameter. If no rows come back, it shows a message and stops; otherwise it previews the
    ''' template. Any exception is reported in a message box, and the Finally block always restores
    ''' the cursor and closes myConn.
    ''' </summary>
    Private Sub PrintData()
        Dim mSQL As String = ""
        Dim mDocno As String
        Dim mBegindays As String
        Dim mEnddays As String
        Dim mRoomquan As String
        Dim mCommand As OleDbCommand
        Dim myAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim i As Integer = 0
        Dim mNights As Decimal
        mDocno = ""
        mBegindays = ""
        mEnddays = ""
        mRoomquan = ""
        Dim mRoomtypedes As String
        Dim mTotalRoom As String
        Dim mDay As String
        Dim mMonth As Integer
        Dim mYear As Integer

        Dim mstr As String

        Try
            ' This exit happens inside the Try, so the Finally still runs and resets the cursor
            ' and connection.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            ' One report object per call. Whichever branch runs loads its own template into it.
            Dim FormRpt As New StiReport

            Dim mMyCommand As New OleDbCommand
            With myConn
                ' myConn is shared with the rest of the program, and OleDbConnection only allows
                ' its ConnectionString to be changed while closed. Closing it first keeps the
                ' reassignment below from throwing when another caller left it open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then

                ' mstr is the readable condition line passed to the report's ShowCondition
                ' variable. It uses the date controls' displayed Text, while the query uses their
                ' DateTime values through SeekDate.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                mSQL = "Select * From RSVhead "
                ' The dates are concatenated into the SQL as the text SeekDate returns. Between
                ' includes both ends of the range, so a range from a date to the same date selects
                ' that one day's Beginday values.
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvbyday.mrt"
                ' The connection is already open, so Fill uses it and leaves it open for any later
                ' queries in this call.
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                ' The table name given to Fill is the name the template sees once RegData
                ' registers the DataSet.
                myAdapter.Fill(myDataSet, mTable)
                ' Empty result: the user is told, the connection is closed and the method returns.
                ' The Finally block still runs and closes the connection a second time, which
                ' OleDbConnection allows.
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                ' Sequence shared by every branch: set the script language, load the template
                ' file, compile it, then assign the Companyname, Printname and ShowCondition
                ' variables. The DataSet is registered and the preview shown last.
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            ' Same date-range query as the first branch, further limited by reservation status.
            If RadioButton2.Checked = True Then
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " สถานะ : " & ComboRsvstatus.Text & " "
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Rsvstatus = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvbystatus.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' OleDb binds ? placeholders by position, so the @ name is only a label and the
                ' order of AddWithValue calls must match the order of the ? marks. Only the combo
                ' text's first character is sent; for example, an item reading "R ..." is matched
                ' as "R".
                myAdapter.SelectCommand.Parameters.AddWithValue("@Rsvstatus", Mid(ComboRsvstatus.Text, 1, 1))
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานสรุปการจองห้อง 
            If RadioButton3.Checked = True Then
                ' Condition text names the booker code typed or looked up in TxtCode.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้จอง : " & TxtCode.Text & " "
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Rsvcode = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvbyrsvcode.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' TxtCode is bound as typed, with no trimming or empty check. An empty box
                ' therefore matches only rows whose Rsvcode equals an empty string.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Rsvcode", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานสรุปการจองห้อง 
            If RadioButton4.Checked = True Then
                ' Same shape as the previous branch, but filters on the Userrsv column and loads a
                ' different template.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้รับจอง : " & TxtCode.Text & " "
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Userrsv = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvbyuserrsv.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Userrsv", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานสรุปการจองห้อง 
            If RadioButton5.Checked = True Then
                ' Same shape again, filtering on Usercode. The code can be picked through the
                ' person lookup in BtnSeek1_Click.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้บันทึก : " & TxtCode.Text & " "
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Usercode = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvbyusercode.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานสรุปเงิน
            If RadioButton6.Checked = True Then
                ' Runs exactly the same query as the first branch. Only the template file differs,
                ' so the two reports present the same rows differently.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvmoney.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานสรุป กำไร/ขาดทุน
            If RadioButton7.Checked = True Then
                ' Again the plain date-range query on RSVhead, this time with the profit template.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                Dim Path As String = myReportPath & "\Rep_rsvprofit.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานการจองห้องประจำวัน
            If RadioButton8.Checked = True Then
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                ' Reads from View_rsv instead of RSVhead, so the table registered for this
                ' template is named View_rsv.
                mSQL = "Select * From View_rsv "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "View_rsv"
                Dim Path As String = myReportPath & "\Rep_rsvdetailbyday.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานละเอียดการจองห้อง
            If RadioButton9.Checked = True Then
                ' Date range on View_rsv, limited to the room type code in TxtCode.
                mstr = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " รหัสประเภทห้องพัก : " & TxtCode.Text & " "
                mSQL = "Select * From View_rsv "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Roomtypecode = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "View_rsv"
                Dim Path As String = myReportPath & "\Rep_rsvdetailbyroom.mrt"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Roomtypecode", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)
                If myDataSet.Tables(mTable).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
            'รายงานผังการจองห้อง
            If RadioButton10.Checked = True Then

                Dim Path As String = myReportPath & "\Rep_rsvplan.mrt"
                ' Month number from the first two characters of TxtMonth, for example "03/2024"
                ' gives 3. Text that is not numeric fails the implicit conversion and ends in the
                ' Catch message.
                mMonth = Mid(TxtMonth.Text, 1, 2)
                ' The year is taken from characters 7–10 of what CheckDate returns for the month
                ' text. A value above 2500 is reduced by 543, so 2567 becomes 2024, while 2024
                ' passes through unchanged.
                mYear = Mid(CheckDate(TxtMonth.Text), 7, 4)
                If mYear > 2500 Then
                    mYear = mYear - 543
                End If

                ' Counts the rooms of the selected type for the header text only. Count always
                ' returns one row, so the Else branch below sets "0" only if no row comes back.
                mSQL = "Select Count(Roomcode) As TotalRoom From Roomcode "
                mSQL = mSQL & " Where Roomtypecode = ? "
                ' mMyCommand is reused for all three readers in this branch, which is why
                ' Parameters.Clear runs before each new parameter is added. Setting mCommand to
                ' Nothing only drops this local reference; mMyCommand still holds the command.
                mCommand = mMyCommand
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", TxtCode.Text)
                End With
                Dim Reader As OleDbDataReader = mCommand.ExecuteReader()
                mCommand = Nothing

                Reader.Read()
                If Reader.HasRows = True Then
                    mTotalRoom = Reader("TotalRoom")
                Else
                    mTotalRoom = 0
                End If
                ' Each reader is closed before the next query runs on the same connection, since
                ' an OleDb connection serves one open reader at a time.
                Reader.Close()

                ' Shapes the DataTable the plan template reads: Docnos, Nights and Totaldays, one
                ' column per day D01–D31, then Begindays and Enddays. The columns take their types
                ' from Night and Docno.
                mSQL = " SELECT  Docno As Docnos, Night as Nights,Days As Totaldays ,"
                mSQL = mSQL & " Night As D01,Night As D02,Night As D03,Night As D04,Night As D05,Night As D06,Night As D07,Night As D08, "
                mSQL = mSQL & " Night As D09, Night As D10, Night As D11, Night  As D12, Night As D13, Night  As D14, Night As D15, "
                mSQL = mSQL & " Night As D16, Night As D17,Night As D18,Night As D19,Night As D20,Night As D21,Night As D22, "
                mSQL = mSQL & " Night As D23,Night As D24,Night As D25,Night As D26,Night As D27,Night As D28,Night As D29,Night As D30,Night As D31,"
                mSQL = mSQL & " Docno As Begindays,Docno As Enddays  FROM View_rsv "
                ' Fill creates the table with these aliased columns. The rows built below are
                ' appended to whatever this filter returns.
                mSQL = mSQL & " Where Docno= 'BLANK' "

                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "View_rsv")
                Dim myTable As DataTable = myDataSet.Tables("View_rsv")


                ' Reservations with status R for the chosen room type whose Beginday falls in the
                ' selected month and year. Month and year are written into the SQL as plain
                ' numbers.
                mSQL = "Select * From View_rsv "
                mSQL = mSQL & " Where Rsvstatus='R' "
                mSQL = mSQL & " And Roomtypecode = ? "
                mSQL = mSQL & " And Month(Beginday) =" & mMonth & " "
                mSQL = mSQL & " And Year(Beginday) =" & mYear & " "
                mSQL = mSQL & " Order By Docno"
                mCommand = mMyCommand
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", TxtCode.Text)
                End With
                Reader = mCommand.ExecuteReader()
                mCommand = Nothing
                While Reader.Read()
                    mDocno = Reader("Docno")
                    mNights = Reader("Night")
                    ' Beginday is read into a String, so it goes through the current culture's
                    ' date format. The day-of-month extraction below assumes that string starts
                    ' with a two-digit day.
                    mBegindays = Reader("Beginday")
                    mEnddays = Reader("Endday")
                    mRoomquan = Reader("Roomquan")
                    Dim mNewRow As DataRow
                    mNewRow = myTable.NewRow()
                    mNewRow("Docnos") = mDocno
                    mNewRow("Nights") = mNights
                    mNewRow("Begindays") = mBegindays
                    mNewRow("Enddays") = mEnddays
                    ' Marks each night of the stay with the room quantity in its day column. With
                    ' begin "05/03/2024", Night 3 and Roomquan 2: "05" + 0 adds numerically to 5,
                    ' and mDay becomes "5", "6", "7", so D05, D06 and D07 get 2. A zero-night
                    ' booking never enters the loop, and days past 31 match no column; a stay
                    ' starting on the 30th for 3 nights fills only D30 and D31.
                    For i = 0 To mNights - 1
                        mDay = Mid(mBegindays, 1, 2) + i
                        If mDay = "1" Then mNewRow("D01") = mRoomquan
                        If mDay = "2" Then mNewRow("D02") = mRoomquan
                        If mDay = "3" Then mNewRow("D03") = mRoomquan
                        If mDay = "4" Then mNewRow("D04") = mRoomquan
                        If mDay = "5" Then mNewRow("D05") = mRoomquan
                        If mDay = "6" Then mNewRow("D06") = mRoomquan
                        If mDay = "7" Then mNewRow("D07") = mRoomquan
                        If mDay = "8" Then mNewRow("D08") = mRoomquan
                        If mDay = "9" Then mNewRow("D09") = mRoomquan
                        If mDay = "10" Then mNewRow("D10") = mRoomquan
                        If mDay = "11" Then mNewRow("D11") = mRoomquan
                        If mDay = "12" Then mNewRow("D12") = mRoomquan
                        If mDay = "13" Then mNewRow("D13") = mRoomquan
                        If mDay = "14" Then mNewRow("D14") = mRoomquan
                        If mDay = "15" Then mNewRow("D15") = mRoomquan
                        If mDay = "16" Then mNewRow("D16") = mRoomquan
                        If mDay = "17" Then mNewRow("D17") = mRoomquan
                        If mDay = "18" Then mNewRow("D18") = mRoomquan
                        If mDay = "19" Then mNewRow("D19") = mRoomquan
                        If mDay = "20" Then mNewRow("D20") = mRoomquan
                        If mDay = "21" Then mNewRow("D21") = mRoomquan
                        If mDay = "22" Then mNewRow("D22") = mRoomquan
                        If mDay = "23" Then mNewRow("D23") = mRoomquan
                        If mDay = "24" Then mNewRow("D24") = mRoomquan
                        If mDay = "25" Then mNewRow("D25") = mRoomquan
                        If mDay = "26" Then mNewRow("D26") = mRoomquan
                        If mDay = "27" Then mNewRow("D27") = mRoomquan
                        If mDay = "28" Then mNewRow("D28") = mRoomquan
                        If mDay = "29" Then mNewRow("D29") = mRoomquan
                        If mDay = "30" Then mNewRow("D30") = mRoomquan
                        If mDay = "31" Then mNewRow("D31") = mRoomquan
                    Next

                    ' The row goes into myTable, which belongs to myDataSet, so it is included
                    ' when RegData registers the set below.
                    myTable.Rows.Add(mNewRow)
                End While
                Reader.Close()

                ' Looks up the room type's description for the header. If no Roomtypecode row
                ' matches, the description stays empty.
                mSQL = "Select * From Roomtypecode "
                mSQL = mSQL & " Where Roomtypecode = ? "
                mCommand = mMyCommand
                With mCommand
                    .CommandType = CommandType.Text
                    .CommandText = mSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", TxtCode.Text)
                End With
                Reader = mCommand.ExecuteReader()
                mCommand = Nothing
                Reader.Read()
                If Reader.HasRows = True Then
                    mRoomtypedes = Reader("Roomtypedes")
                Else
                    mRoomtypedes = ""
                End If
                Reader.Close()

                Dim mTable As String = "View_rsv"
                ' Header line built from the room type code and description, the total room count
                ' and the month text.
                mstr = " รหัสประเภทห้องพัก : " & TxtCode.Text & " " & mRoomtypedes & "  จน.ห้องทั้งหมด : " & mTotalRoom & " ประจำเดือน : " & TxtMonth.Text & " "
                ' Empty check runs after the rows are built, so it counts the reservations added
                ' by the loop together with any rows the template query returned.
                If myTable.Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.Compile()
                FormRpt("Companyname") = myCompanyName
                FormRpt("Printname") = myUserName
                FormRpt("ShowCondition") = mstr
                ' Registers the whole DataSet, whose View_rsv table now holds the hand-built plan
                ' rows rather than raw view data.
                FormRpt.RegData(myDataSet)
                FormRpt.Show()
            End If
        Catch ex As Exception
            ' Any failure in a branch, including a bad date or month conversion, a missing
            ' template file or a database error, ends here. The Finally block still restores the
            ' cursor and closes myConn.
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
    ''' Opens the selected report's template in the Stimulsoft designer, with data registered from
    ''' the same queries PrintData uses. There is no empty-result check, so the designer opens even
    ''' when no rows match. Unlike PrintData, the permission test comes before the Try, so a denied
    ''' call never touches the cursor or the connection.
    ''' </summary>
    Private Sub DesignReport()
        Dim mSQL As String = ""

        If mCandesign = False Then Exit Sub
        Dim FormRpt As New StiReport()
        Dim myAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvbyday.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)

                ' In this method Compile is called before ScriptLanguage and Load, the reverse of
                ' PrintData's order, and no report variables are assigned before Design.
                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            If RadioButton2.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvbystatus.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Rsvstatus = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' Same first-character status filter as the status branch in PrintData.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Rsvstatus", Mid(ComboRsvstatus.Text, 1, 1))
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานสรุปการจองห้อง 
            If RadioButton3.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvbyrsvcode.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Rsvcode = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' Positional binding as in PrintData. An empty TxtCode is sent as an empty string.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Rsvcode", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานสรุปการจองห้อง 
            If RadioButton4.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvbyuserrsv.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Userrsv = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' Filters on Userrsv with the value in TxtCode.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Userrsv", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานสรุปการจองห้อง 
            If RadioButton5.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvbyusercode.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Usercode = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                ' Filters on Usercode with the value in TxtCode.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", TxtCode.Text)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานสรุปเงิน
            If RadioButton6.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvmoney.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                ' Plain date-range data for the money template.
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานสรุป กำไร/ขาดทุน
            If RadioButton7.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvprofit.mrt"
                mSQL = "Select * From RSVhead "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "RSVhead"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                ' Plain date-range data for the profit template.
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานการจองห้อง
            If RadioButton8.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvdetailbyday.mrt"
                mSQL = "Select * From View_rsv "
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "View_rsv"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                ' View_rsv rows in the date range, under the table name View_rsv.
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานละเอียดการจอง
            If RadioButton9.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvdetailbyroom.mrt"
                mSQL = "Select * From View_rsv"
                mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Roomtypecode = ? "
                mSQL = mSQL & " Order By Docno"
                Dim mTable As String = "View_rsv"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Roomtypecode", TxtCode.Text)
                myDataSet = New DataSet
                ' View_rsv rows in the date range for the room type code in TxtCode.
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If
            'รายงานผังการจองห้อง
            If RadioButton10.Checked = True Then
                Dim Path As String = myReportPath & "\Rep_rsvplan.mrt"
                ' Uses the plan column aliases with no WHERE clause, so every View_rsv row is
                ' loaded under the D01–D31 layout. Nights are not spread into day columns here;
                ' the data only gives the designer the column set.
                mSQL = " SELECT  Docno As Docnos, Night as Nights,Days As Totaldays ,"
                mSQL = mSQL & " Night As D01,Night As D02,Night As D03,Night As D04,Night As D05,Night As D06,Night As D07,Night As D08, "
                mSQL = mSQL & " Night As D09, Night As D10, Night As D11, Night  As D12, Night As D13, Night  As D14, Night As D15, "
                mSQL = mSQL & " Night As D16, Night As D17,Night As D18,Night As D19,Night As D20,Night As D21,Night As D22, "
                mSQL = mSQL & " Night As D23,Night As D24,Night As D25,Night As D26,Night As D27,Night As D28,Night As D29,Night As D30,Night As D31,"
                mSQL = mSQL & " Docno As Begindays,Docno As Enddays  FROM View_rsv "

                Dim mTable As String = "View_rsv"
                myAdapter = New OleDbDataAdapter(mSQL, myConn)
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, mTable)

                FormRpt.Compile()
                FormRpt.ScriptLanguage = StiReportLanguageType.VB
                FormRpt.Load(Path)
                FormRpt.RegData(myDataSet)
                FormRpt.Design()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name, and copies its
    ''' Canopen, Canprint and Candesign values into the form's flags. Only the first matching row is
    ''' read. When no row exists, the flags keep their True defaults and nothing is disabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCommand As New OleDbCommand
        Dim mThisForm As String = Me.Name
        Dim mSQL As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Positional parameters: the person code is added first and the form name second,
            ' matching the order of the ? marks.
            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            Dim Reader As OleDbDataReader
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mThisForm)
            End With

            Reader = mCommand.ExecuteReader()
            mCommand = Nothing

            ' Read advances to the first row. HasRows is then tested so that a user with no row
            ' leaves the defaults untouched.
            Reader.Read()
            If Reader.HasRows = True Then
                ' Each column is converted implicitly to Boolean. A DBNull value would throw and
                ' end in the Catch, leaving the flags set before it unchanged.
                mCanopen = Reader("Canopen")
                mCanprint = Reader("Canprint")
                mCandesign = Reader("Candesign")

                ' Disabling the toolbar buttons covers mouse use. The F5 and F6 keys still reach
                ' PrintData and DesignReport, which check the same flags.
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCanopen = False Then myConn.Close()
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If

            myConn.Close()

        Catch ex As Exception
            ' On failure the flags keep whatever values were assigned before the exception, and
            ' the connection is closed here instead of on the normal path.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs on every change to RadioButton1's Checked state, including when it is cleared, and sets
    ''' the complete layout for the by-date report. Label3's caption is changed but the label is
    ''' hidden. The month text is refreshed with the same culture-dependent slicing as ClearText,
    ''' and TxtCode is emptied so a code from another report is not carried over.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True


        TxtCode.Text = ""
        TxtCode.Visible = False

    End Sub

    ''' <summary>
    ''' Status report layout: the date range plus a visible status combo reset to its first item.
    ''' The code box and lookup button are hidden.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "สถานะ"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = False
        BtnSeek1.Visible = False

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Booker report layout: the date range plus a visible, emptied code box and lookup button. For
    ''' this report, BtnSeek1 opens Frm_seekarcode.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้จอง"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Same layout as the booker report with a different caption. For this report, BtnSeek1 opens
    ''' Frm_seekpersoncode.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้รับจอง"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False


        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

    End Sub

    ''' <summary>
    ''' Same layout again. This report also uses the person lookup in BtnSeek1.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้บันทึก"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Money report layout: only the date range is shown, the same as the by-date report.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True


        TxtCode.Text = ""
        TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Profit report layout: only the date range is shown.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Daily detail report layout: only the date range is shown.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "เงื่อนไขการจ่ายเงินเดือน"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Room-type detail layout: the date range plus the code box, with BtnSeek1 opening the room
    ''' type lookup.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสประเภทห้องพัก"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False


        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Plan report layout: the date controls and Label1 are hidden, and TxtMonth appears under
    ''' Label2, relabelled for the month. TxtMonth is reset to the current month, and the code box
    ''' is shown for the room type.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ประจำเดือน"
        Label3.Text = "รหัสประเภทห้องพัก"
        TxtMonth.Text = Mid(DateTime.Now, 4, 2) & "/" & Mid(DateTime.Now, 7, 4)
        TxtMonth.Visible = True
        Label1.Visible = False
        Label2.Visible = True
        Label3.Visible = True

        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True

        ComboRsvstatus.SelectedIndex = 0
        ComboRsvstatus.Visible = False


        Txtdaybegin.Visible = False
        Txtdayend.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the selected report: Frm_seekarcode for report 3,
    ''' Frm_seekpersoncode for reports 4 and 5, and Frm_seekroomtypecode for reports 9 and 10. Other
    ''' reports hide this button, and no branch runs for them.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click

        If RadioButton3.Checked = True Then
            Dim mySeekform As New Frm_seekarcode
            mySeekform.Location = New Point(159, 101)
            ' ShowDialog is modal, so the following lines run only after the lookup closes. The
            ' dialog is disposed before its result is read from myFormParameterStrA.
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            ' TxtCode is overwritten with myFormParameterStrA every time the dialog closes. No
            ' check is made on what the dialog left there.
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton4.Checked = True Then
            Dim mySeekform As New Frm_seekpersoncode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton5.Checked = True Then
            Dim mySeekform As New Frm_seekpersoncode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton9.Checked = True Then
            Dim mySeekform As New Frm_seekroomtypecode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton10.Checked = True Then
            Dim mySeekform As New Frm_seekroomtypecode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If


    End Sub

End Class
