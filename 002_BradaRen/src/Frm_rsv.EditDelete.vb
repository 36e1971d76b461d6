' Edits, deletes and prints one reservation document, chosen by the number in TxtDocno. The
' document has a header row in Rsvhead and child rows in Rsvdetail (rooms) and Receivemoney
' (payments), all keyed by Docno. Edit and delete reopen the shared connection myConn from
' myStrConn and check that the header exists. They then run their writes and the SaveLog call on
' one ReadCommitted transaction, so the tables are committed or rolled back together. Printing
' fills a DataSet from View_rsv and passes it, with company and amount-in-words variables, to a
' Stimulsoft report. Function keys on both DevExpress grids call the same routines.
Imports System.Data.OleDb

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views


Partial Public Class Frm_rsv
    Inherits System.Windows.Forms.Form

#Region "Method"
    ''' <summary>
    ''' Builds a SQL string literal body: concatenating with "" turns Nothing into an empty string,
    ''' and each single quote is doubled. For example, O'Neil becomes O''Neil, which the database
    ''' reads back as one literal.
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return CStr(value & "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Overwrites the header and fully replaces both child tables with what the form shows. It runs
    ''' only when mCanedit is set, a document number is entered and the user confirms.
    ''' </summary>
    Private Sub EditData()
        If (mCanedit = False) Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Dim mytrans As System.Data.OleDb.OleDbTransaction

        If (TxtDocno.Text.Length = 0) Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                ' The connection is closed if it was left open, then reopened with the current
                ' myStrConn, so each action starts on a fresh connection.
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The existence check runs before the transaction starts, so mytrans is still Nothing
            ' when it is given to this first command.
            mySql = "Select * From Rsvhead Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                myDr = .ExecuteReader
            End With
            ' Read is called before HasRows, but the decision depends only on HasRows: no matching
            ' Docno means nothing is updated.
            myDr.Read()
            If myDr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader must be closed before other commands run on the same OleDb connection,
            ' which is why it is closed before BeginTransaction.
            myDr.Close()
            mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Update  Rsvhead Set "
            mySql += "Days='" & CheckDate(CDate(TxtDays.DateTime)) & "',"
            mySql += "Times='" & SqlText(TxtTimes.Text) & "',"
            mySql += "Usercode='" & SqlText(mUsercode) & "',"
            mySql += "Userrsv='" & SqlText(TxtUserrsv.Text) & "',"
            ' Only the first character of the combo text is stored as the code. For example, a
            ' combo text of "1 - ..." stores '1'. Rsvpricetype and Rsvstatus follow the same rule.
            mySql += "Rsvtype='" & Mid(ComboRsvtype.Text, 1, 1) & "',"
            mySql += "Beginday='" & CheckDate(CDate(TxtBeginday.DateTime)) & "',"
            mySql += "Begintime='" & SqlText(TxtBegintime.Text) & "',"
            mySql += "Endday='" & CheckDate(CDate(TxtEndday.DateTime)) & "',"
            mySql += "Endtime='" & SqlText(TxtEndtime.Text) & "',"
            ' Numeric fields are concatenated unquoted, using the control's Value as text.
            mySql += "Totalnight=" & TxtTotalnight.Value & ","
            mySql += "Rsvcode='" & SqlText(TxtRsvcode.Text) & "',"
            mySql += "Rsvtitle='" & SqlText(TxtRsvtitle.Text) & "',"
            mySql += "Rsvname='" & SqlText(TxtRsvname.Text) & "',"
            mySql += "Rsvaddr1='" & SqlText(TxtRsvaddr1.Text) & "',"
            mySql += "Rsvaddr2='" & SqlText(TxtRsvaddr2.Text) & "',"
            mySql += "Rsvtel='" & SqlText(TxtRsvtel.Text) & "',"
            mySql += "Rsvfax='" & SqlText(TxtRsvfax.Text) & "',"
            mySql += "Rsvemail='" & SqlText(TxtRsvemail.Text) & "',"
            mySql += "Rsvpricetype='" & Mid(ComboRsvpricetype.Text, 1, 1) & "',"
            mySql += "Comments='" & SqlText(TxtComments.Text) & "',"
            ' These four totals come from form-level fields, not from controls.
            mySql += "Totalroomprice=" & mTotalroompriceAll & ","
            mySql += "Totalbfprice=" & mTotalbfpriceAll & ","
            mySql += "Totalroomamount=" & TxtTotalroomamount.Value & ","
            mySql += "Totalreducepercent=" & TxtTotalreducepercent.Value & ","
            mySql += "Totalreduce=" & TxtTotalreduce.Value & ","
            mySql += "Totalmoney=" & TxtTotalmoney.Value & ","
            mySql += "Totalrsv=" & TxtTotalrsv.Value & ","
            mySql += "Totalremain=" & TxtTotalremain.Value & ","
            mySql += "Rsvstatus='" & Mid(ComboRsvstatus.Text, 1, 1) & "',"
            mySql += "Totalroomcost=" & mTotalroomcostAll & ","
            mySql += "Totalbfcost=" & mTotalbfcostAll & " "
            mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "' "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            ' Existing room lines are deleted before the grid rows are inserted, so a reinserted
            ' line never meets an old copy of itself.
            mySql = "Delete From Rsvdetail  "
            mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            Dim mCnt As Integer
            ' Each pass reads the focused row and then moves focus down, so the loop walks every
            ' grid row in order from the first. Focus is left on the last row, which is why it is
            ' reset after commit.
            GridView.MoveFirst()
            For mCnt = 0 To GridView.RowCount - 1
                ' Rows with a blank Roomtypecode are skipped, such as an unfilled new-item row.
                ' Trim turns a missing cell into an empty string, so such rows count as blank.
                If Trim(GridView.GetFocusedRowCellValue("Roomtypecode")).Length > 0 Then
                    mySql = "Insert Into Rsvdetail(Docno,Roomtypecode,Roomtypedes,Roomquan,Roompricetype,ABF,"
                    mySql += " Roomprice,Roombfprice,Price,Night,Roomamount,Roomcost,Bfcost)"
                    mySql += " Values ('" & SqlText(TxtDocno.Text) & "',"
                    mySql = mySql & "'" & SqlText(GridView.GetFocusedRowCellValue("Roomtypecode")) & "',"
                    mySql = mySql & "'" & SqlText(GridView.GetFocusedRowCellValue("Roomtypedes")) & "',"
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Roomquan") & ","
                    mySql = mySql & "'" & Mid(GridView.GetFocusedRowCellValue("Roompricetype"), 1, 1) & "',"
                    mySql = mySql & "'" & Mid(GridView.GetFocusedRowCellValue("ABF"), 1, 1) & "',"
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Roomprice") & ","
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Roombfprice") & ","
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Price") & ","
                    ' Every line gets its Night value from the header's TxtTotalnight, not from
                    ' the grid.
                    mySql = mySql & "" & TxtTotalnight.Value & ","
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Roomamount") & ","
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Roomcost") & ","
                    mySql = mySql & "" & GridView.GetFocusedRowCellValue("Bfcost") & ")"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = mytrans
                        .ExecuteNonQuery()
                    End With
                End If
                GridView.MoveNext()
            Next
            ' Payments use the same delete-then-reinsert pattern as room lines.
            mySql = "Delete From Receivemoney "
            mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            GridViewPay.MoveFirst()
            For mCnt = 0 To GridViewPay.RowCount - 1
                ' Only payment rows with Paymoney greater than zero are saved. Rows with zero or a
                ' negative amount are dropped on every edit.
                If GridViewPay.GetFocusedRowCellValue("Paymoney") > 0 Then
                    mySql = "Insert Into Receivemoney(Docno,Receivetype,Item,Daypay,Timepay,Paytype, "
                    mySql += " Paypart,Accnumber,Accday,Paymoney,Userpay,Roundcode,Transdays )"
                    mySql = mySql & " Values ('" & SqlText(TxtDocno.Text) & "',"
                    mySql = mySql & "'" & Mid(GridViewPay.GetFocusedRowCellValue("Receivetype"), 1, 1) & "',"
                    mySql = mySql & "" & GridViewPay.GetFocusedRowCellValue("Item") & ","
                    ' Date cells pass through CheckDate, the same routine used for the header
                    ' dates.
                    mySql = mySql & "'" & CheckDate(GridViewPay.GetFocusedRowCellValue("Daypay")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Timepay")) & "',"
                    mySql = mySql & "'" & Mid(GridViewPay.GetFocusedRowCellValue("Paytype"), 1, 1) & "',"
                    mySql = mySql & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Paypart")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Accnumber")) & "',"
                    mySql = mySql & "'" & CheckDate(GridViewPay.GetFocusedRowCellValue("Accday")) & "',"
                    mySql = mySql & "" & GridViewPay.GetFocusedRowCellValue("Paymoney") & ","
                    mySql = mySql & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Userpay")) & "',"
                    mySql = mySql & "'" & SqlText(GridViewPay.GetFocusedRowCellValue("Roundcode")) & "',"
                    mySql = mySql & "'" & CheckDate(GridViewPay.GetFocusedRowCellValue("Transdays")) & "' )"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myConn
                        .Transaction = mytrans
                        .ExecuteNonQuery()
                    End With
                End If
                GridViewPay.MoveNext()
            Next
            ' The edit is logged with action "E" on the open transaction, before Commit.
            Call SaveLog("E", mytrans)
            mytrans.Commit()
            GridView.MoveFirst()
            GridViewPay.MoveFirst()
            ' The form is cleared after a successful edit only when myClearText is "Y".
            If myClearText = "Y" Then Call ClearText()
        Catch ex As Exception
            ' Any failure shows the message and tries a rollback. The empty inner Catch swallows
            ' the rollback's own error, for example when the failure happened before
            ' BeginTransaction and mytrans is still Nothing.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mytrans.Rollback()
            Catch : End Try
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' The form title returns to Add mode after every attempt, whether it succeeded or
            ' failed.
            Me.Text = SetMode(mFormtext, "Add")
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Control"
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    ''' <summary>
    ''' Removes the header, the room lines and the payments for TxtDocno in one transaction. It
    ''' needs mCandelete, a document number and the user's confirmation.
    ''' </summary>
    Private Sub DeleteData()
        If mCandelete = False Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim mySql As String
        Dim myDr As OleDbDataReader
        Dim mytrans As System.Data.OleDb.OleDbTransaction

        If (TxtDocno.Text.Length = 0) Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Unlike EditData, the transaction begins before the existence check, so the check's
            ' select runs inside it.
            mytrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)
            mySql = "Select * From Rsvhead Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            myDr.Close()
            ' The three deletes run in sequence on the same transaction, so a failure in any of
            ' them rolls back all three.
            mySql = "Delete From  Rsvhead "
            mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            mySql = "Delete From Rsvdetail "
            mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            mySql = "Delete From Receivemoney "
            mySql += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Transaction = mytrans
                .ExecuteNonQuery()
            End With
            ' The delete is logged as "D" before Commit, and the form is cleared only after Commit
            ' succeeds.
            Call SaveLog("D", mytrans)
            mytrans.Commit()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Try
                mytrans.Rollback()
            Catch : End Try
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Shows the reservation report for TxtDocno. It runs only when mCanprint is set.
    ''' </summary>
    Private Sub PrintData()
        If (mCanprint = False) Then Exit Sub
        Dim myCmd As New OleDbCommand
        Dim myAdapter As OleDbDataAdapter
        Dim myDS As DataSet
        Dim myReportName, myStr As String
        Dim myDr As OleDbDataReader
        Dim mytrans As System.Data.OleDb.OleDbTransaction
        Dim myReport As New Stimulsoft.Report.StiReport
        Dim mPerson As String = ""
        Dim mTotalmoney As Decimal = 0
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myStr = "Select * From View_rsv "
            myStr += "Where Docno='" & SqlText(TxtDocno.Text) & "'"
            myAdapter = New OleDbDataAdapter(myStr, myConn)
            myDS = New DataSet
            myAdapter.Fill(myDS, "View_rsv")
            ' When View_rsv has no row for this document, the routine closes the connection and
            ' exits without loading a report.
            If myDS.Tables("View_rsv").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' Totalmoney from the first view row is converted into the Thai and English
            ' amount-in-words variables.
            mTotalmoney = myDS.Tables("View_rsv").Rows(0).Item("Totalmoney")
            myStr = "Select * From Personcode "
            ' The reserving person's name is looked up by the code in TxtUserrsv. If no row
            ' matches, Rsvname stays an empty string.
            myStr += "Where Personcode='" & SqlText(TxtUserrsv.Text) & "'"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = myStr
                .Connection = myConn
                myDr = .ExecuteReader
            End With
            myDr.Read()
            If myDr.HasRows Then
                mPerson = myDr("Persontitle") & " " & myDr("Personname")
            End If
            myDr.Close()

            ' The report template Rep_rsv.mrt is loaded from myReportPath.
            myReportName = myReportPath & "\Rep_rsv.mrt"
            myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB

            myReport.Load(myReportName)
            ' The template is compiled before the variable assignments below.
            myReport.Compile()

            myReport("Companyname") = myCompanyName
            myReport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myReport("CompanyTel") = myCompanyTel
            myReport("CompanyFax") = myCompanyFax
            myReport("CompanyMail") = myCompanyEmail
            myReport("CompanyWeb") = myCompanyWeb

            myReport("Thaibaht") = ThaiBaht(mTotalmoney)
            myReport("Engbaht") = EngBaht(mTotalmoney)
            myReport("Rsvname") = mPerson
            myReport("Printname") = myUserName
            ' The DataSet is registered as the report's data source, so the View_rsv table name
            ' must match what the template expects.
            myReport.RegData(myDS)
            myReport.Show()
            ' The print is logged with action "P" after the viewer is shown.
            Call SaveLog("P", mytrans)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Seek"
    ''' <summary>
    ''' Opens the person search modally at a fixed position. The chosen code comes back through
    ''' myFormParameterStrA once the dialog closes and is copied into TxtUserrsv.
    ''' </summary>
    Private Sub BtnSeekPerson_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekPerson.Click
        Dim frmSub As New Frm_seekpersoncode
        frmSub.Location = New Point(159, 101)
        frmSub.ShowDialog(Me)
        TxtUserrsv.Text = myFormParameterStrA
        TxtUserrsv.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Keyboard shortcuts for the room grid: F2 save, F3 delete, F4 clear, F5 print, F6 report
    ''' design, F9 close form.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData()
        If e.KeyCode = Keys.F6 Then Call DesignReport()

        If e.KeyCode = Keys.F9 Then Me.Close()
        ' F12 toggles the mode shown in the title through SwitchMode.
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub

    ''' <summary>
    ''' The payment grid maps the same keys to the same actions as the room grid.
    ''' </summary>
    Private Sub GridViewPay_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPay.KeyDown
        If e.KeyCode = Keys.F2 Then Call SaveData()
        If e.KeyCode = Keys.F3 Then Call DeleteData()
        If e.KeyCode = Keys.F4 Then Call ClearText()
        If e.KeyCode = Keys.F5 Then Call PrintData()
        If e.KeyCode = Keys.F6 Then Call DesignReport()

        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
    End Sub

End Class
