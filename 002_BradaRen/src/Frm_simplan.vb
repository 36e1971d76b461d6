Imports System.Data.OleDb
Public Class Frm_simplan
    ''' <summary>
    ''' Starts True, so a user with no Permission row can still use the form. When CleckPermission
    ''' sets it False, SeekPlan returns at once and leaves the plan grid empty, and SeekSubPlan then
    ''' has no rows to work from.
    ''' </summary>
    Dim mCanopen As Boolean = True

    ''' <summary>
    ''' The room plan of Frm_seekroomrsv and Frm_roomstatus (Room Planing) as a screen of its own:
    ''' for each day of the range all rooms, reserved, checked in, out of use and remaining, and
    ''' for the focused day the same figures per room type. Opens on today's plan.
    ''' </summary>
    Private Sub Frm_simplan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The permission check runs first so SeekPlan sees mCanopen. ClearText then sets both
        ' dates to today, so the form opens on a one-day plan.
        Call CleckPermission()
        Call ClearText()
        Call SeekPlan()
    End Sub

    Private Sub Frm_simplan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab to move back. F4
        ' clears the form, F7 recalculates and F9 closes it.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            Call SeekPlan()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_simplan_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character as handled, so after KeyDown has turned Enter into Tab the
        ' character does not also reach the focused control.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Only resets the dates and empties both grids. Nothing is recalculated until SeekPlan runs.
    ''' </summary>
    Private Sub ClearText()
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        GridControlPlan.DataSource = Nothing
        GridControlRoom.DataSource = Nothing
        TxtBeginday.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekPlan()
    End Sub

    ''' <summary>
    ''' Clicking a day row recalculates the room-type grid for whichever day row now has focus.
    ''' </summary>
    Private Sub GridViewPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPlan.Click
        Call SeekSubPlan()
    End Sub

    ''' <summary>
    ''' Counts for one day and, when mRoomtype is given, one room type: all rooms, rooms out of use,
    ''' rooms reserved and rooms checked in. A stay counts from its begin day up to the day before
    ''' its end day, as in Frm_seekroomrsv.
    ''' </summary>
    Private Function CountRoom(ByVal myPlanday As Date, ByVal mRoomtype As String) As Integer()
        Dim myCommand As New OleDbCommand
        Dim myReader As OleDbDataReader
        ' Four slots, in the order all rooms, out of use, reserved and checked in. A slot stays 0
        ' when its query returns NULL, as Sum does when no reservation matches.
        Dim myCount(3) As Integer
        Dim mType As String = ""
        ' The first query has no other condition, so its " And " is turned into " Where ". With
        ' type "DLX" it becomes "Select Count(*) From Roomcode Where Roomtypecode = ?".
        If mRoomtype <> "" Then mType = " And Roomtypecode = ?"
        ' Reservations add up Roomquan, so one booking can hold several rooms, while check-ins
        ' count one per row. The day must fall between Beginday and Endday but not on Endday. A
        ' stay from the 1st to the 3rd therefore counts on the 1st and 2nd only.
        Dim mySQL() As String = { _
            "Select Count(*) From Roomcode" & Replace(mType, " And ", " Where "), _
            "Select Count(*) From Roomcode Where Roomstatus='NOU'" & mType, _
            "Select Sum(Roomquan) From View_rsv Where " & SeekDate(myPlanday) & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(myPlanday) & " <> Endday" & mType, _
            "Select Count(*) From View_sale Where " & SeekDate(myPlanday) & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(myPlanday) & " <> Endday" & mType}
        For i As Integer = 0 To 3
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL(i)
                .Connection = myConn
                .Parameters.Clear()
                ' Each query has at most one ? mark, so this single parameter binds to the type
                ' filter. When no type is given, no parameter is added.
                If mRoomtype <> "" Then .Parameters.AddWithValue("@Roomtypecode", mRoomtype)
                myReader = .ExecuteReader
            End With
            myReader.Read()
            ' CInt turns the Sum result into an Integer. A NULL result leaves the slot at 0.
            If IsDBNull(myReader(0)) = False Then myCount(i) = CInt(myReader(0))
            myReader.Close()
        Next
        Return myCount
    End Function

    ''' <summary>
    ''' Whole-hotel figures for every day of the range, then the room types of the first day.
    ''' Remaining = all - out of use - reserved - checked in, and may go below zero.
    ''' </summary>
    Private Sub SeekPlan()
        If mCanopen = False Then Exit Sub
        ' This query is used for its column layout. Days and five aliases of Totalnight give the
        ' plan table its columns, and the loop below adds the day rows.
        Dim mySQL As String = "Select Days,Totalnight As Allroom,Totalnight As AllRSV,Totalnight As AllIN,Totalnight As AllNouse,Totalnight As Allremain"
        mySQL = mySQL & " From Salehead Where Docno='Blank'"
        Dim dsPlan As New DataSet
        Dim myPlanday As Date
        Dim myCount() As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A new connection is put into myConn and opened here because CountRoom runs all its
            ' commands on myConn.
            myConn = New OleDbConnection(myStrConn)
            myConn.Open()
            Dim daPlan As New OleDbDataAdapter(mySQL, myConn)
            daPlan.Fill(dsPlan, "Plan")
            With dsPlan.Tables("Plan")
                myPlanday = TxtBeginday.DateTime.Date
                ' Comparing with the end day plus one makes the range inclusive. The 1st to the
                ' 3rd gives three rows and twelve queries. A begin day after the end day gives no
                ' rows.
                While myPlanday < Microsoft.VisualBasic.DateAdd(DateInterval.Day, 1, TxtEndday.DateTime.Date)
                    myCount = CountRoom(myPlanday, "")
                    Dim myRow As DataRow = .NewRow()
                    myRow("Days") = myPlanday
                    myRow("Allroom") = myCount(0)
                    myRow("AllNouse") = myCount(1)
                    myRow("AllRSV") = myCount(2)
                    myRow("AllIN") = myCount(3)
                    ' Out-of-use, reserved and checked-in rooms are subtracted from the total.
                    ' Overbooking can make the remaining figure negative.
                    myRow("Allremain") = myCount(0) - myCount(1) - myCount(2) - myCount(3)
                    .Rows.Add(myRow)
                    myPlanday = Microsoft.VisualBasic.DateAdd(DateInterval.Day, 1, myPlanday)
                End While
            End With
            GridControlPlan.DataSource = dsPlan.Tables("Plan")
            ' Focuses the first day so the SeekSubPlan call at the end of this method shows that
            ' day's room types.
            GridViewPlan.MoveFirst()
            GridViewPlan.UpdateTotalSummary()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch myException As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            ' Exiting here skips SeekSubPlan, so the room-type grid keeps whatever it showed
            ' before.
            Exit Sub
        End Try
        ' This call comes after the plan connection is closed because SeekSubPlan opens its own
        ' connection.
        Call SeekSubPlan()
    End Sub

    ''' <summary>
    ''' Figures per room type for the focused day of the plan.
    ''' </summary>
    Private Sub SeekSubPlan()
        ' With no day rows there is no focused day to read, so the room-type grid is left
        ' unchanged.
        If GridViewPlan.RowCount = 0 Then
            Exit Sub
        End If
        Dim myCommand As New OleDbCommand
        Dim myReader As OleDbDataReader
        Dim mySQL As String = "Select Roomtypecode,Roomtypedes,Totalnight As GAll,Totalnight As GRSV,Totalnight As GIN,Totalnight As GNouse,Totalnight As Gremain"
        mySQL = mySQL & " From View_sale Where Docno='Blank'"
        Dim dsSubPlan As New DataSet
        Dim myType As New List(Of String)
        Dim myDesc As New List(Of String)
        Dim myCount() As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDbConnection(myStrConn)
            myConn.Open()
            Dim daSubPlan As New OleDbDataAdapter(mySQL, myConn)
            daSubPlan.Fill(dsSubPlan, "SubPlan")
            With myCommand
                .CommandType = CommandType.Text
                ' All type codes and descriptions are read into lists first, and the reader is
                ' closed before CountRoom runs commands on the same connection.
                .CommandText = "Select * From Roomtypecode Order By Roomtypecode"
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            While myReader.Read = True
                myType.Add(CStr(myReader("Roomtypecode")))
                myDesc.Add(CStr(myReader("Roomtypedes")))
            End While
            myReader.Close()
            ' The day is read from the focused plan row, so the figures follow the user's click or
            ' the MoveFirst in SeekPlan.
            Dim myPlanday As Date = CDate(GridViewPlan.GetFocusedRowCellValue("Days"))
            With dsSubPlan.Tables("SubPlan")
                ' One CountRoom call per type, each running four queries with that type code as
                ' the parameter.
                For myI As Integer = 0 To myType.Count - 1
                    myCount = CountRoom(myPlanday, myType(myI))
                    Dim myRow As DataRow = .NewRow()
                    myRow("Roomtypecode") = myType(myI)
                    myRow("Roomtypedes") = myDesc(myI)
                    myRow("GAll") = myCount(0)
                    myRow("GNouse") = myCount(1)
                    myRow("GRSV") = myCount(2)
                    myRow("GIN") = myCount(3)
                    myRow("Gremain") = myCount(0) - myCount(1) - myCount(2) - myCount(3)
                    .Rows.Add(myRow)
                Next
            End With
            GridControlRoom.DataSource = dsSubPlan.Tables("SubPlan")
            GridViewRoom.MoveFirst()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch myException As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads Canopen for myUserCode on this form. Without a row it stays True; with Canopen false
    ''' the plan is not calculated.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCommand As New OleDbCommand
        Dim mSQL As String
        Try
            With myConn
                ' Reuses the existing myConn object, closing it if it is open, before reconnecting
                ' with myStrConn.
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
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
            End With
            Reader = mCommand.ExecuteReader()
            ' Only the first matching row is read. If it denies access, BtnSeek is disabled, and
            ' the F7 key still reaches SeekPlan but returns there because of mCanopen.
            Reader.Read()
            If Reader.HasRows = True Then
                mCanopen = Reader("Canopen")
                If mCanopen = False Then BtnSeek.Enabled = False
            End If
            Reader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
