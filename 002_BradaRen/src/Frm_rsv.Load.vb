' Runs a reservation entry form with one room grid and one payment grid, using a shared OleDb
' connection and module-level values such as the user code and check-in/check-out times. On load,
' the permission flags for this user and form are read first, then the form is reset to a blank
' "Add" document, and then any reservation passed in myFormParameterStrD is shown. ClearText
' rebuilds both grids by binding each one to an empty table whose schema comes from a query that
' matches no real document. Grid rows are added with a pattern of filling the new row, adding
' another, and then deleting the extra one. mChkLoop is False while grids or fields are refilled
' and True once each refill ends.
Imports System.Data.OleDb

Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form

#Region "Control Form"

    Private Sub Frm_rsv_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekcode, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekPerson, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnSeekAr, "ค้นหาข้อมูล")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnAddRoom, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveRoom, "ลบรายการ")
        ToolTip.SetToolTip(BtnAddPay, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemovePay, "ลบรายการ")
        ToolTip.SetToolTip(BtnAddRSV, "ชำระเงินจอง")
        ' The title is captured before any SetMode call, so later SetMode/SwitchMode calls always
        ' start from the bare title rather than from a title that already carries a mode.
        mFormtext = Me.Text
        ' Permissions must be read before ClearText so the toolstrip buttons are already disabled
        ' when the blank form appears.
        Call CleckPermission()
        Call ClearText()
        If Trim(myFormParameterStrD).Length > 0 Then
            Call ShowRSV(myFormParameterStrD)
        End If
    End Sub

    Private Sub Frm_rsv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' With KeyPreview on, Enter and Down move focus forward and Up moves it back ("+{Tab}"
            ' is Shift+Tab), so the form can be filled from the keyboard; the function keys mirror
            ' the toolstrip commands.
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
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    Private Sub Frm_rsv_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            ' KeyDown has already turned Enter into a Tab; marking the character handled stops the
            ' Enter key from reaching the focused control as well.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the Permission row for the current user and this form's Name into the mCan* flags and
    ''' disables the matching toolstrip buttons. If no row exists, the flags keep whatever values
    ''' they held before and every button stays enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim cmdPermission As New OleDbCommand
        Dim mFormName As String = Me.Name
        Dim mSql As String
        Dim mRsPerm As OleDbDataReader

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb uses positional "?" placeholders, so the two AddWithValue calls below must
            ' stay in this order; their "@" names are not used for matching.
            mSql = "Select * From Permission Where Personcode=? "
            mSql = mSql & "And Formname=?"
            With cmdPermission
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormName)
                mRsPerm = .ExecuteReader()
            End With
            mRsPerm.Read()
            If mRsPerm.HasRows Then
                mCanopen = mRsPerm("Canopen")
                mCanadd = mRsPerm("Canadd")
                mCanedit = mRsPerm("Canedit")
                mCandelete = mRsPerm("Candelete")
                mCanprint = mRsPerm("Canprint")
                mCandesign = mRsPerm("Candesign")
                ' Save remains enabled if either add or edit is allowed, because SaveData picks
                ' between the two by mode.
                If Not mCanadd And Not mCanedit Then ToolStripSave.Enabled = False
                If Not mCandelete Then ToolStripDel.Enabled = False
                If Not mCanprint Then ToolStripPrint.Enabled = False
                If Not mCandesign Then ToolStripDesign.Enabled = False
                If Not mCanopen Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Button on toolStrip"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub


#End Region

