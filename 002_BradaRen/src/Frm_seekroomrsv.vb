' Looks up room availability for a date range and shows it in three grids. SeekDataAVG builds one
' row per room type with its room count, its out-of-use count and the per-day averages of reserved
' and checked-in rooms. SeekPlan builds one row per day for the whole hotel, and SeekSubPlan
' splits the day focused in the plan grid by room type. Each of them opens a new connection from
' the shared connection string, fills an empty table shaped by a template query, adds rows worked
' out from count queries, binds the table to a grid and closes the connection. The start and end
' dates come from shared parameters on load, and the picked room type code goes back through
' another shared parameter when a row of the average grid is double-clicked.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Data
Imports System.Data
Imports System.Data.OleDb
Public Class Frm_seekroomrsv
    ''' <summary>
    ''' Kept at form level so ComboRoomtypecode_SelectedValueChanged can filter the last average
    ''' table after SeekDataAVG returns. Each search replaces both with new objects.
    ''' </summary>
    Dim daAVGPlan As OleDbDataAdapter
    Dim dsAVGPlan As DataSet

    ''' <summary>
    ''' Keyboard shortcuts for the form. Enter and Down move focus forward with Tab, and Up moves
    ''' back with Shift+Tab. F6 resets the inputs, F7 runs the same two searches as BtnSeek, and F9
    ''' closes the form.
    ''' </summary>
    Private Sub Frm_seekroomremain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F6 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F7 Then
            SeekDataAVG()
            SeekPlan()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Marks the Enter character as handled so no control receives it after KeyDown has already
    ''' turned it into a Tab.
    ''' </summary>
    Private Sub Frm_seekroomremain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = System.Convert.ToChar(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The average search runs first, then the daily plan. Each opens and closes its own
    ''' connection.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekDataAVG()
        SeekPlan()
    End Sub

    ''' <summary>
    ''' For each room type, counts its rooms and out-of-use rooms once. It then walks every day from
    ''' TxtBeginday to TxtEndday, totalling reserved and checked-in rooms, and stores the per-day
    ''' averages in one row of the AVGPlan table bound to GridControlAVGRoom.
    ''' </summary>
    Private Sub SeekDataAVG()
        Dim myCommand As New OleDbCommand
        Dim myI, myJ As Integer
        ' Only the columns of this query are used. Each Totalnight alias becomes an empty column
        ' that the rows built below fill in.
        Dim mySQL As String = "Select Roomtypecode,Roomtypedes,Totalnight As AVGAll,Totalnight As AVGRSV,Totalnight As AVGIN,Totalnight As AVGNouse,Totalnight As AVGremain"
        mySQL = mySQL & " From View_sale Where Docno='Blank'"
        Dim myReader As OleDbDataReader
        Dim myAll, myNouse, myRSV, myIN, myDays As Integer
        Dim myDateTarget As Date
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The connection is stored in the shared myConn, and every command below runs on it
            ' until the method closes it.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.Open()
            daAVGPlan = New OleDbDataAdapter(mySQL, myConn)
            dsAVGPlan = New DataSet
            dsAVGPlan.Clear()
            daAVGPlan.Fill(dsAVGPlan, "AVGPlan")
            '*** Select ค่าเฉลี่ย ***
            mySQL = "Select * From Roomtypecode Order By Roomtypecode"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            ' Codes and descriptions are kept in parallel arrays at the same index, in
            ' Roomtypecode order. myJ ends as the number of types read and bounds the loop below.
            Dim myTable(100), myDesc(100) As String
            myJ = 0
            While myReader.Read = True
                myTable(myJ) = CStr(myReader("Roomtypecode"))
                myDesc(myJ) = CStr(myReader("Roomtypedes"))
                myJ = myJ + 1
            End While
            ' The reader must be closed before the same connection runs the next command. Every
            ' query below closes its reader right after reading its one row.
            myReader.Close()
            With dsAVGPlan.Tables("AVGPlan")
                For myI = 0 To myJ - 1
                    ' Count(*) always returns one row, so the single Read is enough. Types with no
                    ' rooms get 0.
                    mySQL = "Select Count(*) As AVGAll From Roomcode Where Roomtypecode = ?"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        ' The command object is reused, so old parameters are cleared first. OleDb
                        ' binds ? placeholders by position, not by the given name.
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("AVGAll")) = False Then
                        myAll = CInt(myReader("AVGAll"))
                    Else
                        myAll = 0
                    End If
                    myReader.Close()
                    mySQL = "Select Count(*) As AVGNouse From Roomcode Where Roomtypecode = ? "
                    mySQL = mySQL & "And Roomstatus='NOU'"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("AVGNouse")) = False Then
                        myNouse = CInt(myReader("AVGNouse"))
                    Else
                        myNouse = 0
                    End If
                    myReader.Close()
                    ' The totals and the day counter start again for each room type, so one type's
                    ' days do not add into the next.
                    myDateTarget = TxtBeginday.DateTime
                    myRSV = 0
                    myIN = 0
                    myDays = 0
                    ' Loops from the begin day through the end day inclusive, because it stops
                    ' before end + 1. For example, days 1 to 3 run 3 times. If the end day is
                    ' before the begin day, the loop never runs and RSV, IN and the day count stay 0.
                    While myDateTarget < Microsoft.VisualBasic.DateAdd(DateInterval.Day, 1, TxtEndday.DateTime)
                        ' A reservation counts for the nights from Beginday up to the day before
                        ' Endday. For example, with Beginday on the 1st and Endday on the 3rd, it
                        ' counts on the 1st and 2nd but not on the 3rd. Roomquan is summed, so one
                        ' reservation for 2 rooms adds 2.
                        mySQL = "Select Sum(Roomquan) As AVGRSV From View_rsv Where " & SeekDate(myDateTarget)
                        mySQL = mySQL & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(myDateTarget) & " <> Endday "
                        mySQL = mySQL & "And Roomtypecode = ?"
                        With myCommand
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                            myReader = .ExecuteReader
                        End With
                        myReader.Read()
                        If IsDBNull(myReader("AVGRSV")) = False Then
                            ' RSV and IN are added up across every day in the range, then divided
                            ' by the days after the loop. For example, 2 rooms reserved on each of 3
                            ' days adds up to 6, and AVGRSV = 2.
                            myRSV = CInt(myRSV + myReader("AVGRSV"))
                        Else
                            myRSV = CInt(myRSV + 0)
                        End If
                        myReader.Close()

                        ' Unlike reservations, stays are counted by row, so each sale row with
                        ' status 'I' over that night adds 1. The same rule leaves out the Endday
                        ' night.
                        mySQL = "Select Count(*) As AVGIN From View_sale Where " & SeekDate(myDateTarget)
                        mySQL = mySQL & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(myDateTarget) & " <> Endday "
                        mySQL = mySQL & "And Roomtypecode = ?"
                        With myCommand
                            .CommandType = CommandType.Text
                            .CommandText = mySQL
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                            myReader = .ExecuteReader
                        End With
                        myReader.Read()
                        If IsDBNull(myReader("AVGIN")) = False Then
                            myIN = CInt(myIN + myReader("AVGIN"))
                        Else
                            myIN = CInt(myIN + 0)
                        End If
                        myReader.Close()

                        ' Counts the days walked; it is the divisor for both averages below.
                        myDays = myDays + 1
                        myDateTarget = Microsoft.VisualBasic.DateAdd(DateInterval.Day, 1, myDateTarget)
                    End While
                    ' Averages per day, rounded by CInt to whole rooms, as the Totalnight (INT) columns
                    ' hold them. With no day both totals are 0, so dividing by 1 keeps them 0.
                    myRSV = CInt(myRSV / Math.Max(myDays, 1))
                    ' CInt rounds a half to the even whole number. For example, 7 checked-in rooms
                    ' over 2 days gives 3.5 and becomes 4, while 5 over 2 gives 2.5 and becomes 2.
                    myIN = CInt(myIN / Math.Max(myDays, 1))
                    Dim myRow As DataRow
                    myRow = .NewRow()
                    ' DataRow looks up column names without regard to case, so "AVGRemain" below
                    ' reaches the AVGremain alias column.
                    myRow("Roomtypecode") = myTable(myI)
                    myRow("Roomtypedes") = myDesc(myI)
                    myRow("AVGAll") = myAll
                    myRow("AVGNouse") = myNouse
                    myRow("AVGRSV") = myRSV
                    myRow("AVGIN") = myIN
                    ' All and Nouse are single counts, and RSV and IN are per-day averages, so this
                    ' is the average of the remaining rooms, e.g. 10 - 1 - 2 - 3 = 4.
                    myRow("AVGRemain") = myAll - myNouse - myRSV - myIN
                    .Rows.Add(myRow)
                Next
            End With
            ' Binding the new table drops any row filter set on the previous table, so every room
            ' type shows again.
            GridControlAVGRoom.DataSource = dsAVGPlan.Tables("AVGPlan")
            GridViewAVGRoom.MoveFirst()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch myException As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Whole-hotel figures per day. Unlike SeekDataAVG, RSV and IN here are set for each day, not
    ''' averaged.
    ''' </summary>
    Private Sub SeekPlan()
        ' The hotel-wide room and out-of-use counts are queried once before the day loop, since
        ' neither depends on the date. Every day row reuses them.
        Dim myCommand As New OleDbCommand
        Dim daPlan As OleDbDataAdapter
        Dim dsPlan As DataSet
        Dim myAll, myNouse As Integer
        ' Used for its columns only. The Totalnight aliases give the Plan table its Allroom,
        ' AllRSV, AllIN, AllNouse and Allremain columns.
        Dim mySQL As String = "Select Days,Totalnight As Allroom,Totalnight As AllRSV,Totalnight As AllIN,Totalnight As AllNouse,Totalnight As Allremain"
        mySQL = mySQL & " From Salehead Where Docno='Blank'"
        Dim myReader As OleDbDataReader
        Dim myPlanday As Date
        Dim myRSV, myIN As Integer
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.Open()
            daPlan = New OleDbDataAdapter(mySQL, myConn)
            dsPlan = New DataSet
            dsPlan.Clear()
            daPlan.Fill(dsPlan, "Plan")
            '*** Select ห้องทั้งหมด ***
            mySQL = "Select Count(*) As CountAllRoom From Roomcode"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If IsDBNull(myReader("CountAllRoom")) = False Then
                myAll = CInt(myReader("CountAllRoom"))
            Else
                myAll = 0
            End If
            myReader.Close()
            '*** Select ห้องงดใช้งาน ***
            mySQL = "Select Count(*) As CountNouse From Roomcode Where Roomstatus='NOU'"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            myReader.Read()
            If IsDBNull(myReader("CountNouse")) = False Then
                myNouse = CInt(myReader("CountNouse"))
            Else
                myNouse = 0
            End If
            myReader.Close()

            With dsPlan.Tables("Plan")
                myPlanday = TxtBeginday.DateTime
                ' Adds one row per day from the begin day to the end day inclusive. An end day
                ' before the begin day leaves the table empty.
                While myPlanday < Microsoft.VisualBasic.DateAdd(DateInterval.Day, 1, TxtEndday.DateTime)
                    '*** Select ยอดห้องจอง ***
                    mySQL = "Select Sum(Roomquan) As AllRSV From View_rsv Where " & SeekDate(myPlanday)
                    mySQL = mySQL & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(myPlanday) & " <> Endday"
                    ' No parameter is added and the query has no room type filter, so it covers
                    ' every type. The parameter list stays empty because this method never adds
                    ' any.
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    ' Sum returns NULL when no reservation covers the day, which becomes 0 here.
                    If IsDBNull(myReader("AllRSV")) = False Then
                        myRSV = CInt(myReader("AllRSV"))
                    Else
                        myRSV = 0
                    End If
                    myReader.Close()
                    '*** Select ยอดห้องพัก ***
                    mySQL = "Select Count(*) As AllIN From View_sale Where " & SeekDate(myPlanday)
                    mySQL = mySQL & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(myPlanday) & " <> Endday"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("AllIN")) = False Then
                        myIN = CInt(myReader("AllIN"))
                    Else
                        myIN = 0
                    End If
                    myReader.Close()

                    Dim myRow As DataRow
                    myRow = .NewRow()
                    myRow("Days") = myPlanday
                    myRow("AllRoom") = myAll
                    myRow("AllNouse") = myNouse
                    myRow("AllRSV") = myRSV
                    myRow("AllIN") = myIN
                    ' Nothing limits this to zero or above. For example, 50 rooms with 2 out of
                    ' use, 30 reserved and 25 in gives -7.
                    myRow("AllRemain") = myAll - myNouse - myRSV - myIN
                    .Rows.Add(myRow)
                    myPlanday = Microsoft.VisualBasic.DateAdd(DateInterval.Day, 1, myPlanday)
                End While
            End With
            GridControlPlan.DataSource = dsPlan.Tables("Plan")
            GridViewPlan.MoveFirst()
            ' Recomputes the grid's footer totals for the new rows.
            GridViewPlan.UpdateTotalSummary()
            myConn.Close()
            Cursor.Current = Cursors.Default
        Catch myException As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The combo is filled before ClearText, because ClearText selects index 0 and needs the entry
    ''' added first. The dates ClearText sets to today are then replaced by the caller's dates.
    ''' </summary>
    Private Sub Frm_seekroomremain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowRoomtypeCombo()
        ' Starts the return value empty, so closing without double-clicking a row hands back an
        ' empty code.
        myFormParameterStrA = ""
        ClearText()
        ' Both shared parameters must hold text that CDate can read as a date. Load has no Try, so
        ' other text raises an error here.
        TxtBeginday.DateTime = CDate(myFormParameterStrB)
        TxtEndday.DateTime = CDate(myFormParameterStrC)
        ' When the caller set mySeekauto to "Y", both searches run at once without waiting for F7
        ' or the button.
        If mySeekauto = "Y" Then
            SeekDataAVG()
            SeekPlan()
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedValueChanged. Once a search has filled the grid,
    ''' that clears the room type filter.
    ''' </summary>
    Private Sub ClearText()
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        ComboRoomtypecode.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Fills the combo with every room type code in code order, after a first entry at index 0 that
    ''' the filter handler treats as all types.
    ''' </summary>
    Private Sub ShowRoomtypeCombo()
        Try
            Dim myCommand As New OleDbCommand
            ComboRoomtypecode.Items.Clear()
            ComboRoomtypecode.Items.Add("ทั้งหมด")
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.Open()
            Dim mySQL As String = "Select * From Roomtypecode Order By Roomtypecode"
            Dim myReader As OleDbDataReader
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            While myReader.Read = True
                ComboRoomtypecode.Items.Add(myReader("Roomtypecode"))
            End While
            myConn.Close()
        Catch myException As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the focused row's room type code back through myFormParameterStrA and closes the form.
    ''' </summary>
    Private Sub GridViewRoom_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewAVGRoom.DoubleClick
        Dim myValue As Object = GridViewAVGRoom.GetFocusedRowCellValue("Roomtypecode")
        ' Nothing means no row is focused. The form then stays open and the return value is left
        ' as it was.
        If myValue Is Nothing Then
            Exit Sub
        End If
        myFormParameterStrA = myValue.ToString
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the two date parameters are cleared. myFormParameterStrA keeps the picked code for the
    ''' code that opened the form.
    ''' </summary>
    Private Sub Frm_seekroomremain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        myFormParameterStrB = ""
        myFormParameterStrC = ""
    End Sub

    Private Sub GridViewPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPlan.Click
        SeekSubPlan()
    End Sub

    ''' <summary>
    ''' Builds per-type figures for the one day focused in the plan grid. The queries are the same
    ''' as in SeekDataAVG, but each is run once for that day, so the reserved and checked-in values
    ''' are that day's figures, not averages.
    ''' </summary>
    Private Sub SeekSubPlan()
        ' With no plan rows there is no focused day to read, so nothing is queried.
        If GridViewPlan.RowCount = 0 Then
            Exit Sub
        End If
        Dim myCommand As New OleDbCommand
        Dim mySQL As String = "Select Roomtypecode,Roomtypedes,Totalnight As GAll,Totalnight As GRSV,Totalnight As GIN,Totalnight As GNouse,Totalnight As Gremain"
        Dim myI, myJ As Integer
        mySQL = mySQL & " From View_sale Where Docno='Blank'"
        Try
            Cursor.Current = Cursors.WaitCursor
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then
                myConn.Close()
            End If
            myConn.Open()
            Dim daSubPlan As New OleDbDataAdapter(mySQL, myConn)
            Dim dsSubPlan As New DataSet
            dsSubPlan.Clear()
            daSubPlan.Fill(dsSubPlan, "SubPlan")
            '*** Select ข้อมูลประเภทห้อง ***
            mySQL = "Select * From Roomtypecode Order By Roomtypecode"
            Dim myReader As OleDbDataReader
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With
            Dim myTable(100), myDesc(100) As String
            myJ = 0
            While myReader.Read = True
                myTable(myJ) = CStr(myReader("Roomtypecode"))
                myDesc(myJ) = CStr(myReader("Roomtypedes"))
                myJ = myJ + 1
            End While
            myReader.Close()
            With dsSubPlan.Tables("SubPlan")
                Dim myPlanday As Date
                Dim myAll, myRSV, myIn As Integer
                Dim myNouse As Integer
                ' Read once before the loop; every room type row uses this same day.
                myPlanday = CDate(GridViewPlan.GetFocusedRowCellValue("Days"))
                For myI = 0 To myJ - 1
                    ' Rooms and out-of-use rooms are counted again for each type, as in
                    ' SeekDataAVG. The parameters are cleared each time because the command is
                    ' reused.
                    mySQL = "Select Count(*) As GAll From Roomcode Where Roomtypecode = ?"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("GAll")) = False Then
                        myAll = CInt(myReader("GAll"))
                    Else
                        myAll = 0
                    End If
                    myReader.Close()
                    mySQL = "Select Count(*) As GNouse From Roomcode Where Roomtypecode = ? "
                    mySQL = mySQL & "And Roomstatus='NOU'"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("GNouse")) = False Then
                        myNouse = CInt(myReader("GNouse"))
                    Else
                        myNouse = 0
                    End If
                    myReader.Close()

                    mySQL = "Select Sum(Roomquan) As GRSV From View_rsv Where " & SeekDate(myPlanday)
                    mySQL = mySQL & " Between Beginday And Endday And Rsvstatus = 'R' And " & SeekDate(myPlanday) & " <> Endday "
                    mySQL = mySQL & "And Roomtypecode = ?"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("GRSV")) = False Then
                        myRSV = CInt(myReader("GRSV"))
                    Else
                        myRSV = 0
                    End If
                    myReader.Close()

                    mySQL = "Select Count(*) As GIN From View_sale Where " & SeekDate(myPlanday)
                    mySQL = mySQL & " Between Beginday And Endday And Salestatus = 'I' And " & SeekDate(myPlanday) & " <> Endday "
                    mySQL = mySQL & "And Roomtypecode = ?"
                    With myCommand
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Roomtypecode", myTable(myI))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If IsDBNull(myReader("GIN")) = False Then
                        myIn = CInt(myReader("GIN"))
                    Else
                        myIn = 0
                    End If
                    myReader.Close()
                    Dim myRow As DataRow
                    myRow = .NewRow()
                    myRow("Roomtypecode") = myTable(myI)
                    myRow("Roomtypedes") = myDesc(myI)
                    myRow("GAll") = myAll
                    myRow("GNouse") = myNouse
                    myRow("GRSV") = myRSV
                    myRow("GIN") = myIn
                    ' As in the plan, this can drop below zero when bookings and stays exceed the
                    ' usable rooms.
                    myRow("GRemain") = myAll - myNouse - myRSV - myIn
                    .Rows.Add(myRow)
                Next
            End With
            ' The new table is bound on every click, so the grid always shows the day focused
            ' last.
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
    ''' Filters the average table's view by the chosen room type. Index 0 removes the filter.
    ''' </summary>
    Private Sub ComboRoomtypecode_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboRoomtypecode.SelectedValueChanged
        ' Rows exist only after SeekDataAVG has bound its table, so dsAVGPlan is set whenever the
        ' filter is touched.
        If GridViewAVGRoom.RowCount > 0 Then
            If ComboRoomtypecode.SelectedIndex = 0 Then
                dsAVGPlan.Tables("AVGPlan").DefaultView.RowFilter = ""

            Else
                ' Single quotes are doubled for the filter expression. For example, the code A'B
                ' becomes Roomtypecode='A''B'.
                dsAVGPlan.Tables("AVGPlan").DefaultView.RowFilter = "Roomtypecode='" & ComboRoomtypecode.Text.Replace("'", "''") & "'"
            End If
        End If
    End Sub
End Class
