' Builds and shows the printed reports of the room-status form, and passes check-in, check-out and
' adjustment requests on through shared values. PrintData reopens the shared connection myConn and
' then picks one branch by the selected tab. The branches cover occupied rooms on a day,
' reservations in a date range, rooms left per room type per day, and guest messages on a day.
' Each branch fills a DataSet, then loads a Stimulsoft template from myReportPath, sets its header
' variables and shows it, or shows a no-data message instead. The toolbar handlers check
' permission flags and the selected room's status label, store a parameter and a mode, and enable
' Frm_main.TimerSale. The search handlers narrow the Tmpstatus table's default view with a row
' filter.
Imports Stimulsoft.Report
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.OleDb.OleDbCommand

Partial Public Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces one report chosen by TabControl.SelectedIndex; the four If blocks test different
    ''' indexes, so at most one runs per call. Any exception ends the work with an error message,
    ''' and Finally restores the cursor and closes myConn on every path, including the early Exit
    ''' Sub branches.
    ''' </summary>
    Private Sub PrintData()
        'Variable Stimulsoft
        Dim cmd As New OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter
        Dim TmpDs As DataSet
        Dim i As Integer
        Dim kk As Integer
        Dim RepForm As String
        Dim Report As New StiReport
        Dim CmdString As String
        Dim rd As OleDb.OleDbDataReader
        Dim cc As String
        Dim xlen As Integer
        Dim mTmpstatus As DataRow
        Dim mTmpDt As DataTable
        Dim DocDate As DateTime

        Dim xRoomtype() As String
        Dim xRoomdes() As String
        Dim mday As DataRow

        Dim GRSV As Integer
        Dim GIN As Integer
        Dim GAll As Integer
        Dim GNouse As Integer

        Dim ex As Exception

        Dim TmpStr As OleDb.OleDbConnection


        Try
            Cursor.Current = Cursors.WaitCursor
            ' TmpStr only points at the shared myConn. Closing it and reopening it with myStrConn
            ' gives the queries below an open connection. Setting the alias to Nothing afterwards
            ' leaves that connection open.
            TmpStr = myConn
            ' Check State of Conection 
            If TmpStr.State = ConnectionState.Open Then TmpStr.Close()
            TmpStr.ConnectionString = myStrConn
            TmpStr.Open()
            TmpStr = Nothing
            If TabControl.SelectedIndex = 0 Then
                ' The Where clause keeps only rows whose Docno is 'Blank', so the fill gives the
                ' View_saleguest table its columns. The rows for the report are appended by hand
                ' in the loop below.
                CmdString = "Select Roomcode,Docno,Guesttitle,Guestname,Guestaddr1,Guestaddr2,Guesttel,IDcard,PassportNo,VisaNo,Carregno,Beginday,Endday,"
                CmdString = CmdString & "Totalpax,Totalall,Totalrsv,Totaldiposit,Totalpay,Totalremain From View_saleguest Where Docno='Blank'"
                da = New OleDb.OleDbDataAdapter(CmdString, myConn)
                TmpDs = New DataSet
                TmpDs.Clear()
                da.Fill(TmpDs, "View_saleguest")
                'หาห้องทั้งหมด
                CmdString = "Select * From Roomcode Order By Roomcode"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    rd = .ExecuteReader()
                End With
                ' Room codes are copied into an array first because this reader must be closed
                ' before cmd can run the per-room queries on the same connection.
                ReDim xRoomtype(900)
                i = 0
                Do While rd.Read
                    xRoomtype(i) = rd("Roomcode")
                    i = i + 1
                Loop
                rd.Close()
                mTmpDt = TmpDs.Tables("View_saleguest")
                ' xlen is the last filled index. With 25 rooms read, i ends at 25 and the loop
                ' runs kk from 0 to 24. With no rooms it is -1 and the loop body never runs.
                xlen = i - 1
                For kk = 0 To xlen
                    ' Looks for a checked-in sale (Salestatus 'I') whose stay covers the chosen
                    ' day for this room. The date is put into the text through SeekDate, while the
                    ' room code goes in as the positional ? parameter.
                    CmdString = "Select * From View_sale Where " & SeekDate(TxtDaychart.DateTime)
                    CmdString = CmdString & " Between Beginday And Endday And Roomcode=?"
                    CmdString = CmdString & " And Salestatus = 'I'"
                    With cmd
                        .CommandType = CommandType.Text
                        .CommandText = CmdString
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomcode", xRoomtype(kk))
                        rd = .ExecuteReader()
                    End With
                    ' Only the first matching row is read. A room with no checked-in sale adds no
                    ' row, so the report lists occupied rooms only.
                    rd.Read()
                    If rd.HasRows = True Then
                        mTmpstatus = mTmpDt.NewRow
                        mTmpstatus("Roomcode") = xRoomtype(kk)
                        ' The document number is kept in cc because this reader is closed next and
                        ' the guest lookup needs the number as a parameter.
                        cc = rd("Docno")
                        mTmpstatus("Docno") = cc
                        mTmpstatus("Beginday") = rd("Beginday")
                        mTmpstatus("Endday") = rd("Endday")
                        mTmpstatus("Totalpax") = rd("Totalpax")
                        mTmpstatus("Totalall") = rd("Totalall")
                        mTmpstatus("Totalrsv") = rd("Totalrsv")
                        mTmpstatus("Totaldiposit") = rd("Totaldiposit")
                        mTmpstatus("Totalpay") = rd("Totalpay")
                        mTmpstatus("Totalremain") = rd("Totalremain")
                        rd.Close()
                        ' Guest details come from the first Saleguestname row for this document
                        ' and room. If there is none, the row is still added, with the guest
                        ' columns left empty.
                        CmdString = "Select * From Saleguestname Where Docno=? And Roomcode=?"
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = CmdString
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Docno", cc)
                            .Parameters.AddWithValue("@Roomcode", xRoomtype(kk))
                            rd = .ExecuteReader()
                        End With
                        rd.Read()
                        If rd.HasRows = True Then
                            mTmpstatus("Guesttitle") = rd("Guesttitle")
                            mTmpstatus("Guestname") = rd("Guestname")
                            mTmpstatus("Guestaddr1") = rd("Guestaddr1")
                            mTmpstatus("Guestaddr2") = rd("Guestaddr2")
                            mTmpstatus("Guesttel") = rd("Guesttel")
                            mTmpstatus("IDCard") = rd("IDCard")
                            mTmpstatus("PassportNo") = rd("PassportNo")
                            mTmpstatus("VisaNo") = rd("VisaNo")
                            mTmpstatus("Carregno") = rd("Carregno")
                        End If
                        mTmpDt.Rows.Add(mTmpstatus)
                    End If
                    ' Closes whichever reader is still open: the sale reader when the room had no
                    ' sale, or the guest reader when it had one.
                    rd.Close()
                Next
                ' An empty table here means no room was occupied on the chosen day. After the
                ' message, Exit Sub still passes through the Finally block.
                If TmpDs.Tables("View_saleguest").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                Else
                    ' The template is loaded and compiled before its variables are set. RegData
                    ' then registers the DataSet with its tables under the names given to Fill
                    ' above.
                    RepForm = myReportPath & "\Rep_roomstatusbyday.mrt"
                    With Report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(RepForm)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("ShowCondition") = "ประจำวันที่   " & TxtDaychart.Text
                        .Item("Printname") = myUserName
                        .RegData(TmpDs)
                        .Show()
                    End With
                End If
            End If
            If TabControl.SelectedIndex = 1 Then
                ' Lists reservation headers whose Beginday falls inside the chosen range, ordered
                ' by document number. Between includes both end dates.
                CmdString = "Select * From RSVhead "
                CmdString = CmdString & " Where Beginday Between " & _
                SeekDate(TxtDayrsvbegin.DateTime) & " And " & _
                SeekDate(TxtDayrsvend.DateTime) & " "
                CmdString = CmdString & " Order By Docno"
                da = New OleDb.OleDbDataAdapter(CmdString, myConn)
                TmpDs = New DataSet
                da.Fill(TmpDs, "RSVhead")
                If TmpDs.Tables("RSVhead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                Else
                    RepForm = myReportPath & "\Rep_rsvbyday.mrt"
                    With Report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(RepForm)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("ShowCondition") = "ตั้งแต่วันที่   " & TxtDayrsvbegin.Text & "  ถึงวันที่ : " & TxtDayrsvend.Text & " "
                        .Item("Printname") = myUserName
                        .RegData(TmpDs)
                        .Show()
                    End With
                End If
            End If
            'Rep_roomstatus
            If TabControl.SelectedIndex = 2 Then
                ' The aliases give the Rep_roomstatus table the columns the report uses. Days
                ' takes the type of Roomtypedes, so it can hold the formatted date text, and the
                ' totals take the type of Totalnight. The fill keeps only rows with Docno
                ' '99BLANK99'; the per-day rows are added below.
                CmdString = "Select Roomtypecode,Roomtypedes,Roomtypedes as Days,Totalnight as Totalall,Totalnight as Totalrsv,Totalnight as Totalin,"
                CmdString = CmdString & "Totalnight as Totalnouse , Totalnight as Totalremain"
                CmdString = CmdString & " From View_sale Where Docno='99BLANK99' "
                da = New OleDb.OleDbDataAdapter(CmdString, myConn)
                TmpDs = New DataSet
                TmpDs.Clear()
                da.Fill(TmpDs, "Rep_roomstatus")
                'หาห้องทั้งหมด
                CmdString = "Select * From Roomtypecode Order By Roomtypecode"
                With cmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    rd = .ExecuteReader()
                End With

                'Roomtypecode
                ReDim xRoomtype(100)
                ReDim xRoomdes(100)
                i = 0
                Do While rd.Read
                    xRoomtype(i) = rd("Roomtypecode")
                    xRoomdes(i) = rd("Roomtypedes")
                    i = i + 1
                Loop
                rd.Close()
                DocDate = TxtBeginday.DateTime
                ' Walks each calendar day from TxtBeginday to TxtEndday inclusive; comparing
                ' against the day after the end date keeps the last day in. A range from the 1st
                ' to the 3rd gives three passes, and an end date before the begin date gives none.
                Do While DocDate.Date < DateAdd(DateInterval.Day, 1, TxtEndday.DateTime.Date)
                    'Show status room by day
                    For kk = 0 To i - 1
                        GRSV = 0
                        GIN = 0
                        GAll = 0
                        GNouse = 0
                        'Query หาห้องทั้งหมดตามชนิดนั้นๆ
                        CmdString = "Select Count(*) As GAll From Roomcode Where Roomtypecode =?"
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = CmdString
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roomtypecode", xRoomtype(kk))
                            rd = .ExecuteReader()
                        End With
                        rd.Read()
                        If IsDBNull(rd("GAll")) = False Then
                            GAll = rd("GAll")
                        Else
                            GAll = 0
                        End If
                        rd.Close()
                        ' GNouse counts the rooms of this type whose Roomstatus is 'NOU'; they are
                        ' taken out of the remaining figure below.
                        CmdString = "Select Count(*) As GNouse From Roomcode Where Roomtypecode =? "
                        CmdString = CmdString & "And Roomstatus='NOU'"
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = CmdString
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roomtypecode", xRoomtype(kk))
                            rd = .ExecuteReader()
                        End With
                        rd.Read()
                        If IsDBNull(rd("GNouse")) = False Then
                            GNouse = rd("GNouse")
                        Else
                            GNouse = 0
                        End If
                        rd.Close()

                        'Query หาห้องที่จองในวันนั้น
                        CmdString = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(DocDate)
                        CmdString = CmdString & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(DocDate) & " <> Endday "
                        CmdString = CmdString & "And Roomtypecode =?"
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = CmdString
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roomtypecode", xRoomtype(kk))
                            rd = .ExecuteReader()
                        End With
                        rd.Read()
                        If IsDBNull(rd("GRSV")) = False Then
                            GRSV = rd("GRSV")
                        Else
                            GRSV = 0
                        End If
                        rd.Close()
                        'Query หาห้องที่ลูกค้าเช็คอิน
                        CmdString = "Select Count(*) As GIN From View_sale Where " & SeekDate(DocDate)
                        CmdString = CmdString & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(DocDate) & " <> Endday "
                        CmdString = CmdString & "And Roomtypecode =?"
                        With cmd
                            .CommandType = CommandType.Text
                            .CommandText = CmdString
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roomtypecode", xRoomtype(kk))
                            rd = .ExecuteReader()
                        End With
                        rd.Read()
                        If IsDBNull(rd("GIN")) = False Then
                            GIN = rd("GIN")
                        Else
                            GIN = 0
                        End If
                        rd.Close()
                        mday = TmpDs.Tables("Rep_roomstatus").NewRow
                        ' Days is stored as dd/MM/yyyy text. There is one row per day and room
                        ' type, so 3 days with 4 types give 12 rows.
                        mday("Days") = Format(DocDate, "dd/MM/yyyy")
                        mday("Roomtypecode") = xRoomtype(kk)
                        mday("Roomtypedes") = xRoomdes(kk)
                        mday("Totalall") = GAll
                        mday("Totalnouse") = GNouse
                        mday("Totalrsv") = GRSV
                        mday("Totalin") = GIN
                        ' Rooms left = all minus not in use minus reserved minus checked in. For
                        ' example, 10 rooms with 1 'NOU', 3 reserved and 2 checked in leave 4. The
                        ' figure goes below zero when reserved and checked-in rooms exceed the
                        ' free rooms.
                        mday("Totalremain") = GAll - GNouse - GRSV - GIN
                        TmpDs.Tables("Rep_roomstatus").Rows.Add(mday)
                    Next
                    DocDate = DateAdd(DateInterval.Day, 1, DocDate)
                Loop
                ' Rows exist whenever there is at least one room type and at least one day in the
                ' range, so this message appears only when one of these is missing.
                If TmpDs.Tables("Rep_roomstatus").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                Else
                    RepForm = myReportPath & "\Rep_roomremainbytype.mrt"
                    With Report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(RepForm)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("ShowCondition") = "ตั้งแต่วันที่   " & TxtBeginday.Text & "     ถึงวันที่   " & TxtEndday.Text
                        .Item("Printname") = myUserName
                        .RegData(TmpDs)
                        .Show()
                    End With
                End If
            End If
            ' This branch reopens myConn the same way as at the start, then reads the guest
            ' messages for the day, ordered by room.
            If TabControl.SelectedIndex = 3 Then
                Cursor.Current = Cursors.WaitCursor
                Dim TmpStr2 As OleDb.OleDbConnection
                TmpStr2 = myConn
                ' Check State of Conection 
                If TmpStr2.State = ConnectionState.Open Then TmpStr2.Close()
                TmpStr2.ConnectionString = myStrConn
                TmpStr2.Open()
                TmpStr2 = Nothing
                CmdString = "Select * From Guestmsg "
                ' Msgday must equal the date SeekDate produces for the chosen day.
                CmdString = CmdString & "Where Msgday =" & SeekDate(TxtDaymsg.DateTime) & " "
                CmdString = CmdString & "Order By Roomcode"
                da = New OleDb.OleDbDataAdapter(CmdString, myConn)
                TmpDs = New DataSet
                da.Fill(TmpDs, "Guestmsg")
                If TmpDs.Tables("Guestmsg").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                Else
                    ' Besides the name and printer variables, this template also gets the company
                    ' address, phone, fax, e-mail and web values.
                    RepForm = myReportPath & "\Rep_guestmsg.mrt"
                    With Report
                        .ScriptLanguage = StiReportLanguageType.VB
                        .Load(RepForm)
                        .Compile()
                        .Item("Companyname") = myCompanyName
                        .Item("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                        .Item("CompanyTel") = myCompanyTel
                        .Item("CompanyFax") = myCompanyFax
                        .Item("CompanyMail") = myCompanyEmail
                        .Item("CompanyWeb") = myCompanyWeb
                        .Item("Printname") = myUserName
                        .Item("Condition") = "ประจำวันที่ : " & TxtDaymsg.Text & " "
                        .RegData(TmpDs)
                        .Show()
                    End With
                End If
            End If
            ' Closes the shared connection on the normal path. Finally closes it again, and Close
            ' on an OleDbConnection that is already closed does nothing.
            myConn.Close()
        Catch ex
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripIN.Click
        ShowCheckIN()
    End Sub
    ''' <summary>
    ''' Check-in goes ahead only when the user may check in, the grid has rows and the selected
    ''' room's status label reads '1'. The room code from LabelRoom goes into myFormParameterStrC
    ''' with mode 'I', and both are set before Frm_main.TimerSale is enabled with a 500 ms interval.
    ''' </summary>
    Private Sub ShowCheckIN()
        If mCancheckin = False Then Exit Sub
        If GridView.RowCount = 0 Then
            MessageBox.Show("ไม่สามารถCheck IN ห้องพักนี้ได้โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If LabelRoomstatus.Text <> "1" Then
            MessageBox.Show("ไม่สามารถCheck IN ห้องพักนี้ได้โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        myFormParameterStrC = LabelRoom.Text
        mySaleMode = "I"
        Frm_main.TimerSale.Interval = 500
        Frm_main.TimerSale.Enabled = True
    End Sub
    Private Sub ToolStripOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOUT.Click
        ShowCheckOUT()
    End Sub
    ''' <summary>
    ''' Check-out is refused for status labels '1', '2' and '6'; any other status passes. Unlike
    ''' check-in, it passes the document number from LabelDocno, with mode 'O'.
    ''' </summary>
    Private Sub ShowCheckOUT()
        If mCancheckout = False Then Exit Sub
        If GridView.RowCount = 0 Then
            MessageBox.Show("ไม่สามารถCheck OUT ห้องพักนี้ได้โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If LabelRoomstatus.Text = "1" Or LabelRoomstatus.Text = "2" Or LabelRoomstatus.Text = "6" Then
            MessageBox.Show("ไม่สามารถCheck OUT ห้องพักนี้ได้โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        myFormParameterStrC = LabelDocno.Text
        mySaleMode = "O"
        Frm_main.TimerSale.Interval = 500
        Frm_main.TimerSale.Enabled = True
    End Sub
    Private Sub ToolStripAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdjust.Click
        ShowAdjustsale()
    End Sub
    ''' <summary>
    ''' Adjustment uses the same checks as check-out and also passes the document number, with mode
    ''' 'A'.
    ''' </summary>
    Private Sub ShowAdjustsale()
        If mCanadjust = False Then Exit Sub
        If GridView.RowCount = 0 Then
            MessageBox.Show("ไม่สามารถปรับปรุงรายการในห้องพักนี้ได้โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If LabelRoomstatus.Text = "1" Or LabelRoomstatus.Text = "2" Or LabelRoomstatus.Text = "6" Then
            MessageBox.Show("ไม่สามารถปรับปรุงรายการในห้องพักนี้ได้โปรดตรวจสอบ !", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        myFormParameterStrC = LabelDocno.Text
        mySaleMode = "A"
        Frm_main.TimerSale.Interval = 500
        Frm_main.TimerSale.Enabled = True
    End Sub
    Private Sub BtnRoomseek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRoomseek.Click
        ' This does nothing while the room table is not loaded or holds no rows. A filter that
        ' hides every row can still be changed or cleared.
        If ds Is Nothing OrElse Not ds.Tables.Contains("Tmpstatus") OrElse ds.Tables("Tmpstatus").Rows.Count = 0 Then Exit Sub
        If TxtRoomcode.Text.Length = 0 Then
            ds.Tables("Tmpstatus").DefaultView.RowFilter = ""
        Else
            ' Matches the typed text anywhere in the room code: '10' gives Roomcode like '%10%',
            ' which keeps 101 and 210. Single quotes are doubled so that a typed ' does not end
            ' the filter literal.
            ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomcode like '%" & TxtRoomcode.Text.Replace("'", "''") & "%'"
        End If
    End Sub
    ''' <summary>
    ''' Does nothing until the Tmpstatus table is loaded. Each handler replaces the whole RowFilter,
    ''' so choosing a room type drops any room-code filter, and the other way round. Index 0 clears
    ''' the filter; any other choice matches the type text anywhere in Roomtypecode.
    ''' </summary>
    Private Sub ComboSeekroomtype_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSeekroomtype.SelectedValueChanged
        If ds IsNot Nothing AndAlso ds.Tables.Contains("Tmpstatus") Then
            If ComboSeekroomtype.SelectedIndex = 0 Then
                ds.Tables("Tmpstatus").DefaultView.RowFilter = ""
            Else
                ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomtypecode like '%" & ComboSeekroomtype.Text.Replace("'", "''") & "%'"
            End If
        End If
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub
End Class
