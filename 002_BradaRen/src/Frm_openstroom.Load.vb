' Runs a stock-withdrawal entry form: a header (document number, date, time, person, comments,
' total) plus a detail grid of items. On load, the user's permission row enables or disables
' toolbar actions, and ClearText resets everything to Add mode with 20 blank grid rows. Typing or
' searching a document number calls ShowOpenstroom, which switches the form to Edit mode and fills
' the header and grid from the database. Grid edits go through CellValueChanged, which recomputes
' per-row quantities and amounts and refreshes the total. Every database step reuses the shared
' myConn field, reopening it with myStrConn and closing it afterwards.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository

Partial Public Class Frm_openstroom
    Inherits System.Windows.Forms.Form

    Private Sub Frm_openstroom_Load( ByVal sender As Object,  _
ByVal e As System.EventArgs) Handles MyBase.Load

        ' The title is captured before ClearText runs, because SetMode builds each mode title from
        ' this saved text rather than from the current title.
        mFormtext = Me.Text
        '-----------   
        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูลใบรับสินค้า")
        ' Tooltip texts are kept in the form's own language.
        ToolTip.SetToolTip(Btnperson, "ค้นหารหัสผู้เบิก")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnAdditem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveitem, "ลบรายการ")
        '------------------ 
        CleckPermission()
        '-----------
        ClearText()

    End Sub

    Private Sub Frm_openstroom_KeyDown( ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down are turned into Tab and Up into Shift+Tab, so the keyboard moves between
        ' fields; function keys F2 to F12 act as toolbar shortcuts.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            'Delete
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            'ClearData
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            'PRINT
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            'DESIGN
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            'CLOSE
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            'SWITCH-MODE
            Me.Text = SwitchMode(Me.Text)
        End If

    End Sub

    Private Sub Frm_openstroom_KeyPress( ByVal sender As Object, _
ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character after KeyDown has already turned it into Tab, so no extra
        ' keystroke reaches the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads this user's rights for this form from the Permission table and greys out toolbar items
    ''' the user may not use.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySQL As New OleDbCommand
        Dim myForm As String = Me.Name
        Try
            '-------------------
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            '---Check Group User---
            Dim mystr As String = "Select * From Permission Where Personcode=? "
            mystr = mystr & "And Formname=?"

            Dim myDataR As OleDbDataReader
            With mySQL
                .CommandType = CommandType.Text
                .CommandText = mystr
                .Connection = myConn
                ' OleDb parameters are positional, so these two AddWithValue calls must stay in
                ' the same order as the ? marks. Appending "" turns a Nothing user code into an
                ' empty string.
                .Parameters.AddWithValue("?", myUserCode & "")
                .Parameters.AddWithValue("?", myForm)
                myDataR = .ExecuteReader()
            End With
            ' Only the first matching row is used. If there is none, the m-flags keep whatever
            ' values they already had and every toolbar item stays enabled.
            myDataR.Read()
            If myDataR.HasRows Then
                mCanopen = CBool(myDataR("Canopen"))
                mCanadd = CBool(myDataR("Canadd"))
                mCanedit = CBool(myDataR("Canedit"))
                mCandelete = CBool(myDataR("Candelete"))
                mCanprint = CBool(myDataR("Canprint"))
                mCandesign = CBool(myDataR("Candesign"))
                ' Save stays available if either adding or editing is allowed, because the same
                ' button serves both.
                If mCanadd = False And mCanedit = False Then
                    ToolStripSave.Enabled = False
                End If
                If mCandelete = False Then ToolStripDel.Enabled = False
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
                If mCanopen = False Then myConn.Close()
            End If
            myConn.Close()
            '---End Check Group User---
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click( _
ByVal sender As System.Object,  _
 ByVal e As System.EventArgs) Handles ToolStripExit.Click

        Me.Close()

    End Sub

    Private Sub ToolStripClear_Click( _
ByVal sender As System.Object,  _
 ByVal e As System.EventArgs) Handles ToolStripClear.Click

        ClearText()

    End Sub

    Private Sub ClearText()
        ' mChkLoop is False while the grid is rebuilt, so CellValueChanged ignores the
        ' programmatic cell writes until the reset is done.
        Me.Text = SetMode(mFormtext, "Add")
        mChkLoop = False
        TxtDocno.Text = ""
        TxtTimes.Text = Timenow()
        TxtDays.DateTime = System.DateTime.Now()
        TxtPersoncode.Text = ""
        TxtPersonname.Text = ""
        TxtComments.Text = ""
        TxtTotalall.Value = 0
        SetTemp()
        ' "N" marks the document number as typed or loaded rather than generated; BtnAutorun sets
        ' it to "Y".
        mChkrundoc = "N"
        TxtDocno.Focus()
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Rebinds the grid to an empty detail table and pre-fills 20 blank rows so the user can type
    ''' items straight away.
    ''' </summary>
    Private Sub SetTemp()
        ' Only rows whose Docno is literally 'Blank' are fetched, which gives the grid the detail
        ' table's column layout.
        Dim mystr As String = "Select * From Openstroomdetail Where Docno='Blank'"
        Try
            ' Assigns a new connection object to the shared myConn field, which the other methods
            ' then reconfigure and reopen.
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            Dim myDa As New OleDbDataAdapter(mystr, myConn)
            Dim myDs As New DataSet
            myDs.Clear()
            myDa.Fill(myDs, "Openstroomdetail")
            GridControl.DataSource = myDs.Tables("Openstroomdetail")
            myConn.Close()
            '-------
            For I As Integer = 1 To 20
                GridView.AddNewRow()
                '-----
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Complementary"), "N")
            Next
            GridView.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_GotFocus( _
ByVal sender As Object,ByVal e As System.EventArgs) Handles GridView.GotFocus

        ' Turns off form-level key handling while the grid has focus, so Enter and arrow keys are
        ' handled by the grid instead of being turned into Tab. LostFocus turns it back on.
        Me.KeyPreview = False

    End Sub

    Private Sub GridView_LostFocus( _
ByVal sender As Object,ByVal e As System.EventArgs) Handles GridView.LostFocus

        Me.KeyPreview = True

    End Sub

    Private Sub BtnAdditem_Click(ByVal sender As System.Object,  _
ByVal e As System.EventArgs) Handles BtnAdditem.Click
        ' Cell-change handling is suspended so that setting default values does not trigger item
        ' or room lookups.
        mChkLoop = False
        For i As Integer = 0 To 1
            GridView.AddNewRow()
            '-------------------------------------------------
            GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcode"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stdes"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stitem"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcount"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Stcut"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cuttype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Costtype"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Quan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
            GridView.SetFocusedRowCellValue(GridView.Columns("Complementary"), "N")
        Next
        ' After two rows are appended, the focused row is deleted again, and the total is then
        ' recalculated.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        CalAmount()
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveitem_Click(ByVal sender As System.Object,  _
ByVal e As System.EventArgs) Handles BtnRemoveitem.Click

        ' Deletes whichever row has focus; the total is then recalculated from the remaining rows.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        CalAmount()

    End Sub

    Private Sub BtnAutorun_Click(ByVal sender As System.Object,  _
ByVal e As System.EventArgs) Handles BtnAutorun.Click

        ' Marks the number as generated and puts the form in Add mode before a new number is
        ' proposed.
        mChkrundoc = "Y"
        Me.Text = SetMode(mFormtext, "Add")
        Rundoc()

    End Sub

    ''' <summary>
    ''' Proposes the next document number from the Docno settings table. The stored counter is only
    ''' read here, not changed.
    ''' </summary>
    Private Sub Rundoc()
        Dim mySQL As New OleDbCommand
        ' Numbering is skipped entirely when the shared myRunDoc switch is "N".
        If myRunDoc = "N" Then Exit Sub
        Try
            'Connect
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mystr As String = "Select * From Docno"
            Dim myDataR As OleDbDataReader
            With mySQL
                .CommandType = CommandType.Text
                .CommandText = mystr
                .Connection = myConn
                myDataR = .ExecuteReader()
            End With
            myDataR.Read()
            If myDataR.HasRows Then
                ' Prefix plus the stored run number plus one, formatted by RunDigit; for example,
                ' a stored run of 41 is passed to RunDigit as 42.
                TxtDocno.Text = myDataR("Openstroomdocref") & RunDigit(myDataR("Openstroomdocrun") + 1)
                '-------------------
            End If
            myDataR.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As System.Object,  _
ByVal e As System.EventArgs) Handles TxtDocno.Leave

        ' Leaving a non-empty number box looks the document up. A number that does not exist
        ' leaves the form as it is.
        If TxtDocno.Text.Length > 0 Then
            ShowOpenstroom(TxtDocno.Text)
        End If

    End Sub

    Private Sub BtnSeekcode_Click(ByVal sender As System.Object,  _
ByVal e As System.EventArgs) Handles BtnSeekcode.Click

        Dim myFrm As New Frm_seekopenstroom
        myFrm.Location = New Point(159, 101)
        ' The search form is modal, so myFormParameterStrA is read only after it closes. If the
        ' value is empty, ShowOpenstroom returns without doing anything.
        myFrm.ShowDialog(Me)
        ShowOpenstroom(myFormParameterStrA)
        TxtDocno.Focus()

    End Sub

    ''' <summary>
    ''' Loads one document by number: the header row into the text boxes, then its detail rows into
    ''' the grid.
    ''' </summary>
    Private Sub ShowOpenstroom(ByVal SeekCode As String)
        Dim mySQL As New OleDbCommand
        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            Else
                'Connect
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                Dim mystr As String = "Select * From Openstroomhead" & " Where Docno=?"
                Dim myDataR As OleDbDataReader
                With mySQL
                    .CommandType = CommandType.Text
                    .CommandText = mystr
                    .Connection = myConn
                    .Parameters.AddWithValue("?", SeekCode)
                    myDataR = .ExecuteReader()
                End With
                myDataR.Read()
                If myDataR.HasRows Then
                    ' A match switches the title to Edit mode. With no match, nothing on the form
                    ' changes.
                    Text = SetMode(mFormtext, "Edit")
                    TxtDocno.Text = CStr(myDataR("Docno"))
                    TxtTimes.Text = CStr(myDataR("Times"))
                    TxtDays.DateTime = CDate(myDataR("Days"))
                    TxtPersoncode.Text = CStr(myDataR("Personcode"))
                    TxtPersonname.Text = CStr(myDataR("Personname"))
                    TxtTotalall.Value = CDec(myDataR("Totalall"))
                    TxtComments.Text = CStr(myDataR("Comments"))
                    ' The reader is closed before the adapter runs its query on the same
                    ' connection, because a connection cannot run a second command while a reader
                    ' is still open on it.
                    myDataR.Close()
                    '------------------------------------------
                    '---Show Detail---
                    Dim mystrSql As String = "Select * From Openstroomdetail Where Docno=?"
                    Dim myDA_Orderdetail As New OleDb.OleDbDataAdapter(mystrSql, myConn)
                    myDA_Orderdetail.SelectCommand.Parameters.AddWithValue("?", SeekCode)
                    Dim myDs_Orderdetail As New DataSet
                    myDA_Orderdetail.Fill(myDs_Orderdetail, "Openstroomdetail")
                    ' The loaded detail table replaces the blank rows made by SetTemp.
                    GridControl.DataSource = myDs_Orderdetail.Tables("Openstroomdetail")
                    '--------------
                End If

                '-----------------
                myDataR.Close()
                myConn.Close()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub GridView_CellValueChanged( _
 ByVal sender As System.Object,  _
 ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs _
 ) Handles GridView.CellValueChanged
        '-----
        If mChkLoop = False Then Exit Sub
        '-----
        If e.Column.Name = "Roomcode" Then
            Dim mySeek As String = e.Value
            ShowRoomcode(mySeek)
        End If
        '-----
        If e.Column.Name = "Stcode" Then
            Dim mySeek As String = e.Value
            ShowStcode(mySeek)
        End If
        '-----
        If e.Column.Name = "Quan" Then
            ' Cut quantity is Quan times Stcut; for example, Quan 4 and Stcut 0.5 give Cutquan 2.
            Dim mystc, mystd, myAmount As Decimal
            mystc = CDec(GridView.GetFocusedRowCellValue("Stcut"))
            mystd = CDec(GridView.GetFocusedRowCellValue("Quan"))
            myAmount = mystd * mystc
            GridView.SetFocusedRowCellValue(GridView.Columns("Cutquan"), myAmount)
            CalAmount()
        End If
        '-----
        If e.Column.Name = "Cost" Then
            CalAmount()
        End If
    End Sub

    ''' <summary>
    ''' Recomputes Amount for the focused row only, as Quan times Cost, then copies the grid's
    ''' Amount footer total into TxtTotalall; for example, Quan 3 and Cost 12.5 give Amount 37.5.
    ''' </summary>
    Private Sub CalAmount()
        Try
            Dim myAmount, mystd, mycost, stcut As Decimal
            mystd = CDec(GridView.GetFocusedRowCellValue("Quan"))
            mycost = CDec(GridView.GetFocusedRowCellValue("Cost"))
            stcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
            myAmount = mystd * mycost
            GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), myAmount)
            GridView.UpdateTotalSummary()
            TxtTotalall.Value = CDec(Amount.SummaryItem.SummaryValue)
        Catch ex As Exception
            ' A blank (DBNull) cell makes CDec throw, which ends up here as a message box, and the
            ' row's Amount is left unchanged.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the focused row's Cost according to its Costtype code "1", "2" or "3", then refreshes
    ''' the footer total. A Costtype that is none of these leaves Cost unchanged.
    ''' </summary>
    Private Sub CalCost()
        Try
            Dim mySQL As New OleDbCommand
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim tmpCost As Decimal
            Dim quan, stcut, stdcost As Decimal
            ' Type "1" uses the item's standard cost times Stcut; for example, Stcut 2 and Stdcost
            ' 15 give 30. If the item is not found, Cost becomes 0.
            If GridView.GetFocusedRowCellValue("Costtype") = "1" Then
                tmpCost = 0
                '--ต้นทุน S.T. = ต้นทุน Std จาก Master
                Dim mystr As String
                mystr = "Select * From View_stcode" & " Where Stcode=?"
                Dim myDataR As OleDbDataReader
                With mySQL
                    .CommandType = CommandType.Text
                    .CommandText = mystr
                    .Connection = myConn
                    .Parameters.AddWithValue("?", GridView.GetFocusedRowCellValue("Stcode") & "")
                    myDataR = .ExecuteReader()
                End With
                myDataR.Read()
                If myDataR.HasRows Then
                    quan = CDec(GridView.GetFocusedRowCellValue("Quan"))
                    stcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
                    stdcost = CDec(myDataR("Stdcost"))
                    tmpCost = stcut * stdcost
                End If
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), tmpCost)
                '--
                myDataR.Close()
            End If
            If GridView.GetFocusedRowCellValue("Costtype") = "2" Then
                '--Calcost ต้นทุน ST = Amount/ Addquan จาก Stock In บน Grid--
                Dim mystr As String
                ' Type "2" takes a weighted average cost from receipts between myDatebegin and the
                ' document date. For example, receipts with amounts 100 and 200 for quantities 10
                ' and 20 give 300/30 = 10.
                mystr = "Select (Sum(Amount)/Sum(Addquan)) As Costs From View_recvst" & _
                " Where Days Between " & SeekDate(myDatebegin) & " And " & SeekDate(TxtDays.DateTime) & ""
                mystr = mystr & "And Stcode=?"

                Dim myDataR As OleDbDataReader
                With mySQL
                    .CommandType = CommandType.Text
                    .CommandText = mystr
                    .Connection = myConn
                    .Parameters.AddWithValue("?", GridView.GetFocusedRowCellValue("Stcode") & "")
                    myDataR = .ExecuteReader()
                End With
                myDataR.Read()

                If myDataR.HasRows Then
                    Try
                        stcut = CDec(GridView.GetFocusedRowCellValue("Stcut"))
                        ' The average is multiplied by Stcut; with the average 10 and Stcut 2,
                        ' Cost becomes 20. If there are no receipts, Costs is DBNull and the inner
                        ' Catch sets Cost to 0.
                        tmpCost = CDec(myDataR("Costs") * stcut)
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), tmpCost)
                    Catch
                        tmpCost = 0
                        GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), tmpCost)
                    End Try
                End If
                myDataR.Close()
            End If
            ' Type "3" always sets Cost to zero.
            If GridView.GetFocusedRowCellValue("Costtype") = "3" Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Cost"), 0.0)
            End If
            '-----------------------------------------------------------
            GridView.UpdateTotalSummary()
            ' Only the footer total is refreshed here. The row's Amount changes through CalAmount,
            ' which CellValueChanged calls when the Cost cell changes.
            TxtTotalall.Value = CDec(Amount.SummaryItem.SummaryValue)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


End Class
