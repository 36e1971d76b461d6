' Builds the room-status planning views by querying an OLE DB database and filling grids and
' filters on the form. A guest search narrows the form-level Tmpstatus table to one sale document,
' and a reservation search filters the View_rsv table by name. CalPlan computes one row per day
' over the chosen range: total rooms, rooms marked NOU, reserved rooms, checked-in sales and the
' rooms left. Clicking a day in that grid runs CalSubPlan, which splits the focused day by room
' type. Every query runs on the form-level myConn, which each routine opens and closes itself.
Imports System.Data.OleDb
Partial Public Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

    Private Sub BtnGuestseek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGuestseek.Click
        Try
            ' Both labels are cleared and hidden first, so they are empty even when the search
            ' exits early below.
            Me.LabelRoom.Text = ""
            Me.LabelShowRoomstatus.Text = ""
            Me.LabelRoom.Visible = False
            Me.LabelShowRoomstatus.Visible = False
            ' This ds is the form-level DataSet; CalPlan and CalSubPlan declare their own local
            ' ds, so they never touch Tmpstatus.
            If ds.Tables("Tmpstatus").Rows.Count = 0 Then Exit Sub
            ' An empty search box clears the filter, which shows every Tmpstatus row again.
            If TxtGuestname.Text.Length = 0 Then
                ds.Tables("Tmpstatus").DefaultView.RowFilter = ""
                Exit Sub
            End If
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            Dim myCmd As New OleDbCommand
            Dim myDr As OleDbDataReader
            Dim myDocno As String = ""
            Dim mysql As String = "SELECT * FROM View_saleguest "
            mysql = mysql & "WHERE "
            ' The three OR branches repeat the status and date test, so each branch is complete on
            ' its own. The search text may match the name, the phone or the car registration. The
            ' date literal from SeekDate is joined straight into the text; only the search text
            ' goes in as parameters.
            mysql = mysql & "(Salestatus = 'I') AND (" & SeekDate(TxtDaychart.DateTime) & " BETWEEN Beginday AND Endday) AND (Guestname LIKE ?) OR "
            mysql = mysql & " (Salestatus = 'I') AND (" & SeekDate(TxtDaychart.DateTime) & " BETWEEN Beginday AND Endday) AND (Guesttel LIKE ?)  OR "
            mysql = mysql & " (Salestatus = 'I') AND (" & SeekDate(TxtDaychart.DateTime) & " BETWEEN Beginday AND Endday) AND (Carregno LIKE ?) "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                ' OLE DB binds '?' markers by position, not by name, so these three must stay in
                ' the same order as the LIKE clauses. Each one gets the same text wrapped in % for
                ' a contains match.
                .Parameters.AddWithValue("@Guestname", "%" & Me.TxtGuestname.Text & "%")
                .Parameters.AddWithValue("@Guesttel", "%" & Me.TxtGuestname.Text & "%")
                .Parameters.AddWithValue("@Carregno", "%" & Me.TxtGuestname.Text & "%")
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            ' Only the first matching row is read. When several guests match, only that row's
            ' Docno drives the filter.
            myDr.Read()
            If myDr.HasRows Then
                myDocno = myDr.Item("Docno")
            End If
            myDr.Close() : myConn.Close()
            ' A filter on Docno 'BLANK' is used when nothing matched, so the grid shows only rows
            ' with that exact Docno.
            If Trim(myDocno).Length > 0 Then
                ds.Tables("Tmpstatus").DefaultView.RowFilter = "Docno = '" & myDocno & "'"
            Else
                ds.Tables("Tmpstatus").DefaultView.RowFilter = "Docno = 'BLANK'"
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed here as well, because an error after Open would otherwise
            ' leave it open.
            If myConn IsNot Nothing Then myConn.Close()
        End Try
    End Sub
    Private Sub BtnRSVseek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRSVseek.Click
        ' Exits when the reservation data has not been loaded yet or lacks the View_rsv table.
        If dsRSV Is Nothing OrElse Not dsRSV.Tables.Contains("View_rsv") Then Exit Sub
        If TxtRSVName.Text.Length = 0 Then
            dsRSV.Tables("View_rsv").DefaultView.RowFilter = ""
            Exit Sub
        End If
        ' Single quotes are doubled so a name such as O'Neil stays inside the RowFilter string
        ' literal.
        dsRSV.Tables("View_rsv").DefaultView.RowFilter = "Rsvname like '%" & Me.TxtRSVName.Text.Replace("'", "''") & "%'"
    End Sub
    Private Sub BtnCalplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalplan.Click
        CalPlan()
    End Sub
    ''' <summary>
    ''' Rebuilds the daily plan grid from scratch on each call and then fills the reservation and
    ''' sale totals from the grid's column summaries.
    ''' </summary>
    Private Sub CalPlan()
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter, myDr As OleDbDataReader
        Dim ds As DataSet
        Dim myAllRoom, myAllNouse As Integer
        ' Every count column is an alias of Totalnight, so Fill gives the Plan table these column
        ' names with Totalnight's type. The Docno='Blank' condition limits which Salehead rows are
        ' copied in.
        Dim mysql As String = "Select Days,Totalnight As Allroom,Totalnight As AllRSV,Totalnight As AllIN,Totalnight As AllNouse,Totalnight As Allremain"
        mysql = mysql & " From Salehead Where Docno='Blank'"
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            myDa = New OleDbDataAdapter(mysql, myConn)
            ds = New DataSet
            ds.Clear()
            myDa.Fill(ds, "Plan")
            '//Find room quantity
            mysql = "Select Count(*) As CountAllRoom From Roomcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            myDr.Read()
            ' Count(*) returns a row even for an empty table; the DBNull check only guards the
            ' assignment.
            If Not IsDBNull(myDr("CountAllRoom")) Then
                myAllRoom = myDr("CountAllRoom")
            Else
                myAllRoom = 0
            End If
            myDr.Close()
            '//Find room nouse
            mysql = "Select Count(*) As CountNouse From Roomcode Where Roomstatus='NOU'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If Not IsDBNull(myDr("CountNouse")) Then
                myAllNouse = myDr("CountNouse")
            Else
                myAllNouse = 0
            End If
            myDr.Close()
            With ds.Tables("Plan")
                Dim myDate As DateTime = TxtBeginday.DateTime
                ' The bound is one day after the end date, so the end date itself is included:
                ' Beginday 1st and Endday 3rd give rows for the 1st, 2nd and 3rd.
                Do While myDate < DateAdd(DateInterval.Day, 1, TxtEndday.DateTime)
                    '//AllRSV
                    Dim myRSV As Integer = 0
                    mysql = "Select Sum(Roomquan) As AllRSV From View_rsv Where " & SeekDate(myDate)
                    ' The day must fall within Beginday to Endday but must not equal Endday, so a
                    ' stay from the 1st to the 3rd counts on the 1st and 2nd only. Sum(Roomquan)
                    ' returns DBNull when no reservation matches, which becomes 0 below.
                    mysql = mysql & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(myDate) & " <> Endday"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If Not IsDBNull(myDr("AllRSV")) Then
                        myRSV = myDr("AllRSV")
                    Else
                        myRSV = 0
                    End If
                    myDr.Close()
                    '//Count Checkin
                    Dim myIN As Integer = 0
                    mysql = "Select Count(*) As AllIN From View_sale Where " & SeekDate(myDate)
                    ' Uses the same night rule as reservations, but counts sale rows with status
                    ' 'I' instead of summing a quantity.
                    mysql = mysql & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(myDate) & " <> Endday"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If Not IsDBNull(myDr("AllIN")) Then
                        myIN = myDr("AllIN")
                    Else
                        myIN = 0
                    End If
                    myDr.Close()
                    '//End checkin
                    Dim nRow As DataRow
                    nRow = ds.Tables("Plan").NewRow
                    nRow.Item("Days") = myDate
                    nRow.Item("AllRoom") = myAllRoom
                    nRow.Item("AllNouse") = myAllNouse
                    nRow.Item("AllRSV") = myRSV
                    nRow.Item("AllIN") = myIN
                    ' For example, 50 rooms minus 2 NOU, 10 reserved and 20 checked in leaves 18.
                    ' Nothing clamps the result, so overbooking gives a negative value.
                    nRow.Item("AllRemain") = myAllRoom - myAllNouse - myRSV - myIN
                    ds.Tables("Plan").Rows.Add(nRow)
                    myDate = DateAdd(DateInterval.Day, 1, myDate)
                Loop
                GridControlPlan.DataSource = ds.Tables("Plan")
            End With
            GridViewPlan.MoveFirst()
            ' The summaries are refreshed before their values are read, so the totals match the
            ' rows just bound. Here AllRSV and AllIN are the grid's column objects, not the local
            ' counts.
            GridViewPlan.UpdateTotalSummary()
            TxtTotalrsv.Value = AllRSV.SummaryItem.SummaryValue
            TxtTotalsale.Value = AllIN.SummaryItem.SummaryValue
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' myConn is the form-level field, so the connection opened above is closed on failure
            ' too.
            myConn.Close()
        End Try
    End Sub
    Private Sub GridViewPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridViewPlan.Click
        CalSubPlan()
    End Sub
    ''' <summary>
    ''' Works on the day in the focused plan row, so CalPlan must have filled GridViewPlan first.
    ''' </summary>
    Private Sub CalSubPlan()
        Dim myCmd As New OleDbCommand
        Dim myDa As OleDbDataAdapter, myDr As OleDbDataReader
        Dim ds As DataSet
        If GridViewPlan.RowCount = 0 Then Exit Sub
        Dim mysql As String = "Select Roomtypecode,Roomtypedes,Totalnight As GAll,Totalnight As GRSV,Totalnight As GIN,Totalnight As GNouse,Totalnight As Gremain"
        ' As in CalPlan, the fill gives the SubPlan table its column layout, with the count
        ' columns aliased from Totalnight.
        mysql = mysql & " From View_sale Where Docno='Blank'"
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            myDa = New OleDbDataAdapter(mysql, myConn)
            ds = New DataSet
            ds.Clear()
            myDa.Fill(ds, "SubPlan")
            mysql = "Select * From Roomtypecode Order By Roomtypecode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            ' N starts at 0 and ends as the number of room types read. The arrays are declared
            ' with upper bound 100, which gives indices 0 to 100.
            Dim N, MyRowcount As Integer, MyTypecode(100), MyTypedes(100) As String
            Do While myDr.Read
                MyTypecode(N) = myDr("Roomtypecode")
                MyTypedes(N) = myDr("Roomtypedes")
                N = N + 1
            Loop
            myDr.Close()
            With ds.Tables("SubPlan")
                ' The date comes from the Days cell of the focused row, so the breakdown always
                ' refers to the day the user clicked.
                Dim myDate As Date = GridViewPlan.GetFocusedRowCellValue("Days")
                Dim myAllroom, myNouse, myRSV, myIN As Integer
                Dim nRow As DataRow
                For I As Integer = 0 To N - 1
                    '//รูมไทป์ทั้งหมด
                    mysql = "Select Count(*) As GAll From Roomcode Where Roomtypecode = ?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        ' myCmd is reused for every query, so old parameters are cleared before
                        ' each bind. Otherwise the single '?' would receive extra stale values.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", MyTypecode(I))
                        .Connection = myConn
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If Not IsDBNull(myDr("GAll")) Then
                        myAllroom = myDr("GAll")
                    Else
                        myAllroom = 0
                    End If
                    myDr.Close()
                    '//รูมทั้งหมดที่ไม่พร้อมขาย
                    mysql = "Select Count(*) As GNouse From Roomcode Where Roomtypecode = ? "
                    mysql = mysql & "And Roomstatus='NOU'"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", MyTypecode(I))
                        .Connection = myConn
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If Not IsDBNull(myDr("GNouse")) Then
                        myNouse = myDr("GNouse")
                    Else
                        myNouse = 0
                    End If
                    myDr.Close()
                    '//จำนวนห้องจอง
                    mysql = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(myDate)
                    ' The night rule matches CalPlan's, with the query narrowed to this room type,
                    ' so the per-type figures for a day add up to that day's plan row.
                    mysql = mysql & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(myDate) & " <> Endday "
                    mysql = mysql & "And Roomtypecode = ?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", MyTypecode(I))
                        .Connection = myConn
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If Not IsDBNull(myDr("GRSV")) Then
                        myRSV = myDr("GRSV")
                    Else
                        myRSV = 0
                    End If
                    myDr.Close()
                    '//จำนวนเช็คอิน
                    mysql = "Select Count(*) As GIN From View_sale Where " & SeekDate(myDate)
                    mysql = mysql & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(myDate) & " <> Endday "
                    mysql = mysql & "And Roomtypecode = ?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", MyTypecode(I))
                        .Connection = myConn
                        myDr = .ExecuteReader
                    End With
                    myDr.Read()
                    If Not IsDBNull(myDr("GIN")) Then
                        myIN = myDr("GIN")
                    Else
                        myIN = 0
                    End If
                    myDr.Close()
                    nRow = ds.Tables("SubPlan").NewRow
                    nRow.Item("Roomtypecode") = MyTypecode(I)
                    nRow.Item("Roomtypedes") = MyTypedes(I)
                    nRow.Item("GAll") = myAllroom
                    nRow.Item("GNouse") = myNouse
                    nRow.Item("GRSV") = myRSV
                    nRow.Item("GIN") = myIN
                    ' Remaining rooms for this room type use the same formula as the daily total
                    ' and can also go negative.
                    nRow.Item("GRemain") = myAllroom - myNouse - myRSV - myIN
                    ds.Tables("SubPlan").Rows.Add(nRow)
                Next
                GridControlRoom.DataSource = ds.Tables("SubPlan")
            End With
            GridViewRoom.MoveFirst()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
End Class