#Region "Clear Text on Form"

    ''' <summary>
    ''' Resets every header field, total and grid to a new-document state, then puts the form in
    ''' "Add" mode with the document number focused.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False

        Me.TxtDocno.Text = ""
        Me.TxtDays.DateTime = Date.Now
        Me.TxtTimes.Text = Timenow()
        mUsercode = myUserCode
        Me.TxtUserrsv.Text = myUserCode
        Me.ComboRsvtype.SelectedIndex = 0
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtBegintime.Text = myTimechkin
        Me.TxtTotalnight.Value = 1

        ' TxtBegintime has just been set to myTimechkin, so this comparison is false here and the
        ' else branch runs: with TotalNight 1 and today as the begin day, the end day becomes
        ' tomorrow.
        If TxtBegintime.Text < myTimechkin Then
            Me.TxtEndday.DateTime = DateAdd(DateInterval.Day, TxtTotalnight.Value - 1, TxtBeginday.DateTime)
        Else
            Me.TxtEndday.DateTime = DateAdd(DateInterval.Day, TxtTotalnight.Value, TxtBeginday.DateTime)
        End If
        Me.TxtEndtime.Text = myTimechkout
        Me.TxtRsvcode.Text = ""
        Me.TxtRsvtitle.Text = ""
        Me.TxtRsvname.Text = ""
        Me.TxtUserrsv.Text = ""
        Me.TxtRsvaddr1.Text = ""
        Me.TxtRsvaddr2.Text = ""
        Me.TxtRsvtel.Text = ""
        Me.TxtRsvfax.Text = ""
        Me.TxtRsvemail.Text = ""
        Me.ComboRsvpricetype.SelectedIndex = 0
        Me.TxtComments.Text = ""

        Me.TxtTotalroomamount.Value = 0
        Me.TxtTotalreducepercent.Value = 0
        Me.TxtTotalreduce.Value = 0
        Me.TxtTotalmoney.Value = 0
        Me.TxtTotalrsv.Value = 0
        Me.TxtTotalremain.Value = 0

        Me.ComboRsvstatus.SelectedIndex = 0

        mTotalroomcostAll = 0
        mTotalbfcostAll = 0
        mTotalroompriceAll = 0
        mTotalbfpriceAll = 0
        ' The labels mirror the just-zeroed totals so the summary display matches the edit fields.
        LabelTotalmoney.Text = TxtTotalmoney.Text
        LabelTotalrsv.Text = TxtTotalrsv.Text
        LabelTotalremain.Text = TxtTotalremain.Text

        ' Both grids are rebuilt here rather than only cleared, because each call rebinds its grid
        ' to a fresh empty table.
        Call SetTempDetail()
        Call SetTempReceive()

        TabControl.SelectedTab = TabPage1
        Me.Text = SetMode(mFormtext, "Add")
        ' "N" marks the document number as not produced by Rundoc; BtnAutorun sets it to "Y".
        mChkrundoc = "N"
        Me.TxtDocno.Focus()
        mChkLoop = True

    End Sub


#End Region

#Region "SetTempDetail"

    ''' <summary>
    ''' Binds the room grid to an empty RSVDetail table, using a Docno that no document has so that
    ''' only the schema comes back, and then adds ten rows with default values. myConn is replaced
    ''' by a new connection object here, so later users of the shared field get this instance.
    ''' </summary>
    Private Sub SetTempDetail()
        Dim mSql As String
        Dim i As Integer
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        mSql = "Select * From RSVDetail Where Docno='Blank'"
        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            da = New OleDbDataAdapter(mSql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "RSVDetail")
            GridControl.DataSource = ds.Tables("RSVDetail")
            myConn.Close()
            ' Ten blank room lines are added (0 To 9), each with price type "A", ABF "N" and zero
            ' amounts, and CalAmount runs after each row so the totals stay in step.
            For i = 0 To 9
                GridView.AddNewRow()
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomquan"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roompricetype"), "A")
                GridView.SetFocusedRowCellValue(GridView.Columns("ABF"), "N")
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Night"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), 0.0)
                GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), 0.0)
                Call CalAmount()
            Next
            GridView.MoveFirst()
            myConn.Close()


        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Builds the payment grid the same way from Receivemoney, giving each row the current date and
    ''' time, the current user and myTransdays.
    ''' </summary>
    Private Sub SetTempReceive()
        Dim mSql As String
        Dim i As Integer
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        mSql = "Select * From Receivemoney Where Docno='Blank'"
        Try
            myConn = New OleDbConnection(myStrConn)
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.Open()
            da = New OleDbDataAdapter(mSql, myConn)
            ds = New DataSet
            ds.Clear()
            da.Fill(ds, "Receivemoney")
            GridControlPay.DataSource = ds.Tables("Receivemoney")
            ' Two rows are added and then the focused last one is deleted, so the grid starts with
            ' one prefilled payment line as item 1.
            For i = 0 To 1
                GridViewPay.AddNewRow()
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Receivetype"), "1")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Item"), 1)
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Daypay"), Date.Now)
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Timepay"), Timenow)
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paytype"), "1")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accday"), Date.Now)
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paymoney"), 0.0)
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Userpay"), myUserCode)
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Roundcode"), "")
                GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Transdays"), myTransdays)
            Next
            GridViewPay.MoveLast()
            GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub
#End Region

