''' <summary>
''' Shows room availability for a chosen date range in three grids: a status for each room, a count
''' of remaining rooms for each day, and a breakdown by room type for the day clicked in the daily
''' grid. CalRoomstatus fills the form-level DataSet with one row per room. The room-type combo and
''' the room search box only filter that table's default view, so they have no effect until
''' CalRoomstatus has succeeded. SeekPlan builds the daily grid from the same two date pickers, and
''' a click in that grid runs SeekSubPlan for the focused day. Every query method opens a fresh
''' connection into the shared myConn and closes it on both the success and the error path.
''' Double-clicking a room stores its code in myFormParameterStrA and closes the form.
''' </summary>
Public Class Frm_seekroomremain
    Dim da As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Kept at form level because the filter handlers read this DataSet after CalRoomstatus fills
    ''' it. SeekPlan and SeekSubPlan declare locals with the same names, so they never replace this
    ''' table.
    ''' </summary>
    Dim ds As DataSet
    Private Sub Frm_seekroomremain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหา")
        ToolTip.SetToolTip(BtnSeekroom, "ค้นหาห้องพัก")
        ' Cleared on load so that a room code is present after the form closes only when a room
        ' row was double-clicked.
        myFormParameterStrA = ""
        ' The combo must be filled before the next line selects index 0. Setting the index raises
        ' SelectedIndexChanged, but ds is still Nothing at that point, so no filter is applied.
        ShowRoomtypeCombo()
        ComboRoomtypecode.SelectedIndex = 0
        ' When mySeekauto is "Y", both the status grid and the daily grid are filled at once with
        ' the picker dates; otherwise nothing is queried until a search.
        If mySeekauto = "Y" Then
            CalRoomstatus()
            SeekPlan()
        End If
    End Sub
    Private Sub ShowRoomtypeCombo()
        Try
            Dim myComm As New OleDb.OleDbCommand
            ComboRoomtypecode.Items.Clear()
            ' Added before the connection opens, so index 0 ("all") exists even if the query
            ' fails. The filter handler treats index 0 as no filter, so real room types start at
            ' index 1.
            ComboRoomtypecode.Items.Add("ทั้งหมด")
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            Dim Strsql As String
            Strsql = "Select * From Roomtypecode Order By Roomtypecode"
            Dim Dr As OleDb.OleDbDataReader
            With myComm
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                Dr = .ExecuteReader()
            End With
            While Dr.Read
                ComboRoomtypecode.Items.Add(Dr("Roomtypecode"))

            End While
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub Frm_seekroomremain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so its character goes no further; KeyDown turns the same key into
        ' a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_seekroomremain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back with Shift+Tab. F6 resets the
        ' criteria, F7 refreshes only the room status grid and not the daily plan, and F9 closes
        ' the form.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Windows.Forms.Keys.F6 Then
            ClearText()
        ElseIf e.KeyCode = Windows.Forms.Keys.F7 Then
            CalRoomstatus()
        ElseIf e.KeyCode = Windows.Forms.Keys.F9 Then
            Me.Close()
        End If
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        ' Room status runs first and the plan second; both read the same begin and end pickers.
        CalRoomstatus()
        SeekPlan()
    End Sub
    Private Sub CalRoomstatus()
        Dim myComm As New OleDb.OleDbCommand
        Dim Allcount, Outcount As Integer
        Dim Strsql As String
        ' Only the columns of this result are used. The aliases reuse existing View_sale columns
        ' so the filled table gets the Roomname, Floordes, Builddes, Roomstatus, Beginday, Endday
        ' and Refdoc columns that the loop below fills, adding one row per room.
        Strsql = "Select Roomcode,Roomtypedes as Roomname,Roomtypecode,Roomtypedes,Arname As Floordes,"
        Strsql = Strsql & " Arname As Builddes,Roomtypedes as Roomstatus,Roomtypedes as Beginday, Roomtypedes as Endday,Totalnight,Docno As Refdoc "
        Strsql = Strsql & " From View_sale Where Docno='99Blank99' "
        Dim Dr As OleDb.OleDbDataReader
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            da = New OleDb.OleDbDataAdapter(Strsql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Tmpstatus")

            Strsql = "Select * From Roomcode Order By Roomcode"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                Dr = .ExecuteReader
            End With
            ' Each array has indexes 0 to 900, so 901 rooms at most. A larger Roomcode table
            ' raises an index error, which the Catch reports, and the grid is not rebound.
            Dim Roomcodea(900), Roomnamea(900), Roomtypecodea(900), Roomtypedesa(900), Roomstatusa(900), Floordesa(900), Builddesa(900) As String
            Allcount = 0
            ' The rooms are copied into arrays so the reader can be closed before the day queries
            ' below reuse the same command and connection.
            While Dr.Read()
                Roomcodea(Allcount) = Dr("Roomcode")
                Roomnamea(Allcount) = Dr("Roomname")
                Roomtypecodea(Allcount) = Dr("Roomtypecode")
                Roomtypedesa(Allcount) = Dr("Roomtypedes")
                Roomstatusa(Allcount) = Dr("Roomstatus")
                Floordesa(Allcount) = Dr("Floordes")
                Builddesa(Allcount) = Dr("Builddes")

                Allcount = Allcount + 1
            End While
            Dr.Close()
            Dim Mytb As DataTable
            Dim Myrow As DataRow
            Mytb = ds.Tables("Tmpstatus")
            For Outcount = 0 To Allcount - 1
                Dim Mybegin, Myend, Myrstatus, Mydocno As String
                Dim MyTotal As Decimal
                Mybegin = ""
                Myend = ""
                MyTotal = 0
                Mydocno = ""
                Myrstatus = ""
                ' Sets the base status from Roomcode.Roomstatus before any bookings are checked:
                ' VAC gives 2, NOU gives 6, and any other value gives 1. The numeric codes become
                ' labels after the day scan.
                If Roomstatusa(Outcount) = "VAC" Then
                    Myrstatus = "2"
                ElseIf Roomstatusa(Outcount) = "NOU" Then
                    Myrstatus = "6"
                Else
                    Myrstatus = "1"
                End If

                Myrow = Mytb.NewRow()
                Myrow("Roomcode") = Roomcodea(Outcount)
                Myrow("Roomname") = Roomnamea(Outcount)
                Myrow("Roomtypecode") = Roomtypecodea(Outcount)
                Myrow("Roomtypedes") = Roomtypedesa(Outcount)
                Myrow("Floordes") = Floordesa(Outcount)
                Myrow("Builddes") = Builddesa(Outcount)

                Dim xDate As Date
                xDate = TxtBeginday.DateTime
                ' Scans each day from begin to end inclusive, comparing dates only. For example,
                ' begin 1st and end 3rd tests the 1st, 2nd and 3rd, and the scan stops at the
                ' first day with an in-house sale. Unlike SeekPlan, this query has no "<> Endday"
                ' condition, so a stay whose last day is the tested day still matches.
                While xDate.Date < DateAdd(DateInterval.Day, 1, TxtEndday.DateTime.Date)
                    Strsql = "Select * From View_sale Where " & SeekDate(xDate)
                    Strsql = Strsql & " Between Beginday And Endday And Roomcode=?"
                    Strsql = Strsql & " And Salestatus = 'I' "
                    With myComm
                        .CommandType = CommandType.Text
                        .CommandText = Strsql
                        .Connection = myConn
                        .Parameters.Clear()
                        ' OleDb binds parameters by position, so this value fills the single ?
                        ' whatever name it is given.
                        .Parameters.AddWithValue("@Roomcode", Roomcodea(Outcount))
                        Dr = .ExecuteReader
                    End With
                    Dr.Read()
                    ' A matching in-house sale overrides the base status, including 6 for NOU
                    ' rooms: VAC becomes 4 and every other status becomes 3. Only the first
                    ' returned row is read.
                    If Dr.HasRows Then
                        If Roomstatusa(Outcount) = "VAC" Then
                            Myrstatus = "4"
                        Else
                            Myrstatus = "3"
                        End If
                        ' Status 5 applies when the stay found ends on the range's begin date. For
                        ' example, with begin on the 5th, a stay from the 3rd to the 5th gives 5.
                        If Dr("Endday") = TxtBeginday.DateTime Then Myrstatus = "5"
                        Mydocno = Dr("Docno")
                        Mybegin = Format(Dr("Beginday"), "dd/MM/yyyy")
                        Myend = Format(Dr("Endday"), "dd/MM/yyyy")
                        MyTotal = Dr("Totalnight")
                        Dr.Close()
                        ' The scan ends at the first occupied day, so the booking columns describe
                        ' that stay. Rooms with no hit keep empty strings and a night total of 0.
                        Exit While
                    Else
                        Dr.Close()
                        xDate = DateAdd(DateInterval.Day, 1, xDate)
                    End If
                End While

                ' Maps the codes to the labels shown in the grid: 1 vacant, 2 cleaning, 3 guest
                ' staying, 4 being cleaned, 5 must check out, 6 out of use.
                If Myrstatus = "1" Then
                    Myrstatus = "ห้องว่าง"
                ElseIf Myrstatus = "2" Then
                    Myrstatus = "ทำความสะอาด"
                ElseIf Myrstatus = "3" Then
                    Myrstatus = "มีแขกพัก"
                ElseIf Myrstatus = "4" Then
                    Myrstatus = "กำลังทำความสะอาด"
                ElseIf Myrstatus = "5" Then
                    Myrstatus = "ต้องCheckOut"
                ElseIf Myrstatus = "6" Then
                    Myrstatus = "งดใช้งาน"
                End If
                Myrow("Roomstatus") = Myrstatus
                Myrow("Refdoc") = Mydocno
                Myrow("Beginday") = Mybegin
                Myrow("Endday") = Myend
                Myrow("Totalnight") = MyTotal
                Mytb.Rows.Add(Myrow)
            Next
            ' A bound DataTable is displayed through its DefaultView, which the combo and search
            ' handlers filter without querying again.
            GridControlRoom.DataSource = Mytb
            GridViewRoom.MoveFirst()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    Private Sub ClearText()
        ' Resets both pickers to today's date with no time part and clears the other criteria. The
        ' grids keep their rows until the next search.
        TxtBeginday.DateTime = System.DateTime.Now.Date
        TxtEndday.DateTime = System.DateTime.Now.Date
        TxtSeekroom.Text = ""
        ComboRoomtypecode.SelectedIndex = 0
    End Sub
    Private Sub GridViewRoom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewRoom.DoubleClick
        ' Guard needed because an empty grid has no focused row to read.
        If GridViewRoom.RowCount = 0 Then Exit Sub
        myFormParameterStrA = GridViewRoom.GetFocusedRowCellValue("Roomcode").ToString
        Me.Close()
    End Sub

    Private Sub ComboRoomtypecode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboRoomtypecode.SelectedIndexChanged
        ' Guard needed because ds stays Nothing until CalRoomstatus has filled it.
        If ds IsNot Nothing AndAlso ds.Tables.Contains("Tmpstatus") Then
            If ComboRoomtypecode.SelectedIndex = 0 Then
                ds.Tables("Tmpstatus").DefaultView.RowFilter = ""
            Else
                ' Single quotes are doubled for the DataView filter syntax, so type A'1 becomes
                ' Roomtypecode='A''1'. Each handler overwrites RowFilter, so picking a type drops
                ' any room search filter, and the reverse.
                ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomtypecode='" + ComboRoomtypecode.Text.Replace("'", "''") + "'"
            End If
        End If
    End Sub

    Private Sub BtnSeekroom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekroom.Click
        If ds IsNot Nothing AndAlso ds.Tables.Contains("Tmpstatus") Then
            ' Blank or space-only text shows every room. Any other text must match Roomcode
            ' exactly, not in part.
            If Trim(TxtSeekroom.Text).Length = 0 Then
                ds.Tables("Tmpstatus").DefaultView.RowFilter = ""
            Else
                ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomcode='" + TxtSeekroom.Text.Replace("'", "''") + "'"
            End If
        End If
    End Sub
    Private Sub SeekPlan()
        Dim myComm As New OleDb.OleDbCommand
        ' These locals shadow the form fields, so the form-level ds keeps the room status table
        ' that the filters act on.
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim Allcount, AllNouse As Integer
        Dim Strsql As String
        ' Only the columns of this result are used: the aliases turn Totalnight into the count
        ' columns for the daily rows added below.
        Strsql = "Select Days,Totalnight As Allroom,Totalnight As AllRSV,Totalnight As AllIN,Totalnight As AllNouse,Totalnight As Allremain"
        Strsql = Strsql & " From Salehead Where Docno='Blank'"
        Dim Dr As OleDb.OleDbDataReader
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            da = New OleDb.OleDbDataAdapter(Strsql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Plan")

            Strsql = "Select Count(*) As CountAllRoom From Roomcode"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If IsDBNull(Dr("CountAllRoom")) = False Then Allcount = Dr("CountAllRoom") Else Allcount = 0
            Dr.Close()
            ' Rooms marked NOU are counted once and subtracted from every day, whatever their
            ' bookings.
            Strsql = "Select Count(*) As CountNouse From Roomcode Where Roomstatus='NOU'"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                Dr = .ExecuteReader
            End With
            Dr.Read()
            If IsDBNull(Dr("CountNouse")) = False Then AllNouse = Dr("CountNouse") Else AllNouse = 0
            Dr.Close()
            Dim Mytb As DataTable
            Dim Myrow As DataRow
            Mytb = ds.Tables("Plan")
            Dim xDate As Date
            xDate = TxtBeginday.DateTime
            Dim Allreserve, AllInCount As Integer
            ' Adds one row per day from begin to end inclusive. Unlike CalRoomstatus, this
            ' compares full DateTime values rather than dates only.
            While xDate < DateAdd(DateInterval.Day, 1, TxtEndday.DateTime)
                Allreserve = 0
                AllInCount = 0

                ' Reservations are counted by summing Roomquan, while in-house guests are counted
                ' as sale rows. The "<> Endday" condition leaves out the departure day, so a room
                ' being vacated that day counts as free.
                Strsql = "Select Sum(Roomquan) As AllRSV From View_rsv Where " & SeekDate(xDate)
                Strsql = Strsql & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(xDate) & " <> Endday"
                With myComm
                    .CommandType = CommandType.Text
                    .CommandText = Strsql
                    .Connection = myConn
                    Dr = .ExecuteReader
                End With
                Dr.Read()
                If IsDBNull(Dr("AllRSV")) = False Then Allreserve = Dr("AllRSV") Else Allreserve = 0
                Dr.Close()
                Strsql = "Select Count(*) As AllIN From View_sale Where " & SeekDate(xDate)
                Strsql = Strsql & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(xDate) & " <> Endday"
                With myComm
                    .CommandType = CommandType.Text
                    .CommandText = Strsql
                    .Connection = myConn
                    Dr = .ExecuteReader
                End With
                Dr.Read()
                If IsDBNull(Dr("AllIN")) = False Then AllInCount = Dr("AllIN") Else AllInCount = 0
                Dr.Close()
                Myrow = Mytb.NewRow()
                Myrow("Days") = xDate
                Myrow("AllRoom") = Allcount
                Myrow("AllNouse") = AllNouse
                Myrow("AllRSV") = Allreserve
                Myrow("AllIN") = AllInCount
                ' Remaining equals all rooms minus out-of-use, reserved and in-house rooms. For
                ' example, 50 − 2 − 5 − 10 = 33. The result is not clamped and goes negative when
                ' bookings exceed rooms.
                Myrow("AllRemain") = Allcount - AllNouse - Allreserve - AllInCount
                Mytb.Rows.Add(Myrow)
                xDate = DateAdd(DateInterval.Day, 1, xDate)
            End While
            GridControlPlan.DataSource = ds.Tables("Plan")
            GridViewPlan.MoveFirst()
            ' Recomputes the grid's footer totals after all the rows have been added.
            GridViewPlan.UpdateTotalSummary()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    Private Sub GridViewPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPlan.Click
        ' Every click queries the type breakdown again for whichever day is focused.
        SeekSubPlan()
    End Sub
    Private Sub SeekSubPlan()
        If GridViewPlan.RowCount = 0 Then Exit Sub
        Dim myComm As New OleDb.OleDbCommand
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataSet
        Dim Dr As OleDb.OleDbDataReader
        Dim Strsql As String
        Dim TypeCount As Integer
        Dim CountAllType, CountSubNoUse, CountSubReserve, CountSubIN As Integer
        Strsql = "Select Roomtypecode,Roomtypedes,Totalnight As GAll,Totalnight As GRSV,Totalnight As GIN,Totalnight As GNouse,Totalnight As Gremain"
        Strsql = Strsql & " From View_sale Where Docno='Blank'"
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDb.OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            da = New OleDb.OleDbDataAdapter(Strsql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "SubPlan")
            Strsql = "Select * From Roomtypecode Order By Roomtypecode"
            With myComm
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                Dr = .ExecuteReader
            End With
            ' Holds at most 101 room types (indexes 0 to 100); more raises an index error, which
            ' the Catch reports.
            Dim Roomtypecodea(100), Roomtypedesa(100) As String
            TypeCount = 0
            While Dr.Read()
                Roomtypecodea(TypeCount) = Dr("Roomtypecode")
                Roomtypedesa(TypeCount) = Dr("Roomtypedes")
                TypeCount = TypeCount + 1
            End While
            Dr.Close()
            Dim Mytb As DataTable
            Dim Myrow As DataRow
            Mytb = ds.Tables("SubPlan")
            ' The whole breakdown is for this single day, taken from the focused plan row.
            Dim Mydate As Date = CDate(GridViewPlan.GetFocusedRowCellValue("Days"))
            Dim SearchType As Integer
            For SearchType = 0 To TypeCount - 1
                ' Runs four queries per room type. The parameter is cleared and added again each
                ' time because every command text has exactly one ?.
                Strsql = "Select Count(*) As GAll From Roomcode Where Roomtypecode =?"
                With myComm
                    .CommandType = CommandType.Text
                    .CommandText = Strsql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", Roomtypecodea(SearchType))
                    Dr = .ExecuteReader
                End With
                Dr.Read()
                If IsDBNull(Dr("GAll")) = False Then CountAllType = Dr("GAll") Else CountAllType = 0
                Dr.Close()
                Strsql = "Select Count(*) As GNouse From Roomcode Where Roomtypecode =? "
                Strsql = Strsql & "And Roomstatus='NOU'"
                With myComm
                    .CommandType = CommandType.Text
                    .CommandText = Strsql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", Roomtypecodea(SearchType))
                    Dr = .ExecuteReader
                End With
                Dr.Read()
                If IsDBNull(Dr("GNouse")) = False Then CountSubNoUse = Dr("GNouse") Else CountSubNoUse = 0
                Dr.Close()

                ' Uses the same reservation and in-house rules as SeekPlan, including leaving out
                ' the departure day, but limited to one room type.
                Strsql = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(Mydate)
                Strsql = Strsql & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(Mydate) & " <> Endday "
                Strsql = Strsql & "And Roomtypecode =?"
                With myComm
                    .CommandType = CommandType.Text
                    .CommandText = Strsql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", Roomtypecodea(SearchType))
                    Dr = .ExecuteReader
                End With
                Dr.Read()
                If IsDBNull(Dr("GRSV")) = False Then CountSubReserve = Dr("GRSV") Else CountSubReserve = 0
                Dr.Close()
                Strsql = "Select Count(*) As GIN From View_sale Where " & SeekDate(Mydate)
                Strsql = Strsql & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(Mydate) & " <> Endday "
                Strsql = Strsql & "And Roomtypecode =?"
                With myComm
                    .CommandType = CommandType.Text
                    .CommandText = Strsql
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", Roomtypecodea(SearchType))
                    Dr = .ExecuteReader
                End With
                Dr.Read()
                If IsDBNull(Dr("GIN")) = False Then CountSubIN = Dr("GIN") Else CountSubIN = 0
                Dr.Close()

                Myrow = Mytb.NewRow()
                Myrow("Roomtypecode") = Roomtypecodea(SearchType)
                Myrow("Roomtypedes") = Roomtypedesa(SearchType)
                Myrow("GAll") = CountAllType
                Myrow("GNouse") = CountSubNoUse
                Myrow("GRSV") = CountSubReserve
                Myrow("GIN") = CountSubIN
                ' Uses the same remaining-room formula as SeekPlan, but per room type and for the
                ' chosen day.
                Myrow("GRemain") = CountAllType - CountSubNoUse - CountSubReserve - CountSubIN
                Mytb.Rows.Add(Myrow)
            Next
            GridControlSubPlan.DataSource = ds.Tables("SubPlan")
            GridViewSubPlan.MoveFirst()

            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
