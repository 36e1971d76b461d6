Imports System.Data.OleDb
Imports Stimulsoft.Report
Public Class Frm_reproomstatus
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' The flags start True, so a user with no Permission row for this form may print and design;
    ''' CleckPermission may overwrite them from the database.
    ''' </summary>
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' The room-status reports of Frm_roomstatus (its PrintData and DesignReport, one per tab),
    ''' chosen here from a radio list: rooms in use on a day, reservations by begin day, rooms left
    ''' per room type and day, and guest messages of a day. The data is prepared as there.
    ''' </summary>
    Private Sub Frm_reproomstatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Permissions are read first, so the print and design buttons are already disabled when
        ' ClearText sets both dates to today and selects the first report.
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab keystrokes, while F4,
    ''' F5, F6 and F9 clear, preview, design and close. The function keys use separate If blocks,
    ''' but each event carries one key, so at most one of them runs.
    ''' </summary>
    Private Sub Frm_reproomstatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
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

    Private Sub Frm_reproomstatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled so the focused control does not also react to it after
        ' KeyDown has already turned the key into a Tab.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        ' Setting Checked to True raises no CheckedChanged when RadioButton1 is already checked,
        ' so the handler is called directly to keep the label and the end-date box in step with
        ' the selection.
        Call RadioButton_CheckedChanged(RadioButton1, EventArgs.Empty)
        RadioButton1.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    Private Sub PrintData()
        ' The flag is checked here as well as through the disabled toolbar button, because F5
        ' reaches this method from KeyDown whatever the button's state.
        If mCanprint = False Then Exit Sub
        Call ShowReport(False)
    End Sub

    Private Sub DesignReport()
        ' The same guard applies to the designer, which is reached from F6 as well as from the
        ' toolbar.
        If mCandesign = False Then Exit Sub
        Call ShowReport(True)
    End Sub

    ''' <summary>
    ''' Builds the chosen report's table with the queries of Frm_roomstatus.Print.vb PrintData, then
    ''' previews it or opens it in the designer. Only the preview stops on an empty table.
    ''' </summary>
    Private Sub ShowReport(ByVal mDesign As Boolean)
        ' One command object is reused for every query below, and each reader it opens is closed
        ' before the next ExecuteReader on the shared connection.
        Dim cmd As New OleDbCommand
        Dim da As OleDbDataAdapter
        Dim rd As OleDbDataReader
        Dim TmpDs As New DataSet
        Dim CmdString As String
        Dim mTable As String = ""
        Dim RepForm As String = ""
        Dim i, kk As Integer
        Dim Report As New StiReport

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' An already open shared connection is closed first, because OleDbConnection.Open
                ' throws when the connection is open. The Finally block closes it again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                mTable = "View_saleguest"
                RepForm = myReportPath & "\Rep_roomstatusbyday.mrt"
                ' The 'Blank' filter is expected to match no document, so Fill only gives TmpDs an
                ' empty table with View_saleguest's columns. The per-room rows are built by hand
                ' below.
                CmdString = "Select Roomcode,Docno,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,IDcard,PassportNo,VisaNo,Carregno,Beginday,Endday,"
                CmdString = CmdString & "Totalpax,Totalall,Totalrsv,Totaldiposit,Totalpay,Totalremain From View_saleguest Where Docno='Blank'"
                da = New OleDbDataAdapter(CmdString, myConn)
                da.Fill(TmpDs, mTable)
                ' All room codes are collected into a list and the reader is closed before the
                ' loop, since the per-room queries run on the same command and connection.
                Dim xRoom As New List(Of String)
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = "Select * From Roomcode Order By Roomcode"
                    .Connection = myConn
                    rd = .ExecuteReader()
                End With
                Do While rd.Read
                    xRoom.Add(rd("Roomcode"))
                Loop
                rd.Close()
                ' One row per room checked in on the day: the first 'I' sale over it and the first
                ' guest of that sale in the room.
                For Each mRoom As String In xRoom
                    ' The date goes into the SQL text from SeekDate, while the room code goes in
                    ' as the positional ? parameter. OleDb binds ? by order, so the parameter name
                    ' is only a label.
                    CmdString = "Select * From View_sale Where " & SeekDate(Txtdaybegin.DateTime)
                    CmdString = CmdString & " Between Beginday And Endday And Roomcode=?"
                    CmdString = CmdString & " And Salestatus = 'I'"
                    With cmd
                        .CommandText = CmdString
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomcode", mRoom)
                        rd = .ExecuteReader()
                    End With
                    ' Only the first matching sale row is read. HasRows tells whether there was
                    ' any, and with none the room gets no row in the report.
                    rd.Read()
                    If rd.HasRows = True Then
                        Dim mRow As DataRow = TmpDs.Tables(mTable).NewRow
                        ' The document number is kept because the sale reader is closed before the
                        ' guest query needs it.
                        Dim cc As String = rd("Docno")
                        mRow("Roomcode") = mRoom
                        mRow("Docno") = cc
                        For Each mCol As String In New String() {"Beginday", "Endday", "Totalpax", "Totalall", "Totalrsv", "Totaldiposit", "Totalpay", "Totalremain"}
                            mRow(mCol) = rd(mCol)
                        Next
                        rd.Close()
                        With cmd
                            .CommandText = "Select * From Saleguestname Where Docno=? And Roomcode=?"
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", cc)
                            .Parameters.AddWithValue("@Roomcode", mRoom)
                            rd = .ExecuteReader()
                        End With
                        rd.Read()
                        ' When the sale has no guest for this room, the guest columns stay DBNull,
                        ' but the room row is still added with its sale figures.
                        If rd.HasRows = True Then
                            For Each mCol As String In New String() {"Guesttitle", "Guestname", "Guestaddr1", "Guestaddr2", "Guesttel", "IDCard", "PassportNo", "VisaNo", "Carregno"}
                                mRow(mCol) = rd(mCol)
                            Next
                        End If
                        TmpDs.Tables(mTable).Rows.Add(mRow)
                    End If
                    ' Closes the guest reader after a matched sale, or the sale reader when no
                    ' sale covered the room on that day.
                    rd.Close()
                Next
            End If
            If RadioButton2.Checked = True Then
                mTable = "RSVhead"
                RepForm = myReportPath & "\Rep_rsvbyday.mrt"
                CmdString = "Select * From RSVhead "
                ' Between includes both ends, so a reservation beginning on either chosen date is
                ' listed.
                CmdString = CmdString & " Where Beginday Between " & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                CmdString = CmdString & " Order By Docno"
                da = New OleDbDataAdapter(CmdString, myConn)
                da.Fill(TmpDs, mTable)
            End If
            If RadioButton3.Checked = True Then
                mTable = "Rep_roomstatus"
                RepForm = myReportPath & "\Rep_roomremainbytype.mrt"
                ' Totalnight and Roomtypedes are aliased only to create columns of their types
                ' under the report's names, with Days as a text column for the formatted date. The
                ' '99BLANK99' filter is expected to return no rows.
                CmdString = "Select Roomtypecode,Roomtypedes,Roomtypedes as Days,Totalnight as Totalall,Totalnight as Totalrsv,Totalnight as Totalin,"
                CmdString = CmdString & "Totalnight as Totalnouse , Totalnight as Totalremain"
                CmdString = CmdString & " From View_sale Where Docno='99BLANK99' "
                da = New OleDbDataAdapter(CmdString, myConn)
                da.Fill(TmpDs, mTable)
                Dim xRoomtype As New List(Of String)
                Dim xRoomdes As New List(Of String)
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = "Select * From Roomtypecode Order By Roomtypecode"
                    .Connection = myConn
                    rd = .ExecuteReader()
                End With
                Do While rd.Read
                    xRoomtype.Add(rd("Roomtypecode"))
                    xRoomdes.Add(rd("Roomtypedes"))
                Loop
                rd.Close()
                Dim DocDate As DateTime = Txtdaybegin.DateTime
                ' Runs once per calendar day from the begin date through the end date, comparing
                ' dates only, so the time of day from Date.Now plays no part. For the 1st to the
                ' 3rd of a month it runs for the 1st, 2nd and 3rd, and an end date before the
                ' begin date yields no rows.
                Do While DocDate.Date < DateAdd(DateInterval.Day, 1, Txtdayend.DateTime.Date)
                    ' Each day gets one row per room type, so 3 days and 5 types give 15 rows
                    ' built from 60 queries.
                    For kk = 0 To xRoomtype.Count - 1
                        ' All rooms, rooms out of use, rooms reserved (not on their end day) and
                        ' rooms checked in (not on their end day) of this type on this day.
                        Dim mCount(3) As Integer
                        Dim mQuery() As String = { _
                            "Select Count(*) From Roomcode Where Roomtypecode =?", _
                            "Select Count(*) From Roomcode Where Roomtypecode =? And Roomstatus='NOU'", _
                            "Select Sum(Roomquan) From View_rsv Where " & SeekDate(DocDate) & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(DocDate) & " <> Endday And Roomtypecode =?", _
                            "Select Count(*) From View_sale Where " & SeekDate(DocDate) & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(DocDate) & " <> Endday And Roomtypecode =?"}
                        ' All four queries take the room type as their single ? parameter, because
                        ' the day is already written into the text.
                        For i = 0 To 3
                            With cmd
                                .CommandText = mQuery(i)
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Roomtypecode", xRoomtype(kk))
                                rd = .ExecuteReader()
                            End With
                            rd.Read()
                            ' Sum returns NULL when no reservation matches, so that count keeps
                            ' its default of 0. Count(*) always returns a number.
                            If IsDBNull(rd(0)) = False Then mCount(i) = rd(0)
                            rd.Close()
                        Next
                        Dim mday As DataRow = TmpDs.Tables(mTable).NewRow
                        ' Days is stored as dd/MM/yyyy text, one value per looped day.
                        mday("Days") = Format(DocDate, "dd/MM/yyyy")
                        mday("Roomtypecode") = xRoomtype(kk)
                        mday("Roomtypedes") = xRoomdes(kk)
                        mday("Totalall") = mCount(0)
                        mday("Totalnouse") = mCount(1)
                        mday("Totalrsv") = mCount(2)
                        mday("Totalin") = mCount(3)
                        ' Remaining rooms are all rooms minus those out of use, reserved and
                        ' checked in. For 20 rooms with 2 out of use, 5 reserved and 8 in, 5
                        ' remain.
                        mday("Totalremain") = mCount(0) - mCount(1) - mCount(2) - mCount(3)
                        TmpDs.Tables(mTable).Rows.Add(mday)
                    Next
                    DocDate = DateAdd(DateInterval.Day, 1, DocDate)
                Loop
            End If
            If RadioButton4.Checked = True Then
                mTable = "Guestmsg"
                RepForm = myReportPath & "\Rep_guestmsg.mrt"
                CmdString = "Select * From Guestmsg "
                CmdString = CmdString & "Where Msgday =" & SeekDate(Txtdaybegin.DateTime) & " "
                CmdString = CmdString & "Order By Roomcode"
                da = New OleDbDataAdapter(CmdString, myConn)
                da.Fill(TmpDs, mTable)
            End If

            ' The designer opens even with no rows so the layout can still be edited, and only the
            ' preview needs data. Exit Sub here still runs the Finally block, which resets the
            ' cursor and closes the connection.
            If mDesign = False And TmpDs.Tables(mTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            With Report
                .ScriptLanguage = StiReportLanguageType.VB
                .Load(RepForm)
                ' The template is compiled before the Item values are set, so they are assigned on
                ' the compiled report.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("Printname") = myUserName
                ' Each report gets its own heading text. The guest-message template takes company
                ' contact fields and a Condition line instead of ShowCondition.
                If RadioButton1.Checked = True Then
                    .Item("ShowCondition") = "ประจำวันที่   " & Txtdaybegin.Text
                End If
                If RadioButton2.Checked = True Then
                    .Item("ShowCondition") = "ตั้งแต่วันที่   " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                End If
                If RadioButton3.Checked = True Then
                    .Item("ShowCondition") = "ตั้งแต่วันที่   " & Txtdaybegin.Text & "     ถึงวันที่   " & Txtdayend.Text
                End If
                If RadioButton4.Checked = True Then
                    .Item("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                    .Item("CompanyTel") = myCompanyTel
                    .Item("CompanyFax") = myCompanyFax
                    .Item("CompanyMail") = myCompanyEmail
                    .Item("CompanyWeb") = myCompanyWeb
                    .Item("Condition") = "ประจำวันที่ : " & Txtdaybegin.Text & " "
                End If
                ' TmpDs holds the one table filled above, registered under the table name mTable
                ' used in Fill and NewRow.
                .RegData(TmpDs)
                If mDesign = True Then
                    .Design()
                Else
                    .Show()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs after success, after an error and after the early exit above, so the wait
            ' cursor and the shared connection are reset every time.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads Canopen, Canprint and Candesign for myUserCode on this form and disables the matching
    ''' toolbar buttons. Without a row every flag stays True.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCommand As New OleDbCommand
        Dim mSQL As String
        Try
            With myConn
                ' Closes the shared connection if another method left it open, so Open does not
                ' fail.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            Dim Reader As OleDbDataReader
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' Parameters are bound by order, so Personcode must stay added before Formname to
                ' match the two ? marks.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
            End With
            Reader = mCommand.ExecuteReader()
            Reader.Read()
            ' Only the first Permission row is read, and its three columns are converted
            ' implicitly to Boolean.
            If Reader.HasRows = True Then
                mCanopen = Reader("Canopen")
                mCanprint = Reader("Canprint")
                mCandesign = Reader("Candesign")
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            Reader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' On any failure the flags keep their True defaults and both toolbar buttons stay
            ' enabled.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The room-status and guest-message reports are for one day, so they hide the end date.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged
        Dim mOneday As Boolean = RadioButton1.Checked = True Or RadioButton4.Checked = True
        If mOneday = True Then
            Label1.Text = "ประจำวันที่"
        Else
            Label1.Text = "ตั้งแต่วันที่"
        End If
        ' Txtdayend is only hidden and keeps its value, and ShowReport does not read it for these
        ' two reports.
        Label2.Visible = Not mOneday
        Txtdayend.Visible = Not mOneday
    End Sub

End Class
