' Shows a room-status board with three loaders. One builds a per-room grid for a chosen day, one
' lists reservations in a date range, and one fills the room-type filter. On load and on every
' refresh (F7 or the clear toolbar item), ClearText runs first to reset every date to today. Only
' then do the Cal methods run, because they build their queries from those dates. Each loader
' assigns and opens the shared myConn, then closes it at the end or in its Catch. The room grid
' stores a numeric status from 1 to 6 per row, which the image column, the status filter and the
' click label all interpret the same way.
Imports System.Data.OleDb
Imports DevExpress.XtraGrid.Rows
Imports DevExpress.XtraGrid.Views.Base

Partial Public Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds each status bitmap, keyed by its full file path, so a file is read from disk at most
    ''' once per form instance.
    ''' </summary>
    Private mImageCache As New System.Collections.Generic.Dictionary(Of String, Image)

    ''' <summary>
    ''' Sets the tooltips, then applies permissions and resets the inputs, then runs each loader
    ''' once using today's dates.
    ''' </summary>
    Private Sub Frm_roomstatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnCalstatus, "คำนวณตารางห้องพัก")
        ToolTip.SetToolTip(BtnGuestseek, "ค้นหาผู้เข้าพัก")
        ToolTip.SetToolTip(BtnCalreservation, "คำนวณการจองห้องพัก")
        ToolTip.SetToolTip(BtnCalplan, "คำนวณการใช้งานห้องพัก")
        ToolTip.SetToolTip(BtnRoomseek, "ค้นหารหัสห้องพัก")
        ToolTip.SetToolTip(BtnRSVseek, "ค้นหาชื่อผู้จอง")
        ToolTip.SetToolTip(BtnCalmessage, "คำนวณการฝากข้อความ")

        ' ShowRoomtypeCombo assigns a fresh connection to myConn. CleckPermission then reuses that
        ' object, resetting its connection string and reopening it rather than creating its own.
        ShowRoomtypeCombo()
        CleckPermission()

        ' Must precede the Cal calls, since CalRoomstatus and CalReservation read TxtDaychart and
        ' the reservation range to build their SQL.
        ClearText()

        CalRoomstatus()
        CalReservation()
        CalPlan()
        SeekGuestMsg()
    End Sub

    ''' <summary>
    ''' Reads the Permission row for the current user for each of three form names. When Canopen is
    ''' false, it stores the flag and disables the matching toolbar item. When no row matches, the
    ''' item keeps its designed state and the flag is left unchanged.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySQL As String
        Dim myReader As OleDbDataReader
        Dim myCmd As New OleDbCommand

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'checkin
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname= 'Frm_checkin' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", myUserCode)
                myReader = .ExecuteReader
            End With

            ' Only the first matching row is used, so duplicate permission rows for the same form
            ' are ignored.
            myReader.Read()
            If myReader.HasRows = True Then
                mCancheckin = CBool(myReader("Canopen"))
                If mCancheckin = False Then ToolStripIN.Enabled = False
            End If
            myReader.Close()

            'checkout
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname= 'Frm_checkout' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", myUserCode)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = True Then
                mCancheckout = CBool(myReader("Canopen"))
                If mCancheckout = False Then ToolStripOUT.Enabled = False
            End If
            myReader.Close()

            'adjsale
            mySQL = "Select * From Permission Where Personcode=? "
            mySQL = mySQL & "And Formname= 'Frm_adjsale' "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("?", myUserCode)
                myReader = .ExecuteReader
            End With

            myReader.Read()
            If myReader.HasRows = True Then
                mCanadjust = CBool(myReader("Canopen"))
                If mCanadjust = False Then ToolStripAdjust.Enabled = False
            End If

            myConn.Close()

        Catch ex As Exception
            ' If any query fails, the permissions applied before the failure stay applied and the
            ' remaining ones are skipped.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ShowRoomtypeCombo()
        Dim mySQL As String
        Dim myReader As OleDbDataReader

        Try
            Dim myCmd As New OleDbCommand
            ComboSeekroomtype.Items.Clear()
            ' The "all" entry is always at index 0, ahead of the room type codes. If loading
            ' fails, a message says why and it is the only item.
            ComboSeekroomtype.Items.Add("ทั้งหมด")

            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()

            ' Codes are added in sorted order after the "all" entry, as the raw field values from
            ' the reader.
            mySQL = "Select * From Roomtypecode Order By Roomtypecode"

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            While myReader.Read
                ComboSeekroomtype.Items.Add(myReader("Roomtypecode"))
            End While
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Swallows the Enter character, because KeyDown already turns Enter into a Tab move between
    ''' controls.
    ''' </summary>
    Private Sub Frm_roomstatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward, and Up moves it back with Shift+Tab. F2 to F6 open
    ''' check-in, check-out, sale adjustment, print and report design. F7 refreshes and F9 closes
    ''' the form.
    ''' </summary>
    Private Sub Frm_roomstatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ShowCheckIN()
        ElseIf e.KeyCode = Keys.F3 Then
            ShowCheckOUT()
        ElseIf e.KeyCode = Keys.F4 Then
            ShowAdjustsale()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F7 Then
            ' Same refresh sequence as the clear toolbar item, with ClearText first so every panel
            ' is recalculated for today.
            ClearText()
            CalRoomstatus()
            CalReservation()
            CalPlan()
            SeekGuestMsg()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Computes the unbound Image column for each row from its Roomstatus. Codes 1 to 6 map to
    ''' empty, clean, guest, guest-and-clean, guest-out and not-in-use bitmaps in the startup
    ''' folder. A null status or any other code leaves the cell empty.
    ''' </summary>
    Private Sub GridView_CustomUnboundColumnData(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.CustomColumnDataEventArgs) Handles GridView.CustomUnboundColumnData
        If e.Column.FieldName = "Image" Then
            If IsDBNull(GridView.GetRowCellValue(e.RowHandle, "Roomstatus")) Then Exit Sub

            Dim imagefilepath As String
            Dim status As String = GridView.GetRowCellValue(e.RowHandle, "Roomstatus")
            If status = "1" Then
                imagefilepath = Application.StartupPath & "\empty.bmp"
            ElseIf status = "2" Then
                imagefilepath = Application.StartupPath & "\clean.bmp"
            ElseIf status = "3" Then
                imagefilepath = Application.StartupPath & "\guest.bmp"
            ElseIf status = "4" Then
                imagefilepath = Application.StartupPath & "\guestclean.bmp"
            ElseIf status = "5" Then
                imagefilepath = Application.StartupPath & "\guestout.bmp"
            ElseIf status = "6" Then
                imagefilepath = Application.StartupPath & "\nouse.bmp"
            Else
                imagefilepath = ""
            End If
            ' Each bitmap is loaded from the startup folder once and then reused for every cell.
            ' A missing file makes Image.FromFile throw.
            If imagefilepath.Length > 0 Then
                If Not mImageCache.ContainsKey(imagefilepath) Then mImageCache(imagefilepath) = Image.FromFile(imagefilepath)
                e.Value = mImageCache(imagefilepath)
            End If
        End If
    End Sub

    Private Sub BtnCalstatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalstatus.Click
        CalRoomstatus()
    End Sub

    ''' <summary>
    ''' Builds Tmpstatus row by row. It takes the column layout from a View_sale query, loads every
    ''' room, then for each room looks up the occupying sale on the chart date and its guest name.
    ''' The finished table is bound to the grid.
    ''' </summary>
    Private Sub CalRoomstatus()
        Dim mySQL, myDocno As String
        Dim myCmd As New OleDbCommand
        Dim reCount, i As Integer
        Dim myReader As OleDbDataReader

        ' Clearing the filter combo matches the rebuilt table, whose new DefaultView carries no
        ' RowFilter.
        TxtGuestname.Text = ""
        ComboSeekstatus.Text = ""
        ' The aliases give Tmpstatus the Roomstatus, Guestname, Pay and Remain columns that the
        ' loop writes into. Any rows this query returns stay in the table ahead of the built rows.
        mySQL = "Select Roomcode,Saletype As Roomstatus,Roomtypecode,Roomtypedes,Docno,Arname As Guestname,Beginday,Endday,"
        mySQL = mySQL & "Totalnight,Totalpax,Totalall As Pay,Totalall As Remain From View_sale Where Docno='Blank'"

        Try
            Cursor.Current = Cursors.WaitCursor

            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()

            da = New OleDbDataAdapter(mySQL, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Tmpstatus")

            mySQL = "Select * From Roomcode Order By Roomcode"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                myReader = .ExecuteReader
            End With

            ' Each array holds indexes 0 to 900, one slot per room, filled in Roomcode order and
            ' counted by reCount.
            Dim proomcode(900), protype(900), prodes(900), prostatus(900) As String
            reCount = 0

            ' All rooms are read and the reader is closed first, because the loop below reuses
            ' myCmd and myConn for its own readers.
            While myReader.Read
                proomcode(reCount) = myReader("Roomcode")
                protype(reCount) = myReader("Roomtypecode")
                prodes(reCount) = myReader("Roomtypedes")
                prostatus(reCount) = myReader("Roomstatus")
                reCount = reCount + 1
            End While
            myReader.Close()

            'Fill Dataset
            With ds.Tables("Tmpstatus")
                For i = 0 To reCount - 1
                    Dim MyRow As DataRow = .NewRow
                    MyRow("Roomcode") = proomcode(i)
                    myDocno = ""
                    ' Sets the base status from the room record: VAC becomes 2, NOU becomes 6, and
                    ' any other value becomes 1. An occupying sale found below overrides this.
                    If prostatus(i) = "VAC" Then
                        'ทำความสะอาด
                        MyRow("Roomstatus") = "2"
                    ElseIf prostatus(i) = "NOU" Then
                        'งดใช้งาน
                        MyRow("Roomstatus") = "6"
                    Else
                        'ห้องว่าง
                        MyRow("Roomstatus") = "1"
                    End If
                    MyRow("Roomtypecode") = protype(i)
                    MyRow("Roomtypedes") = prodes(i)

                    'เลือกวันปัจจุบัน
                    mySQL = "Select * From View_sale Where " & SeekDate(TxtDaychart.DateTime)
                    mySQL = mySQL & " Between Beginday And Endday And Roomcode=?"
                    mySQL = mySQL & " And Salestatus = 'I'"

                    'ห้องไม่ว่าง
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", proomcode(i))
                        myReader = .ExecuteReader
                    End With
                    ' Only the first matching sale fills the row, so overlapping in-house sales
                    ' for one room show just one.
                    myReader.Read()
                    If myReader.HasRows = True Then
                        myDocno = myReader("Docno")
                        MyRow("Docno") = myDocno
                        MyRow("Beginday") = myReader("Beginday")
                        MyRow("Endday") = myReader("Endday")
                        MyRow("Totalnight") = myReader("Totalnight")
                        MyRow("Totalpax") = myReader("Totalpax")
                        ' Pay is the reservation, deposit and payment totals summed. For example,
                        ' 500 + 1000 + 0 gives 1500, and Remain is copied as stored.
                        MyRow("Pay") = myReader("Totalrsv") + myReader("Totaldiposit") + myReader("Totalpay")
                        MyRow("Remain") = myReader("Totalremain")
                        ' An occupied VAC room becomes 4, and any other occupied room becomes 3.
                        ' The check below then overrides either to 5 when the stay ends exactly on
                        ' the chart date. For example, a stay ending today with the chart set to
                        ' today shows 5.
                        If prostatus(i) = "VAC" Then
                            'ทำความสะอาดและมีแขกพัก
                            MyRow("Roomstatus") = "4"
                        Else
                            'มีแขกพัก
                            MyRow("Roomstatus") = "3"
                        End If
                        'ห้องต้องออก
                        If MyRow("Endday") = TxtDaychart.DateTime Then MyRow("Roomstatus") = "5"
                    End If
                    myReader.Close()

                    'search guestname
                    mySQL = "Select * From Saleguestname Where Docno=? And Roomcode=?"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", myDocno & "")
                        .Parameters.AddWithValue("?", proomcode(i))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows = True Then
                        MyRow("Guestname") = myReader("Guestname")
                    End If
                    myReader.Close()

                    'End Search
                    .Rows.Add(MyRow)
                Next i
            End With
            ' The table is bound only after every row is added, and focus moves to the first room.
            GridControl.DataSource = ds.Tables("Tmpstatus")
            GridView.MoveFirst()
            myConn.Close()
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
        CalRoomstatus()
        CalReservation()
        CalPlan()
        SeekGuestMsg()
    End Sub

    ''' <summary>
    ''' Resets all dates to today and clears the text, totals, labels and message fields. Setting
    ''' ComboMsgstatus.SelectedIndex to 0 requires that combo to already hold at least one item.
    ''' </summary>
    Private Sub ClearText()
        TxtDaychart.DateTime = Now.Date
        TxtDayrsvbegin.DateTime = Now.Date
        TxtDayrsvend.DateTime = Now.Date

        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date

        TxtDaymsg.DateTime = Now.Date

        TxtGuestname.Text = ""
        TxtRoomcode.Text = ""
        TxtRSVName.Text = ""
        ComboSeekstatus.Text = ""
        ComboSeekroomtype.Text = ""

        TxtTotalrsv.Value = 0
        TxtTotalsale.Value = 0

        LabelRoom.Text = ""
        LabelShowRoomstatus.Text = ""
        LabelRoom.Visible = False
        LabelShowRoomstatus.Visible = False

        LabelMsg1.Text = ""
        LabelMsg2.Text = ""
        LabelMsg3.Text = ""
        LabelMsg4.Text = ""
        LabelMsg5.Text = ""
        LabelMsgUsername.Text = ""
        ComboMsgstatus.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Acts on the first character of the combo text. Option 1 rebuilds the table, which also drops
    ''' any filter. Options 2 to 6 filter the existing Tmpstatus view: option 2 shows status 1,
    ''' option 3 shows 3/4/5, option 4 shows 5, option 5 shows 2/4, and option 6 shows 6. These
    ''' filters assume CalRoomstatus has already created Tmpstatus in ds.
    ''' </summary>
    Private Sub ComboSeekstatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboSeekstatus.SelectedIndexChanged
        If Mid(ComboSeekstatus.Text, 1, 1) = "1" Then
            'ตารางห้องพัก
            CalRoomstatus()
        End If
        If Mid(ComboSeekstatus.Text, 1, 1) = "2" Then
            'ห้องว่าง
            'ตารางห้องพัก
            ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomstatus='1'"
        End If
        If Mid(ComboSeekstatus.Text, 1, 1) = "3" Then
            'ห้องไม่ว่าง
            'ตารางห้องพัก
            ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomstatus='3' Or Roomstatus='4' Or Roomstatus='5'"
        End If
        If Mid(ComboSeekstatus.Text, 1, 1) = "4" Then
            'ห้อง คนออก
            'ตารางห้องพัก
            ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomstatus='5' "
        End If

        If Mid(ComboSeekstatus.Text, 1, 1) = "5" Then
            'ทำความสะอาด
            'ตารางห้องพัก
            ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomstatus='2' Or Roomstatus='4' "
        End If

        If Mid(ComboSeekstatus.Text, 1, 1) = "6" Then
            'งดใช้งาน
            'ตารางห้องพัก
            ds.Tables("Tmpstatus").DefaultView.RowFilter = "Roomstatus='6' "
        End If

    End Sub

    ''' <summary>
    ''' Copies the focused row's room, document number and status code into labels. It then shows a
    ''' status text colored green for free rooms (1, 2), blue for occupied rooms (3, 4) and red for
    ''' rooms due out or not in use (5, 6).
    ''' </summary>
    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        If GridView.RowCount = 0 Then Exit Sub
        LabelRoom.Visible = True
        LabelShowRoomstatus.Visible = True
        LabelRoom.Text = GridView.GetFocusedRowCellValue("Roomcode").ToString
        LabelDocno.Text = GridView.GetFocusedRowCellValue("Docno").ToString
        LabelRoomstatus.Text = GridView.GetFocusedRowCellValue("Roomstatus").ToString
        'กำหนดสถานะห้อง
        If LabelRoomstatus.Text = "1" Then
            LabelShowRoomstatus.ForeColor = Color.Green
            LabelShowRoomstatus.Text = "ว่าง"
        End If
        If LabelRoomstatus.Text = "2" Then
            LabelShowRoomstatus.ForeColor = Color.Green
            LabelShowRoomstatus.Text = "ทำความสะอาด"
        End If
        If LabelRoomstatus.Text = "3" Then
            LabelShowRoomstatus.ForeColor = Color.Blue
            LabelShowRoomstatus.Text = "มีแขกพัก"
        End If
        If LabelRoomstatus.Text = "4" Then
            LabelShowRoomstatus.ForeColor = Color.Blue
            LabelShowRoomstatus.Text = "ทำความสะอาดและมีแขกพัก"
        End If
        If LabelRoomstatus.Text = "5" Then
            LabelShowRoomstatus.ForeColor = Color.Red
            LabelShowRoomstatus.Text = "ต้องออกวันนี้"
        End If
        If LabelRoomstatus.Text = "6" Then
            LabelShowRoomstatus.ForeColor = Color.Red
            LabelShowRoomstatus.Text = "งดใช้งาน"
        End If
    End Sub

    Private Sub BtnCalreservation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalreservation.Click
        CalReservation()
    End Sub

    ''' <summary>
    ''' Lists reservations with Rsvstatus 'R' whose Beginday falls within the two dates inclusive,
    ''' ordered by Beginday then Docno. Each call builds a new adapter and dataset and rebinds the
    ''' grid. With both dates set to today, only reservations starting today appear.
    ''' </summary>
    Private Sub CalReservation()
        Dim mySQL As String
        Dim myCmd As New OleDbCommand

        mySQL = "Select * From View_rsv  Where Beginday Between " & SeekDate(TxtDayrsvbegin.DateTime)
        mySQL = mySQL & " And " & SeekDate(TxtDayrsvend.DateTime)
        mySQL = mySQL & " And Rsvstatus='R' Order By Beginday,Docno"

        Try
            Cursor.Current = Cursors.WaitCursor

            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()

            daRSV = New OleDbDataAdapter(mySQL, myConn)
            dsRSV = New DataSet
            daRSV.Fill(dsRSV, "View_rsv")
            GridControlRSV.DataSource = dsRSV.Tables("View_rsv")
            GridViewRSV.MoveFirst()

            myConn.Close()
            Cursor.Current = Cursors.Default

        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try
    End Sub

End Class
