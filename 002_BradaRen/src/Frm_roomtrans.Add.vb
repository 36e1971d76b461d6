' Moves one room's part of a sale document to another room of the same type. AddData first checks
' that both room codes exist and share a room type, that the target room is free on every day of
' the document's stay, and that the target room's status does not block use. It then loads the
' source room's Saledetail, Saleguestname and Salestlink rows into three grids. It walks each grid
' by moving the focused row, issuing an UPDATE per row that sets Roomcode to the target room.
' Every update and the log entry run in one ReadCommitted transaction on the shared myConn, which
' commits at the end or rolls back on any exception.
Imports System.Data.OleDb
Partial Public Class Frm_roomtrans
    Inherits System.Windows.Forms.Form

#Region "Save Data"

    ''' <summary>
    ''' Validation failures show a message box and return before any write, so nothing changes until
    ''' every check has passed and the transaction is open.
    ''' </summary>
    Private Sub AddData()
        ' Permission gate: when mCanadd is False the method returns silently, with no message and
        ' no connection opened.
        If mCanadd = False Then Exit Sub
        ' One command object serves every query and update below; each use resets its text,
        ' connection, transaction and parameters before it runs.
        Dim OleDbC As New OleDbCommand

        'check room before and after
        If TxtRoomBefore.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักต้นทางโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtRoomBefore.Focus()
            Exit Sub
        End If

        'check room before and after
        If TxtRoomAfter.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักปลายทางโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TxtRoomAfter.Focus()
            Exit Sub
        End If

        ' Answering No stops the method before the connection is touched.
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Every value copied from a grid row is declared here so the three update loops can reuse
        ' the same variables.
        Dim myDataAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim i, j As Integer
        Dim myDataReader As OleDbDataReader
        Dim Mytransaction As OleDbTransaction
        Dim DayWork, startday, EndDay As Date
        Dim tmpsql, RoomBefore, RoomType, Docno As String
        Dim Roomtypecode, Roomtypedes, Roompricetype, ABF As String
        Dim Roomprice, Roombfprice, Price, Night, Roomamount, Stamount, Stcostamount, Saleamount, Roomcost, Bfcost, Totalpax As Decimal
        Dim Item As Integer
        Dim Guestcode, Guesttitle, Guestname, Guestaddr1, Guestaddr2, Guesttel, Guestfax, Guestemail As String
        Dim Nationcode, Occcode, IDCard, PassportNo, VisaNo, Carregno, Guestbirthday, Arr, Dep, Bytrans, Guestcomment As String
        Dim Stcode, Stdes, Stcount, Cutlocation, Cuttype, Costtype, Stpricetype, Incomecode, Stusercode As String
        Dim Stitem As Integer, Stcut, Stquan, Cutquan, Stcost, Stprice, Sumstcost, Sumstprice As Decimal

        ' Exit Sub inside this Try still runs the Finally block, so every early return below
        ' resets the cursor and closes the connection.
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The shared connection is closed if already open, then reopened with myStrConn, so
            ' the method always starts on a fresh session.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb binds ? markers by position, not by name, so the "@Roomcode" name is only a
            ' label. The order of AddWithValue calls is what matters throughout this method.
            tmpsql = "Select * From Roomcode Where Roomcode=?"
            With OleDbC
                .CommandType = CommandType.Text
                .CommandText = tmpsql
                .Connection = myConn
                .Transaction = Nothing
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomBefore.Text)
                myDataReader = .ExecuteReader
            End With
            ' HasRows reports whether the query returned any row at all. A source code with no
            ' Roomcode row therefore stops the move here.
            myDataReader.Read()
            If Not myDataReader.HasRows Then
                MessageBox.Show("ไม่มีรหัสห้องต้นทาง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDataReader.Close()
            ' Same lookup for the target room. It must exist before its type, occupancy and status
            ' are checked.
            tmpsql = "Select * From Roomcode Where Roomcode=?"
            With OleDbC
                .CommandType = CommandType.Text
                .CommandText = tmpsql
                .Connection = myConn
                .Transaction = Nothing
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If Not myDataReader.HasRows Then
                MessageBox.Show("ไม่มีรหัสห้องปลายทาง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            myDataReader.Close()

            'check room type
            tmpsql = "Select * From Roomcode Where Roomcode=?"
            ' Reads the source room's Roomtypecode into RoomType. The next query compares the
            ' target room's type against this value.
            With OleDbC
                .CommandType = CommandType.Text
                .CommandText = tmpsql
                .Connection = myConn
                .Transaction = Nothing
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomBefore.Text)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                RoomType = myDataReader.Item("Roomtypecode")
            End If
            myDataReader.Close()
            tmpsql = "Select * From Roomcode Where Roomcode=?"
            With OleDbC
                .CommandType = CommandType.Text
                .CommandText = tmpsql
                .Connection = myConn
                .Transaction = Nothing
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                ' Rooms of different types are refused. The room-specific values written later
                ' come from the source rows, so the move only keeps them for a same-type room.
                If myDataReader.Item("Roomtypecode") <> RoomType Then
                    MessageBox.Show("ห้องปลายทางไม่เป็นประเภทเดียวกันกับห้องต้นทาง โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
            End If
            myDataReader.Close()
            'check date occ
            tmpsql = "Select * From Salehead Where Docno=?"
            ' Beginday and Endday of the document set the span of days checked for the target
            ' room.
            With OleDbC
                .CommandType = CommandType.Text
                .CommandText = tmpsql
                .Connection = myConn
                .Transaction = Nothing
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                startday = myDataReader.Item("Beginday")
                EndDay = myDataReader.Item("Endday")
            End If
            myDataReader.Close()
            ' DayWork walks the stay one day at a time from Beginday.
            DayWork = startday
            ' Endday + 1 makes the range inclusive. For Beginday day 10 and Endday day 12, days
            ' 10, 11 and 12 are checked, and the loop stops when DayWork reaches 13. If Salehead
            ' had no row, both bounds keep the Date default and the loop runs once.
            Do While DayWork < DateAdd(DateInterval.Day, 1, EndDay)
                tmpsql = "Select * From View_sale Where Roomcode=? "
                ' The text from SeekDate is put straight into the SQL before "Between", so the
                ' current day is tested against each booking's Beginday..Endday range. Bookings
                ' with Salestatus 'O' are left out.
                tmpsql &= " And " & SeekDate(DayWork) & "Between Beginday And Endday "
                tmpsql &= " And Salestatus<>'O' "
                With OleDbC
                    .CommandType = CommandType.Text
                    .CommandText = tmpsql
                    .Connection = myConn
                    .Transaction = Nothing
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                    myDataReader = .ExecuteReader
                End With
                ' Any non-'O' booking of the target room on this day stops the move. The message
                ' includes the conflicting day.
                myDataReader.Read()
                If myDataReader.HasRows Then
                    MessageBox.Show("วันที่ " & DayWork & " มีการใช้ห้องพักปลายทางอยู่ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If
                ' The day is advanced before the reader is closed. An exit taken above leaves the
                ' reader open, and the Finally block then closes the connection.
                DayWork = DateAdd(DateInterval.Day, 1, DayWork)
                myDataReader.Close()
            Loop
            myDataReader.Close()

            'check room status 
            tmpsql = "Select * From View_roomrate Where Roomcode=?"
            ' No Transaction is set here, but the previous use already left it as Nothing, since
            ' no transaction exists yet.
            With OleDbC
                .CommandType = CommandType.Text
                .CommandText = tmpsql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                ' OCC passes, VAC and NOU each block with their own message, and any other status
                ' passes. A room with no View_roomrate row is not checked at all.
                If myDataReader.Item("Roomstatus") <> "OCC" Then
                    If myDataReader.Item("Roomstatus") = "VAC" Then
                        MessageBox.Show("ห้องนี้กำลังทำความสะอาดอยู่ไม่สามารถใช้งานได้ โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    If myDataReader.Item("Roomstatus") = "NOU" Then
                        MessageBox.Show("ห้องนี้ถูกงดใช้งานอยู่ไม่สามารถใช้งานได้ โปรดตรวจสอบ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            End If
            myDataReader.Close()

            'load saledetail
            tmpsql = "Select * From Saledetail Where Docno=? And Roomcode=? "
            ' Each adapter fills a fresh DataSet using the document number and the source room.
            ' The three grids below then hold exactly the rows that will be moved.
            myDataAdapter = New OleDbDataAdapter(tmpsql, myConn)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Roomcode", TxtRoomBefore.Text)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Saledetail")
            ' Binding the table to the grid is what makes GridView1.RowCount and the focused-row
            ' reads below reflect these loaded rows.
            GridControl1.DataSource = myDataSet.Tables("Saledetail")

            'load saleguestname
            tmpsql = "Select * From Saleguestname Where Docno=? And Roomcode=? "
            myDataAdapter = New OleDbDataAdapter(tmpsql, myConn)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Roomcode", TxtRoomBefore.Text)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Saleguestname")
            GridControl2.DataSource = myDataSet.Tables("Saleguestname")

            'load salestlink
            tmpsql = "Select * From Salestlink Where Docno=? And Roomcode=? "
            myDataAdapter = New OleDbDataAdapter(tmpsql, myConn)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myDataAdapter.SelectCommand.Parameters.AddWithValue("@Roomcode", TxtRoomBefore.Text)
            myDataSet = New DataSet
            myDataAdapter.Fill(myDataSet, "Salestlink")
            GridControl3.DataSource = myDataSet.Tables("Salestlink")

            'check occ
            GridView1.MoveFirst()
            ' The loop walks the grid by moving focus. i only counts rows, and
            ' GetFocusedRowCellValue reads whichever row MoveNext left focused. Any loaded row
            ' whose Roomcode equals the target room stops the move.
            If GridView1.RowCount <> 0 Then
                For i = 0 To GridView1.RowCount - 1
                    If GridView1.GetFocusedRowCellValue("Roomcode") = TxtRoomAfter.Text Then
                        MessageBox.Show("ห้องปลายทางมีการใช้งานอยู่ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    GridView1.MoveNext()
                Next
                GridView1.MoveFirst()
            End If

            ' The transaction starts only after every check and load has passed, so a refused move
            ' never holds a transaction. Once it is open, each OleDb command on this connection
            ' must have it assigned before it runs, hence the .Transaction lines in the loops
            ' below.
            Mytransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'saledetail
            GridView1.MoveFirst()
            ' One UPDATE per focused grid row. The WHERE clause keys on Docno and the source room
            ' only, so it can match every Saledetail row of that room in the document at once.
            If GridView1.RowCount <> 0 Then
                For i = 0 To GridView1.RowCount - 1
                    ' Docno is read from the row but not used in the SQL. The WHERE clause takes
                    ' the document number from TxtDocno.Text instead.
                    Docno = GridView1.GetFocusedRowCellValue("Docno")
                    RoomBefore = GridView1.GetFocusedRowCellValue("Roomcode")
                    Roomtypecode = GridView1.GetFocusedRowCellValue("Roomtypecode")
                    Roomtypedes = GridView1.GetFocusedRowCellValue("Roomtypedes")
                    Roompricetype = GridView1.GetFocusedRowCellValue("Roompricetype")
                    ABF = GridView1.GetFocusedRowCellValue("ABF")
                    ' Grid cells come back as Object and are converted implicitly into these
                    ' Decimal and String variables. A value that cannot convert throws, which
                    ' lands in Catch and rolls back the transaction.
                    Roomprice = GridView1.GetFocusedRowCellValue("Roomprice")
                    Roombfprice = GridView1.GetFocusedRowCellValue("Roombfprice")
                    Price = GridView1.GetFocusedRowCellValue("Price")
                    Night = GridView1.GetFocusedRowCellValue("Night")
                    Roomamount = GridView1.GetFocusedRowCellValue("Roomamount")
                    Stamount = GridView1.GetFocusedRowCellValue("Stamount")
                    Stcostamount = GridView1.GetFocusedRowCellValue("Stcostamount")
                    Saleamount = GridView1.GetFocusedRowCellValue("Saleamount")
                    Roomcost = GridView1.GetFocusedRowCellValue("Roomcost")
                    Bfcost = GridView1.GetFocusedRowCellValue("Bfcost")
                    Totalpax = GridView1.GetFocusedRowCellValue("Totalpax")
                    tmpsql = "Update Saledetail Set "
                    tmpsql &= "Roomcode=?, "
                    tmpsql &= "Roomtypecode=?, "
                    tmpsql &= "Roomtypedes=?, "
                    tmpsql &= "Roompricetype=?, "
                    tmpsql &= "ABF=?, "
                    tmpsql &= "Roomprice=?, "
                    tmpsql &= "Roombfprice=?, "
                    tmpsql &= "Price=?, "
                    tmpsql &= "Night=?, "
                    tmpsql &= "Roomamount=?, "
                    tmpsql &= "Stamount=?, "
                    tmpsql &= "Stcostamount=?, "
                    tmpsql &= "Saleamount=?, "
                    tmpsql &= "Roomcost=?, "
                    tmpsql &= "Bfcost=?, "
                    tmpsql &= "Totalpax=? "
                    ' Sixteen SET markers are followed by two WHERE markers. The parameters below
                    ' must follow this exact order because binding is positional.
                    tmpsql &= "  Where Docno=? And Roomcode=? "
                    With OleDbC
                        .CommandType = CommandType.Text
                        .CommandText = tmpsql
                        .Connection = myConn
                        .Transaction = Mytransaction
                        .Parameters.Clear()
                        ' Only Roomcode takes a new value, the target room. Every other column is
                        ' written back with what the grid row already held.
                        .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                        .Parameters.AddWithValue("@Roomtypecode", Roomtypecode)
                        .Parameters.AddWithValue("@Roomtypedes", Roomtypedes)
                        .Parameters.AddWithValue("@Roompricetype", Roompricetype)
                        .Parameters.AddWithValue("@ABF", ABF)
                        .Parameters.AddWithValue("@Roomprice", Roomprice)
                        .Parameters.AddWithValue("@Roombfprice", Roombfprice)
                        .Parameters.AddWithValue("@Price", Price)
                        .Parameters.AddWithValue("@Night", Night)
                        .Parameters.AddWithValue("@Roomamount", Roomamount)
                        .Parameters.AddWithValue("@Stamount", Stamount)
                        .Parameters.AddWithValue("@Stcostamount", Stcostamount)
                        .Parameters.AddWithValue("@Saleamount", Saleamount)
                        .Parameters.AddWithValue("@Roomcost", Roomcost)
                        .Parameters.AddWithValue("@Bfcost", Bfcost)
                        .Parameters.AddWithValue("@Totalpax", Totalpax)
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        ' The WHERE clause uses RoomBefore from the row, which equals the source
                        ' room because the adapter loaded rows by that room.
                        .Parameters.AddWithValue("@RoomBefore", RoomBefore)
                        .ExecuteNonQuery()
                    End With
                    GridView1.MoveNext()
                Next
                GridView1.MoveFirst()
            End If

            'guest name
            GridView2.MoveFirst()
            ' Guest rows are keyed by Docno, source room and Item, so each UPDATE targets a single
            ' guest line.
            If GridView2.RowCount <> 0 Then
                For j = 0 To GridView2.RowCount - 1
                    Docno = GridView2.GetFocusedRowCellValue("Docno")
                    RoomBefore = GridView2.GetFocusedRowCellValue("Roomcode")
                    ' Item is read once and bound twice, as a SET value and as a WHERE key. Its
                    ' stored value therefore stays the same.
                    Item = GridView2.GetFocusedRowCellValue("Item")
                    Guestcode = GridView2.GetFocusedRowCellValue("Guestcode")
                    Guesttitle = GridView2.GetFocusedRowCellValue("Guesttitle")
                    Guestname = GridView2.GetFocusedRowCellValue("Guestname")
                    Guestaddr1 = GridView2.GetFocusedRowCellValue("Guestaddr1")
                    Guestaddr2 = GridView2.GetFocusedRowCellValue("Guestaddr2")
                    Guesttel = GridView2.GetFocusedRowCellValue("Guesttel")
                    Guestfax = GridView2.GetFocusedRowCellValue("Guestfax")
                    Guestemail = GridView2.GetFocusedRowCellValue("Guestemail")
                    Nationcode = GridView2.GetFocusedRowCellValue("Nationcode")
                    Occcode = GridView2.GetFocusedRowCellValue("Occcode")
                    IDCard = GridView2.GetFocusedRowCellValue("IDCard")
                    PassportNo = GridView2.GetFocusedRowCellValue("PassportNo")
                    VisaNo = GridView2.GetFocusedRowCellValue("VisaNo")
                    Carregno = GridView2.GetFocusedRowCellValue("Carregno")
                    Guestbirthday = GridView2.GetFocusedRowCellValue("Guestbirthday")
                    Arr = GridView2.GetFocusedRowCellValue("Arr")
                    Dep = GridView2.GetFocusedRowCellValue("Dep")
                    Bytrans = GridView2.GetFocusedRowCellValue("Bytrans")
                    Guestcomment = GridView2.GetFocusedRowCellValue("Guestcomment")
                    tmpsql = "Update Saleguestname Set "
                    tmpsql &= "Roomcode=?, "
                    tmpsql &= "Item=? ,"
                    tmpsql &= "Guestcode=?, "
                    tmpsql &= "Guesttitle=?, "
                    tmpsql &= "Guestname=?, "
                    tmpsql &= "Guestaddr1=?, "
                    tmpsql &= "Guestaddr2=?, "
                    tmpsql &= "Guesttel=?, "
                    tmpsql &= "Guestfax=?, "
                    tmpsql &= "Guestemail=?, "
                    tmpsql &= "Nationcode=?, "
                    tmpsql &= "Occcode=?, "
                    tmpsql &= "IDCard=?, "
                    tmpsql &= "PassportNo=?, "
                    tmpsql &= "VisaNo=?, "
                    tmpsql &= "Carregno=?, "
                    tmpsql &= "Guestbirthday=?, "
                    tmpsql &= "Arr=?, "
                    tmpsql &= "Dep=?, "
                    tmpsql &= "Bytrans=?, "
                    tmpsql &= "Guestcomment=? "
                    ' Twenty-one SET markers and three WHERE markers, 24 parameters in all. A
                    ' column added to this SQL needs its AddWithValue call at the matching
                    ' position.
                    tmpsql &= "  Where Docno=? And Roomcode=? And Item=? "
                    With OleDbC
                        .CommandType = CommandType.Text
                        .CommandText = tmpsql
                        .Connection = myConn
                        .Transaction = Mytransaction
                        .Parameters.Clear()
                        ' Positional binding: the 21 SET values come first, then Docno, the
                        ' source room and the guest's Item, matching the order of the ? markers.
                        .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                        .Parameters.AddWithValue("@Item", Item)
                        .Parameters.AddWithValue("@Guestcode", Guestcode)
                        .Parameters.AddWithValue("@Guesttitle", Guesttitle)
                        .Parameters.AddWithValue("@Guestname", Guestname)
                        .Parameters.AddWithValue("@Guestaddr1", Guestaddr1)
                        .Parameters.AddWithValue("@Guestaddr2", Guestaddr2)
                        .Parameters.AddWithValue("@Guesttel", Guesttel)
                        .Parameters.AddWithValue("@Guestfax", Guestfax)
                        .Parameters.AddWithValue("@Guestemail", Guestemail)
                        .Parameters.AddWithValue("@Nationcode", Nationcode)
                        .Parameters.AddWithValue("@Occcode", Occcode)
                        .Parameters.AddWithValue("@IDCard", IDCard)
                        .Parameters.AddWithValue("@PassportNo", PassportNo)
                        .Parameters.AddWithValue("@VisaNo", VisaNo)
                        .Parameters.AddWithValue("@Carregno", Carregno)
                        .Parameters.AddWithValue("@Guestbirthday", Guestbirthday)
                        .Parameters.AddWithValue("@Arr", Arr)
                        .Parameters.AddWithValue("@Dep", Dep)
                        .Parameters.AddWithValue("@Bytrans", Bytrans)
                        .Parameters.AddWithValue("@Guestcomment", Guestcomment)
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@RoomBefore", RoomBefore)
                        .Parameters.AddWithValue("@Item", Item)
                        .ExecuteNonQuery()
                    End With
                    GridView2.MoveNext()
                Next
                GridView2.MoveFirst()
            End If

            'salestlink
            GridView3.MoveFirst()
            ' This loop reuses j and the shared Item variable. It keys on Docno, source room and
            ' Item in the same way as the guest-name loop.
            If GridView3.RowCount <> 0 Then
                For j = 0 To GridView3.RowCount - 1
                    Docno = GridView3.GetFocusedRowCellValue("Docno")
                    RoomBefore = GridView3.GetFocusedRowCellValue("Roomcode")
                    Item = GridView3.GetFocusedRowCellValue("Item")
                    Stcode = GridView3.GetFocusedRowCellValue("Stcode")
                    Stdes = GridView3.GetFocusedRowCellValue("Stdes")
                    Stcount = GridView3.GetFocusedRowCellValue("Stcount")
                    Cutlocation = GridView3.GetFocusedRowCellValue("Cutlocation")
                    Cuttype = GridView3.GetFocusedRowCellValue("Cuttype")
                    Costtype = GridView3.GetFocusedRowCellValue("Costtype")
                    Stpricetype = GridView3.GetFocusedRowCellValue("Stpricetype")
                    Incomecode = GridView3.GetFocusedRowCellValue("Incomecode")
                    Stusercode = GridView3.GetFocusedRowCellValue("Stusercode")
                    Stitem = GridView3.GetFocusedRowCellValue("Stitem")
                    Stcut = GridView3.GetFocusedRowCellValue("Stcut")
                    Stquan = GridView3.GetFocusedRowCellValue("Stquan")
                    Cutquan = GridView3.GetFocusedRowCellValue("Cutquan")
                    Stcost = GridView3.GetFocusedRowCellValue("Stcost")
                    Stprice = GridView3.GetFocusedRowCellValue("Stprice")
                    Sumstcost = GridView3.GetFocusedRowCellValue("Sumstcost")
                    Sumstprice = GridView3.GetFocusedRowCellValue("Sumstprice")
                    ' The SET order here differs from the order the values were read from the
                    ' grid. The AddWithValue calls below follow this SET order.
                    tmpsql = "Update Salestlink Set "
                    tmpsql &= "Roomcode=?, "
                    tmpsql &= "Item=?,"
                    tmpsql &= "Stcode=?,"
                    tmpsql &= "Stdes=?,"
                    tmpsql &= "Stitem=?,"
                    tmpsql &= "Stcount=?,"
                    tmpsql &= "Cutlocation=?,"
                    tmpsql &= "Stcut=?,"
                    tmpsql &= "Cuttype=?,"
                    tmpsql &= "Costtype=?,"
                    tmpsql &= "Stquan=?,"
                    tmpsql &= "Cutquan=?,"
                    tmpsql &= "Stcost=?,"
                    tmpsql &= "Stpricetype=?,"
                    tmpsql &= "Stprice=?,"
                    tmpsql &= "Sumstcost=?,"
                    tmpsql &= "Sumstprice=?,"
                    tmpsql &= "Incomecode=?,"
                    tmpsql &= "Stusercode=? "
                    ' The final three parameters fill these WHERE markers. Item again appears in
                    ' both SET and WHERE with the same value.
                    tmpsql &= "  Where Docno=? And Roomcode=? And Item=? "
                    With OleDbC
                        .CommandType = CommandType.Text
                        .CommandText = tmpsql
                        .Connection = myConn
                        .Transaction = Mytransaction
                        .Parameters.Clear()
                        ' Roomcode is the only column given a new value; the rest repeat the grid
                        ' row's stored values.
                        .Parameters.AddWithValue("@Roomcode", TxtRoomAfter.Text)
                        .Parameters.AddWithValue("@Item", Item)
                        .Parameters.AddWithValue("@Stcode", Stcode)
                        .Parameters.AddWithValue("@Stdes", Stdes)
                        .Parameters.AddWithValue("@Stitem", Stitem)
                        .Parameters.AddWithValue("@Stcount", Stcount)
                        .Parameters.AddWithValue("@Cutlocation", Cutlocation)
                        .Parameters.AddWithValue("@Stcut", Stcut)
                        .Parameters.AddWithValue("@Cuttype", Cuttype)
                        .Parameters.AddWithValue("@Costtype", Costtype)
                        .Parameters.AddWithValue("@Stquan", Stquan)
                        .Parameters.AddWithValue("@Cutquan", Cutquan)
                        .Parameters.AddWithValue("@Stcost", Stcost)
                        .Parameters.AddWithValue("@Stpricetype", Stpricetype)
                        .Parameters.AddWithValue("@Stprice", Stprice)
                        .Parameters.AddWithValue("@Sumstcost", Sumstcost)
                        .Parameters.AddWithValue("@Sumstprice", Sumstprice)
                        .Parameters.AddWithValue("@Incomecode", Incomecode)
                        .Parameters.AddWithValue("@Stusercode", Stusercode)
                        .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                        .Parameters.AddWithValue("@RoomBefore", RoomBefore)
                        .Parameters.AddWithValue("@Item", Item)
                        .ExecuteNonQuery()
                    End With
                    GridView3.MoveNext()
                Next
                GridView3.MoveFirst()
            End If


            ' SaveLog gets the open transaction with the "T" code before Commit. After it returns,
            ' Commit makes all three tables' updates permanent together.
            SaveLog("T", Mytransaction)
            Mytransaction.Commit()
            ' Focus on the separate GridView is reset after the commit.
            GridView.MoveFirst()
            ' The form fields are cleared only when the myClearText setting is "Y". Otherwise the
            ' entered values stay on screen.
            If myClearText = "Y" Then
                ClearText()
            End If

        Catch ex As Exception
            ' Every failure from connection, queries or updates reaches this handler and is shown
            ' with the exception text.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                ' The empty Catch discards any rollback error. That covers an exception raised
                ' before the transaction was started, when Mytransaction is still Nothing.
                Mytransaction.Rollback()
            Catch
            End Try
        Finally
            ' The cursor is reset and the shared connection closed on every exit path: success,
            ' exception, or the early Exit Sub returns from validation.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

#End Region

End Class
