' Maintains room type records and their price tiers in the Roomtypecode and Roomrate tables
' through one entry form. Loading reads the user's permissions, then clears the form into add mode
' with a template grid of five zero-priced tiers A to E. Leaving the code box, or picking from the
' search dialog, loads an existing type, switches the title to edit mode and binds the grid to the
' stored rates. Saving branches on the mode held in the title: add checks for a duplicate and
' inserts the header plus one rate row per grid row, while edit rewrites the description and
' replaces every rate row, each inside one transaction. Every operation reopens the shared myConn
' and closes it when done.
Imports System.Data.OleDb
Public Class Frm_roomtypecode

    ''' <summary>
    ''' The permission flags start True and are overwritten only when a matching Permission row
    ''' exists, so with no row every action stays allowed.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True
    Dim mCanedit As Boolean = True
    Dim mCandelete As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Title captured at load; SetMode always builds the new title from this base rather than from
    ''' the current title.
    ''' </summary>
    Dim mFormtext As String = ""


    ''' <summary>
    ''' mFormtext must be captured before ClearText runs, because ClearText builds the add-mode
    ''' title from it.
    ''' </summary>
    Private Sub Frm_roomtypecode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekRoomtype, "ค้นหาประเภทห้องพัก")

        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()

    End Sub

    ''' <summary>
    ''' Fires only while KeyPreview is True; GridView_GotFocus turns it off, so inside the grid
    ''' GridView_KeyDown handles the function keys instead.
    ''' </summary>
    Private Sub Frm_roomtypecode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter and Down both move to the next control, and Up moves back with Shift+Tab,
            ' giving keyboard-only data entry.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 replaces the title through SwitchMode, and because SaveData reads the mode from
            ' the title, this changes whether the next save adds or edits.
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_roomtypecode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallows the Enter character so it does not reach the focused control after KeyDown has
        ' already turned it into a Tab.
        If e.KeyChar = Chr(13) Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Looks up the Permission row for the current user code and this form's Name, copies its six
    ''' flags and disables the matching toolbar buttons.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mComm As New OleDbCommand
        Dim mFormname, mSql As String
        Dim mDr As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mFormname = Me.Name
            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"

            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' Concatenating with an empty string turns a Nothing user code into "", so the
                ' parameter always gets a string value.
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mFormname)
                mDr = .ExecuteReader()
            End With

            ' Only the first matching row is read; HasRows then tells whether any row existed at
            ' all.
            mDr.Read()
            If mDr.HasRows = True Then
                mCanopen = mDr.Item("Canopen")
                mCanadd = mDr.Item("Canadd")
                mCanedit = mDr.Item("Canedit")
                mCandelete = mDr.Item("Candelete")
                mCanprint = mDr.Item("Canprint")
                mCandesign = mDr.Item("Candesign")

                ' One Save button serves both adding and editing, so it is disabled only when both
                ' rights are denied.
                If mCanadd = False And mCanedit = False Then ToolStripSave.Enabled = False
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets the form to add mode: empty code and description, a fresh five-tier template grid,
    ''' and focus on the code box.
    ''' </summary>
    Private Sub ClearText()
        TxtRoomtypecode.Text = ""
        TxtRoomtypedes.Text = ""
        Me.Text = SetMode(mFormtext, "Add")
        Call SetTemp()
        TxtRoomtypecode.Focus()
    End Sub
    ''' <summary>
    ''' Builds the add-mode grid. The query asks for Roomrate rows whose code is 'Blank' so the grid
    ''' gets the table's columns; five rows are then appended.
    ''' </summary>
    Private Sub SetTemp()
        Dim mSql As String
        Dim mDataAdap As OleDbDataAdapter
        Dim mDataset As DataSet
        Dim I As Integer

        mSql = "Select * From Roomrate Where Roomtypecode='Blank'"
        Try
            ' A new connection object replaces the shared myConn here, instead of reusing it as
            ' the other methods do.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            mDataAdap = New OleDbDataAdapter(mSql, myConn)
            mDataset = New DataSet
            mDataset.Clear()
            mDataAdap.Fill(mDataset, "Roomtypecode")
            GridControl.DataSource = mDataset.Tables("Roomtypecode")
            myConn.Close()

            ' Five passes, I = 0 to 4, map to price types A to E. Each Set call writes into the
            ' row AddNewRow has just focused, and all four amounts start at 0.0.
            For I = 0 To 4
                GridView.AddNewRow()
                If I = 0 Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Pricetype"), "A")
                ElseIf I = 1 Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Pricetype"), "B")
                ElseIf I = 2 Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Pricetype"), "C")
                ElseIf I = 3 Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Pricetype"), "D")
                ElseIf I = 4 Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Pricetype"), "E")
                End If

                GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), 0.0)

            Next
            ' Refocuses row A so the user starts editing at the first tier, and so AddData's walk
            ' has a known start.
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Turning KeyPreview off while the grid has focus stops the form's KeyDown from converting
    ''' Enter and arrow keys into Tab, leaving them to move between cells.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        KeyPreview = False

    End Sub

    ''' <summary>
    ''' Restores form-level key handling once focus leaves the grid.
    ''' </summary>
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True

    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()

    End Sub
    ''' <summary>
    ''' Allows the call when either right is held; AddData and EditData each check their own right
    ''' again.
    ''' </summary>
    Private Sub SaveData()
        If mCanadd = False And mCanedit = False Then Exit Sub

        ' The mode lives in the form title: ClearText sets "Add", ShowRoomtypecode sets "Edit",
        ' and only an "A" result from ChkMode leads to an insert.
        If ChkMode(Me.Text) = "A" Then
            Call AddData()
        Else
            Call EditData()
        End If
    End Sub

    ''' <summary>
    ''' Inserts a new room type and one Roomrate row for each grid row, all in one transaction,
    ''' after confirming that the code is not empty and not already stored.
    ''' </summary>
    Private Sub AddData()
        Dim mTran As OleDbTransaction
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mComm As New OleDbCommand
        Dim mLoop As Integer

        If mCanadd = False Then Exit Sub

        If TxtRoomtypecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below is bound to this transaction, so the header and its rate rows
            ' are committed together or not at all.
            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Check Roomtypecode 
            mSql = "Select * From Roomtypecode Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' An existing code stops the insert. Exit Sub inside the Try still runs Finally, which
            ' closes the connection before anything is committed.
            If mDr.HasRows = True Then
                MessageBox.Show("ข้อมูลซ้ำ โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            mDr.Close()

            'Roomtypecode
            mSql = "Insert Into Roomtypecode(Roomtypecode,Roomtypedes) "
            mSql = mSql & " Values (?,"
            mSql = mSql & "?)"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                ' OleDb binds ? placeholders by position, so the AddWithValue calls must follow
                ' the column order of the statement; the names given are not used for matching.
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .Parameters.AddWithValue("@Roomtypedes", TxtRoomtypedes.Text)
                .ExecuteNonQuery()
            End With
            'Roomrate
            GridView.MoveFirst()
            ' Walks the grid by moving focus: reads the focused row, inserts it, then calls
            ' MoveNext. With the five template rows this gives five inserts for tiers A to E.
            For mLoop = 0 To GridView.RowCount - 1
                mSql = "Insert Into Roomrate(Roomtypecode,Pricetype,Roomprice,Roombfprice,Roomcost,Bfcost)"
                mSql = mSql & " Values (?,"

                mSql = mSql & "?,"
                ' The four amounts go into the statement text from each cell's ToString, while
                ' code and price type use the two ? parameters. For example, Roomprice 1200 and
                ' zero elsewhere yields Values (?,?,1200,0,0,0).
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Roomprice").ToString & ","
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Roombfprice").ToString & ","
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Roomcost").ToString & ","
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Bfcost").ToString & ")"
                With mComm
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = mTran
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                    .Parameters.AddWithValue("@Pricetype", GridView.GetFocusedRowCellValue("Pricetype").ToString)
                    .ExecuteNonQuery()
                End With
                GridView.MoveNext()

            Next
            mTran.Commit()
            GridView.MoveFirst()
            ' After the commit the form is cleared only when the shared myClearText setting is
            ' "Y"; otherwise the entered values stay on screen.
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback sits in its own Try because mTran may be Nothing when the failure
            ' happened before BeginTransaction; any error from the rollback is swallowed.
            Try
                mTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates an existing room type and replaces its entire rate set with the current grid rows,
    ''' all in one transaction.
    ''' </summary>
    Private Sub EditData()
        Dim mTran As OleDbTransaction
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mComm As New OleDbCommand
        Dim mLoop As Integer

        If mCanedit = False Then Exit Sub

        If TxtRoomtypecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Cheack   Roomtypecode 
            mSql = "Select * From Roomtypecode Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' When the code no longer exists, the title is switched to add mode, so the next save
            ' takes the insert path.
            If mDr.HasRows = False Then
                Me.Text = SetMode(mFormtext, "Add")
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการแก้ไข โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            mDr.Close()

            mSql = "Update Roomtypecode Set "
            mSql = mSql & "Roomtypedes=? "
            mSql = mSql & "  Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypedes", TxtRoomtypedes.Text)
                ' The description parameter is added first because its ? comes before the Where
                ' clause's ? in the statement text.
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .ExecuteNonQuery()
            End With

            ' All stored rates for the code are deleted before the grid is reinserted, so the
            ' table ends up matching the grid exactly, including rows removed from it.
            mSql = "Delete  From Roomrate  Where Roomtypecode =? "
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .ExecuteNonQuery()
            End With

            GridView.MoveFirst()

            ' Same focus-walk and insert pattern as AddData, driven by however many rows the grid
            ' now holds.
            For mLoop = 0 To GridView.RowCount - 1
                mSql = "Insert Into Roomrate(Roomtypecode,Pricetype,Roomprice,Roombfprice,Roomcost,Bfcost)"
                mSql = mSql & " Values (?,"
                mSql = mSql & "?,"
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Roomprice").ToString & ","
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Roombfprice").ToString & ","
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Roomcost").ToString & ","
                mSql = mSql & "" & GridView.GetFocusedRowCellValue("Bfcost").ToString & ")"

                With mComm
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    .Transaction = mTran
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                    .Parameters.AddWithValue("@Pricetype", GridView.GetFocusedRowCellValue("Pricetype").ToString)
                    .ExecuteNonQuery()
                End With

                GridView.MoveNext()
            Next

            mTran.Commit()
            GridView.MoveFirst()
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTran.Rollback()
            Catch
            End Try
        Finally
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()

    End Sub
    ''' <summary>
    ''' Removes a room type and all of its rates in one transaction after confirming the code
    ''' exists; the form is then cleared back to add mode.
    ''' </summary>
    Private Sub DeleteData()
        Dim mTran As OleDbTransaction
        Dim mSql As String
        Dim mDr As OleDbDataReader
        Dim mComm As New OleDbCommand


        If mCandelete = False Then Exit Sub

        If TxtRoomtypecode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสห้องพักโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            mTran = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'Cheack   Roomtypecode 
            mSql = "Select * From Roomtypecode Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            ' A missing code ends the delete with a message; Finally still closes the connection.
            If mDr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            mDr.Close()

            ' Roomtypecode 
            mSql = "Delete From  Roomtypecode "
            mSql = mSql & "Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .ExecuteNonQuery()
            End With
            ' Roomrate 
            mSql = "Delete From Roomrate "
            mSql = mSql & "Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Transaction = mTran
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
                .ExecuteNonQuery()
            End With


            mTran.Commit()
            ' Unlike add and edit, a successful delete always clears the form, whatever
            ' myClearText holds.
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mTran.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()

    End Sub
    ''' <summary>
    ''' Prints the single room type whose code is in the box, using the View_roomtype query and the
    ''' Rep_roomtypecode.mrt layout from myReportPath.
    ''' </summary>
    Private Sub PrintData()
        Dim mDataset As DataSet
        Dim mDataAdap As OleDbDataAdapter
        Dim mPath As String
        Dim mSql As String
        Dim mReport As Stimulsoft.Report.StiReport

        Try
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor

            mReport = New Stimulsoft.Report.StiReport

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()

            End With

            mSql = "Select * From View_roomtype Where Roomtypecode=?"
            mDataAdap = New OleDbDataAdapter(mSql, myConn)
            mDataAdap.SelectCommand.Parameters.AddWithValue("@Roomtypecode", TxtRoomtypecode.Text)
            mDataset = New DataSet
            mDataAdap.Fill(mDataset, "View_roomtype")

            ' No row for the current code, including an empty box, shows a message instead of
            ' opening an empty report.
            If mDataset.Tables("View_roomtype").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If

            mPath = myReportPath & "\Rep_roomtypecode.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mPath)
            ' Compile runs before the variables are set, and Companyname and Printname are then
            ' assigned through the compiled report's indexer.
            mReport.Compile()

            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName


            ' The filled dataset is registered as the report's data before Show displays the
            ' preview.
            mReport.RegData(mDataset)
            mReport.Show()
            myConn.Close()
        Catch ex As Exception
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
    ''' Opens the same report file in the designer, fed with every room type ordered by code rather
    ''' than only the current one, so layouts can be edited against real data.
    ''' </summary>
    Private Sub DesignReport()
        Dim mReport As Stimulsoft.Report.StiReport
        Dim mDataset As DataSet
        Dim mDataAdap As OleDbDataAdapter
        Dim mPath As String
        Dim mSql As String

        If mCandesign = False Then Exit Sub

        mReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            mSql = "Select * From View_roomtype Order By Roomtypecode"
            mDataAdap = New OleDbDataAdapter(mSql, myConn)
            mDataset = New DataSet
            mDataAdap.Fill(mDataset, "View_roomtype")

            mPath = myReportPath & "\Rep_roomtypecode.mrt"
            mReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            mReport.Load(mPath)
            ' No Compile and no variable assignment happen here, unlike in PrintData; only the
            ' data is registered before Design opens.
            mReport.RegData(mDataset)
            mReport.Design()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Provides the form's function-key shortcuts while the grid has focus, when KeyPreview is off.
    ''' F12 is not handled here.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape returns focus to the code box; the grid's LostFocus then turns KeyPreview
            ' back on.
            TxtRoomtypecode.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Typing a code and leaving the box loads that type if it exists; an unknown code leaves the
    ''' form and its mode unchanged.
    ''' </summary>
    Private Sub TxtRoomtypecode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRoomtypecode.Leave
        Call ShowRoomtypecode(TxtRoomtypecode.Text)

    End Sub

    ''' <summary>
    ''' The search dialog is modal, and its choice is read afterwards from the shared
    ''' myFormParameterStrA; an empty value loads nothing.
    ''' </summary>
    Private Sub BtnSeekRoomtype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekRoomtype.Click
        Dim mDialog As New Frm_seekroomtypecode
        mDialog.Location = New Point(159, 101)
        mDialog.ShowDialog(Me)
        Call ShowRoomtypecode(myFormParameterStrA)
        TxtRoomtypecode.Focus()

    End Sub

    ''' <summary>
    ''' Loads one room type by code. If found, it switches the title to edit mode, fills both text
    ''' boxes and rebinds the grid to that type's stored Roomrate rows.
    ''' </summary>
    Private Sub ShowRoomtypecode(ByVal SeekCode As String)
        Dim mComm As New OleDbCommand
        Dim mDataAdap As OleDbDataAdapter
        Dim mDataset As DataSet
        Dim mSql As String
        Dim mDr As OleDbDataReader

        Try
            ' An empty code leaves before the connection is opened.
            If SeekCode.Length = 0 Then Exit Sub

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Roomtypecode Where Roomtypecode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomtypecode", SeekCode)
                mDr = .ExecuteReader
            End With
            mDr.Read()
            If mDr.HasRows Then
                Me.Text = SetMode(mFormtext, "Edit") 'Chang Mode
                TxtRoomtypecode.Text = mDr("Roomtypecode")
                TxtRoomtypedes.Text = mDr("Roomtypedes")

                ' The connection is closed before the adapter runs; Fill opens and closes a closed
                ' connection by itself.
                myConn.Close()
                mDr.Close()

                mSql = "Select * From Roomrate  Where Roomtypecode=?"
                mDataAdap = New OleDbDataAdapter(mSql, myConn)
                mDataAdap.SelectCommand.Parameters.AddWithValue("@Roomtypecode", SeekCode)
                mDataset = New DataSet

                mDataAdap.Fill(mDataset, "Roomrate")

                ' The grid now shows the stored rows, which may number more or fewer than the five
                ' template tiers, and the next save writes back exactly these rows.
                GridControl.DataSource = mDataset.Tables("Roomrate")
            End If
            mDr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
End Class