#Region "GridView"
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        ' Turning KeyPreview off while a grid has focus stops the form's KeyDown from turning
        ' Enter and the arrow keys into Tab, so those keys go to the grid; LostFocus turns it back
        ' on.
        KeyPreview = False
    End Sub

    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub

    Private Sub BtnAddRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddRoom.Click
        mChkLoop = False
        ' The filled row is committed by the second AddNewRow, and the extra new row that call
        ' creates is then deleted, so the net effect is one added line with default values.
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Roomquan"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Roompricetype"), "A")
        GridView.SetFocusedRowCellValue(GridView.Columns("ABF"), "N")
        GridView.SetFocusedRowCellValue(GridView.Columns("Roomprice"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Roombfprice"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Price"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Night"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Roomamount"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Roomcost"), 0.0)
        GridView.SetFocusedRowCellValue(GridView.Columns("Bfcost"), 0.0)
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub BtnRemoveRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemoveRoom.Click
        ' The totals are recalculated after a delete so they no longer include the removed line.
        GridView.DeleteRow(GridView.FocusedRowHandle)
        Call CalAmount()
    End Sub
#End Region

#Region "GridViewPay"
    Private Sub GridViewPay_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.GotFocus
        KeyPreview = False
    End Sub

    Private Sub GridViewPay_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridViewPay.LostFocus
        KeyPreview = True
    End Sub
    Private Sub BtnAddPay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddPay.Click
        Dim mItem, mRowcount, i As Integer

        mChkLoop = False
        GridViewPay.AddNewRow()
        mItem = 1
        mRowcount = GridViewPay.RowCount
        ' Runs once for each row counted after the add. Each pass writes defaults into the focused
        ' row with Item set to the loop index as text, then commits it with the add/delete pair.
        ' For example, with RowCount 3 the passes write Item "1", "2" and "3" in turn.
        For i = mItem To mRowcount
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Receivetype"), "1")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Item"), CStr(i))
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Daypay"), Date.Now)
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Timepay"), Timenow)
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paytype"), "1")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paypart"), "")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accnumber"), "")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Accday"), Date.Now)
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Paymoney"), 0.0)
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Userpay"), myUserCode)
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Roundcode"), "")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns("Transdays"), myTransdays)
            GridViewPay.AddNewRow()
            GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
        Next
        mChkLoop = True
    End Sub

    Private Sub BtnRemovePay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRemovePay.Click
        GridViewPay.DeleteRow(GridViewPay.FocusedRowHandle)
        Call CalAmount()
    End Sub
#End Region

#Region "Command autocode and runcode"
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        ' The flag is set before Rundoc, so it reads "Y" even when Rundoc exits early because
        ' numbering is off.
        mChkrundoc = "Y"
        Call Rundoc()
        Me.Text = SetMode(mFormtext, "Add")
        ' Focusing TxtDocno means that leaving it afterwards fires TxtDocno_Leave, which looks up
        ' the generated number with ShowRSV.
        Me.TxtDocno.Focus()
    End Sub

    ''' <summary>
    ''' Builds the next reservation number from the first row of the Docno table: the
    ''' Reservationdocref prefix followed by RunDigit applied to Reservationdocrun + 1. A stored run
    ''' of 41 passes 42 to RunDigit. The counter is only read here; nothing in this method writes
    ''' the new value back.
    ''' </summary>
    Private Sub Rundoc()
        Dim cmdRun As New OleDbCommand
        Dim rsRun As OleDbDataReader
        Dim mSql As String


        ' When the setting is "N", automatic numbering is off and the document number is left as
        ' typed.
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSql = "Select * From Docno"
            With cmdRun
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                rsRun = .ExecuteReader()
            End With
            rsRun.Read()
            If rsRun.HasRows Then
                TxtDocno.Text = rsRun("Reservationdocref") & _
                RunDigit(rsRun("Reservationdocrun") + 1)
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtDocno_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDocno.Leave
        ' Any non-empty number, typed or generated, is looked up when focus leaves the field, and
        ' an empty field skips the lookup.
        If Me.TxtDocno.Text.Length > 0 Then
            Call ShowRSV(TxtDocno.Text)
        End If
    End Sub
#End Region

#Region "Command Save Data"
    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call SaveData()
    End Sub

    Private Sub SaveData()
        ' Saving needs at least one of the add or edit rights; with neither, F2 and the toolstrip
        ' Save do nothing.
        If Not (mCanadd) And Not (mCanedit) Then
            Exit Sub
        End If
        ' The mode is read back from the title text set by SetMode/SwitchMode: "A" inserts a new
        ' document, and any other mode edits the existing one.
        If ChkMode(Me.Text) = "A" Then
            Call AddData()

        Else
            Call EditData()
        End If
    End Sub


#End Region
End Class
