' Loads a reservation by document number into the form, keeps its night count, end date and money
' totals in step as the user edits, and opens the report designer for the current reservation.
' ShowRSV reads the Rsvhead row with a data reader, then fills the room detail grid and the
' payment grid from RSVdetail and Receivemoney by the same Docno. Date and night editors recompute
' on Leave: ChkNigth turns dates into nights and TxtTotalnight_Leave turns nights into an end
' date, both ending in ReCalAmount, while the money editors end in CalAmount. ShowRSV and
' DesignReport share the form-level connection myConn, and each closes and reopens it before use.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports Stimulsoft.Report

Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the header fields from the Rsvhead row matching SeekCode, then binds both grids;
    ''' mChkLoop is False while this runs and is set True after the Try, also after a caught error.
    ''' </summary>
    Private Sub ShowRSV(ByVal SeekCode As String)
        mChkLoop = False
        Dim mCmd As New OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mTable As String
        Dim mSQL As String
        Dim mReader As OleDbDataReader

        Try
            ' An empty code returns here, before any query, and so also skips the final mChkLoop =
            ' True.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            ' myConn is shared, so it is closed if open and reopened with myStrConn to start from
            ' a known state.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Rsvhead Where Docno=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' OleDb binds parameters by position to the ? marker, so the name given here is
                ' not what matches it.
                .Parameters.AddWithValue("@Docno", SeekCode)
                mReader = .ExecuteReader
            End With

            ' Read moves to the first matching row; if none exists HasRows is False and the form
            ' and grids are left as they were.
            mReader.Read()
            If mReader.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' A NULL in any of these columns not read through ToString fails the assignment
                ' and jumps to the Catch, leaving the later fields unfilled.
                Me.TxtDocno.Text = mReader!Docno
                Me.TxtDays.DateTime = mReader!Days
                Me.TxtTimes.Text = mReader!Times
                mUsercode = mReader!Usercode
                Me.TxtUserrsv.Text = mReader!Userrsv
                Me.ComboRsvtype.Text = mReader!Rsvtype
                Me.TxtBeginday.DateTime = mReader!Beginday
                Me.TxtBegintime.Text = mReader!Begintime
                Me.TxtEndday.DateTime = mReader!Endday
                Me.TxtEndtime.Text = mReader!Endtime
                Me.TxtTotalnight.Value = mReader!Totalnight
                Me.TxtRsvcode.Text = mReader("Rsvcode").ToString()
                Me.TxtRsvtitle.Text = mReader("Rsvtitle").ToString()
                Me.TxtRsvname.Text = mReader("Rsvname").ToString()
                Me.TxtRsvaddr1.Text = mReader("Rsvaddr1").ToString()
                Me.TxtRsvaddr2.Text = mReader("Rsvaddr2").ToString()
                Me.TxtRsvtel.Text = mReader("Rsvtel").ToString()
                Me.TxtRsvfax.Text = mReader("Rsvfax").ToString()
                Me.TxtRsvemail.Text = mReader("Rsvemail").ToString()
                Me.ComboRsvpricetype.Text = mReader("Rsvpricetype").ToString()
                Me.TxtComments.Text = mReader("Comments").ToString()
                Me.TxtTotalroomamount.Value = mReader!Totalroomamount
                Me.TxtTotalreducepercent.Value = mReader!Totalreducepercent
                Me.TxtTotalreduce.Value = mReader!Totalreduce
                Me.TxtTotalmoney.Value = mReader!Totalmoney
                Me.TxtTotalrsv.Value = mReader!Totalrsv
                Me.TxtTotalremain.Value = mReader!Totalremain
                ' The labels copy the editors' display text after the values are set, so they show
                ' the same formatting.
                Me.LabelTotalmoney.Text = Me.TxtTotalmoney.Text
                Me.LabelTotalrsv.Text = Me.TxtTotalrsv.Text
                Me.LabelTotalremain.Text = Me.TxtTotalremain.Text
                Me.ComboRsvstatus.Text = mReader!Rsvstatus
                ' The reader has to be closed before the adapters below run, since an OleDb
                ' connection serving an open reader cannot execute another command.
                mReader.Close()

                ' Rsvdetail
                mSQL = "Select * From  RSVdetail " & " Where Docno=?"
                ' Fill uses the already open connection and leaves it open; the grid binds to the
                ' resulting DataTable, so row edits land in that table.
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                mDataSet = New DataSet
                mAdapter.Fill(mDataSet, "RSVdetail")
                GridControl.DataSource = mDataSet.Tables("RSVdetail")
                mReader.Close()

                ' รายการชำระเงิน
                mSQL = "Select * From  Receivemoney " & " Where Docno=?"
                mAdapter = New OleDbDataAdapter(mSQL, myConn)
                mAdapter.SelectCommand.Parameters.AddWithValue("@Docno", SeekCode)
                mDataSet = New DataSet
                mAdapter.Fill(mDataSet, "Receivemoney")
                GridControlPay.DataSource = mDataSet.Tables("Receivemoney")
            End If

            mReader.Close()
        Catch ex As Exception
            ' On any failure the user sees the exception text and the shared connection is closed;
            ' fields filled before the failure stay on screen.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                   "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        mChkLoop = True
    End Sub

    ''' <summary>
    ''' Each totals editor runs CalAmount when focus leaves it, so the totals follow manual edits.
    ''' </summary>
    Private Sub TxtTotalroomamount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalroomamount.Leave
        CalAmount()
    End Sub

    Private Sub TxtTotalreducepercent_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreducepercent.Leave
        ' The discount amount is derived from the percent before recalculating, e.g. a room amount
        ' of 2000 at 10 percent gives a reduce of 200.
        Me.TxtTotalreduce.Value = (Me.TxtTotalroomamount.Value * Me.TxtTotalreducepercent.Value) / 100
        CalAmount()
    End Sub

    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalAmount()

    End Sub

    Private Sub TxtTotalmoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalmoney.Leave
        CalAmount()

    End Sub

    Private Sub TxtTotalrsv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalrsv.Leave
        CalAmount()

    End Sub


    ''' <summary>
    ''' Shows the person search modally at a fixed position, then reads myFormParameterStrA; a
    ''' non-empty value goes into the Userpay cell of the focused payment row.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit3.ButtonClick
        Dim SeekPerson As New BradaRen.Frm_seekpersoncode

        SeekPerson.Location = New Point(159, 101)
        SeekPerson.ShowDialog(Me)
        If myFormParameterStrA.Length > 0 Then
            Me.GridViewPay.SetFocusedRowCellValue(Me.GridViewPay.Columns("Userpay"), myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Walks the detail grid by moving the focused row, because the focused-row get and set calls
    ''' act only on that row. Rows with a room type get the first character of the chosen price
    ''' type, and focus returns to the first row before totals are recalculated.
    ''' </summary>
    Private Sub ComboRsvpricetype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboRsvpricetype.SelectedIndexChanged
        GridView.MoveFirst()
        For i As Integer = 0 To GridView.RowCount - 1

            If GridView.GetFocusedRowCellValue("Roomtypecode") <> "" Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Roompricetype"), Mid(Me.ComboRsvpricetype.Text, 1, 1))
            End If
            GridView.MoveNext()
        Next
        GridView.MoveFirst()
        CalAmount()
    End Sub
    ''' <summary>
    ''' Nights are the day difference from begin to end date, plus one when myTimechkin compares
    ''' greater than the begin time text, e.g. begin on the 1st and end on the 3rd gives 2, or 3 in
    ''' that early case.
    ''' </summary>
    Private Sub ChkNigth()
        Dim AMonth As Date = CDate(TxtBeginday.Text)
        Dim BMonth As Date = CDate(TxtEndday.Text)

        If myTimechkin > TxtBegintime.Text Then
            TxtTotalnight.Value = (DateDiff(DateInterval.Day, AMonth, BMonth)) + 1
            ' Only this branch clamps: begin on the 5th and end on the 2nd gives -3 + 1 = -2,
            ' which becomes 1.
            If Me.TxtTotalnight.Value < 0 Then Me.TxtTotalnight.Value = 1
        Else
            TxtTotalnight.Value = (DateDiff(DateInterval.Day, AMonth, BMonth))
        End If
        ReCalAmount()
    End Sub
    ''' <summary>
    ''' Works the other way from ChkNigth: the end date is the begin date plus the night count, one
    ''' day less in the early case, so 3 nights from the 1st end on the 3rd there and on the 4th
    ''' otherwise.
    ''' </summary>
    Private Sub TxtTotalnight_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalnight.Leave
        Dim mNight As Decimal
        mNight = TxtTotalnight.Value
        If myTimechkin > TxtBegintime.Text Then
            Me.TxtEndday.DateTime = DateAdd(DateInterval.Day, mNight - 1, TxtBeginday.DateTime)
        Else
            Me.TxtEndday.DateTime = DateAdd(DateInterval.Day, mNight, TxtBeginday.DateTime)
        End If

        ReCalAmount()
    End Sub

    Private Sub RepositoryItemComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox2.SelectedIndexChanged
        ' Sends an Enter keystroke and waits for it to be processed, so choosing an item in this
        ' grid combo acts as if Enter had been pressed.
        SendKeys.SendWait("{Enter}")
    End Sub

    Private Sub RepositoryItemComboBox5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepositoryItemComboBox5.SelectedIndexChanged
        SendKeys.SendWait("{Enter}")
    End Sub

    Private Sub TxtBeginday_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBeginday.Leave
        ChkNigth()
    End Sub

    Private Sub TxtEndday_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEndday.Leave
        ChkNigth()

    End Sub

    Private Sub Frm_rsv_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Clears the shared parameter myFormParameterStrD when the form closes.
        myFormParameterStrD = ""
    End Sub



    Private Sub TxtRsvcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRsvcode.Leave
        ' Only a non-empty customer code is passed to ShowArcode.
        If TxtRsvcode.Text.Length > 0 Then
            Me.ShowArcode(TxtRsvcode.Text)
        End If
    End Sub

    Private Sub BtnAddRSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddRSV.Click
        TabControl.SelectedTab = TabPage2
    End Sub


    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    Private Sub DesignReport()

        ' Does nothing unless mCandesign is True.
        If mCandesign = False Then
            Exit Sub
        End If
        Dim mCmd As New OleDbCommand
        Dim mAdapter As OleDbDataAdapter
        Dim mDataSet As DataSet
        Dim mReportPath As String
        Dim mReport As New Stimulsoft.Report.StiReport
        Dim mSQL As String
        Dim trans As OleDbTransaction
        Dim mCname As String = ""

        Try

            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With


            mSQL = "Select * From View_rsv Where Docno=?"
            mAdapter = New OleDbDataAdapter(mSQL, myConn)
            mAdapter.SelectCommand.Parameters.AddWithValue("@Docno", Me.TxtDocno.Text)
            mDataSet = New DataSet

            ' The View_rsv rows for the current TxtDocno become the report's registered data
            ' below.
            mAdapter.Fill(mDataSet, "View_rsv")

            mReportPath = myReportPath & "\Rep_rsv.mrt"

            mReport.ScriptLanguage = StiReportLanguageType.VB
            mReport.Load(mReportPath)
            ' Variables are assigned after Compile, and the data set is registered before Design
            ' opens the designer on it.
            mReport.Compile()
            mReport("Companyname") = myCompanyName
            mReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            mReport("CompanyTel") = myCompanyTel
            mReport("CompanyFax") = myCompanyFax
            mReport("CompanyMail") = myCompanyEmail
            mReport("CompanyWeb") = myCompanyWeb
            mReport("Thaibaht") = ""
            mReport("Engbaht") = ""
            mReport("Rsvname") = mCname
            mReport("Printname") = myUserName
            mReport.RegData(mDataSet)
            mReport.Design()

            ' SaveLog runs only when Design returns without an exception.
            SaveLog("S", trans)

        Catch ex As Exception

            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, _
                   "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            ' Restores the cursor and closes the shared connection whether or not the designer
            ' opened.
            Cursor.Current = Cursors.Default
            myConn.Close()

        End Try
    End Sub

End Class
