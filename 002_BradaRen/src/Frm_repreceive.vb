' A Windows form that builds nine receipt and night-audit reports from an OleDb database. It shows
' them through Stimulsoft .mrt templates, or opens those templates in the Stimulsoft designer. The
' checked radio button decides which template and which query are used. Each radio button's
' CheckedChanged handler shows only the date, code or combo inputs that report reads. PrintData
' (F5 or the Print item) queries, aggregates, sets the report variables and previews the report.
' DesignReport (F6 or the Design item) loads similar data and opens the designer. The permission
' flags read at load time gate both actions, and each action opens and closes the shared
' connection myConn on its own.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Stimulsoft.Report
Imports System.Math

Public Class Frm_repreceive
    ''' <summary>
    ''' These permission flags start as True, so when CleckPermission finds no Permission row for
    ''' the user and form, printing and designing stay allowed. mCanprint and mCandesign are tested
    ''' at the top of PrintData and DesignReport. That covers the F5 and F6 keys as well as the
    ''' toolbar items CleckPermission disables.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True
    ''' <summary>
    ''' Permissions are read before ClearText runs. So by the time the default layout appears, the
    ''' toolbar items are already enabled or disabled. The default layout is RadioButton1 with the
    ''' current date in both pickers.
    ''' </summary>
    Private Sub Frm_repreceive_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Form-wide keyboard handling. Enter and Down move focus forward by sending Tab, and Up moves
    ''' back with Shift+Tab. F4, F5, F6 and F9 run the same actions as the Clear, Print, Design and
    ''' Exit toolbar items.
    ''' </summary>
    Private Sub Frm_repreceive_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SendWait injects the keystroke and waits until it has been processed, so the focus
            ' move is finished before the handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Enter has already been turned into a Tab in KeyDown. Marking the Enter character handled
    ''' here stops it from also reaching the focused control as a key press.
    ''' </summary>
    Private Sub Frm_repreceive_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state: both date pickers are set to now, the code box is
    ''' emptied and hidden, and RadioButton1 is checked. Checking RadioButton1 raises its
    ''' CheckedChanged handler only when it was not already checked. That handler resets the labels
    ''' and both combos once more.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = False
        BtnSeek1.Visible = False
        ' Setting SelectedIndex to 0 needs the combo to hold at least one item, otherwise WinForms
        ' throws.
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        TxtCode.Text = "" : TxtCode.Visible = False
        RadioButton1.Checked = True
        RadioButton1.Focus()
        TxtCode.Focus()
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub
    ''' <summary>
    ''' Builds the report for the checked radio button and previews it. Each block fills a DataSet
    ''' under the table name its template expects and may compute extra totals in code. It then
    ''' loads and compiles the .mrt file from myReportPath, assigns the Companyname, Printname and
    ''' ShowCondition variables, registers the data and calls Show. The blocks are separate If
    ''' statements, so with one radio button checked only one block runs. Any exception ends in the
    ''' Catch message box, and Finally restores the cursor and closes the connection.
    ''' </summary>
    Private Sub PrintData()
        Dim mySelectQuery As String : Dim myReportName As String
        Dim mySQLCmd As OleDb.OleDbCommand
        Dim mySQLAdapter As OleDb.OleDbDataAdapter
        Dim mySQLAdapter1 As OleDb.OleDbDataAdapter
        Dim mySQLDs As DataSet
        Dim mySQLDs1 As DataSet
        Dim myTempQuery As String
        Dim Sumpaymoney As Decimal
        Dim i As Integer
        Dim j As Integer
        Dim myReader As OleDbDataReader
        Dim sumstprice As Decimal
        Dim myReportFile As String
        Dim mydate As Date
        Dim myRow As DataRow
        Dim mytotaltransdaymoney1 As Decimal
        Dim mytotaltransdaymoney2 As Decimal
        Dim mytotaltransdaymoney3 As Decimal
        Dim mytotaltransdaymoney4 As Decimal
        Dim mytotaltransdaymoney5 As Decimal
        Dim mypaymoney As Decimal
        Dim Rpt As StiReport
        Dim mypaytype As String
        Dim myNightdes As String
        Dim amount1 As Decimal
        Dim amount2 As Decimal
        Dim amount3 As Decimal
        Dim amount4 As Decimal
        Dim amount5 As Decimal
        Dim mydatebegin As Date
        Dim mysumstprice As Decimal
        Dim roomamount As Decimal
        Dim mydatebef As Date
        Dim sumpaymoneyy As Decimal
        Dim mymoneyrate As Decimal
        Dim mymontalpax As Decimal
        Dim mycountroom As Decimal
        Dim roomstprices As Decimal
        Dim roombfstprices As Decimal
        Dim roomperday As Decimal
        Dim paymoneyreserv As Decimal
        Dim roomquans As Decimal
        Dim GSalestlink As DataTable
        Dim roomstprices2 As Decimal
        Dim myConditionBeginDate As Decimal
        Dim myDateEvent As String
        Dim Hotel1Table As DataTable
        Dim myReportTable As DataTable
        Dim mytotalrow As Decimal
        Dim totsttotal As Decimal
        Dim totallbill As Decimal

        Try
            ' Leaving here still runs the Finally block. That block resets the cursor and closes
            ' the connection, even though no connection was opened in this call.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            Rpt = New StiReport
            mySQLCmd = New OleDb.OleDbCommand
            ' ADO.NET will not change the ConnectionString of an open connection, so the shared
            ' connection is closed first. It is then reopened fresh for this report.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Date-range receipts: every receipt whose Transdays falls between the two picked
            ' dates (Between includes both ends) and whose sale status is not 'C', ordered by
            ' document number.
            If RadioButton1.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybytransday.mrt"
                mySelectQuery = "SELECT View_receivemoney.*, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                ' SeekDate turns each DateTime into the date text that is written straight into
                ' the SQL. The dates are inlined, while the code filters in the later blocks go
                ' through ? parameters.
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                ' myTempQuery is only the readable condition line printed on the report as
                ' ShowCondition. It is built from the pickers' displayed text, not from the SQL.
                myTempQuery = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                myReportName = "View_receivemoney"
                ' Filling under the name View_receivemoney creates the DataTable that the
                ' template's data source binds to after RegData. The template and this name have
                ' to agree.
                mySQLAdapter.Fill(mySQLDs, myReportName)
                ' An empty result shows the no-data message and returns; the Finally block still
                ' closes the connection.
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                ' Splits the money received by Paytype code. Each row's Paymoney goes into one of
                ' five running totals for codes 1 to 5, and rows with any other code are left out.
                ' Trim lets padded codes still match. For rows (1, 500), (1, 250) and (3, 1000)
                ' the totals are 750, 0, 1000, 0 and 0. A DBNull Paymoney or Paytype cannot be
                ' converted to Decimal or String, so it raises an error that lands in the Catch
                ' block.
                mypaymoney = 0 : mypaytype = ""
                mytotaltransdaymoney1 = 0 : mytotaltransdaymoney2 = 0 : mytotaltransdaymoney3 = 0 : mytotaltransdaymoney4 = 0 : mytotaltransdaymoney5 = 0
                For i = 0 To mySQLDs.Tables(myReportName).Rows.Count - 1
                    mypaymoney = mySQLDs.Tables(myReportName).Rows(i)("Paymoney") : mypaytype = mySQLDs.Tables(myReportName).Rows(i)("Paytype")
                    If Trim(mypaytype) = "1" Then mytotaltransdaymoney1 = mytotaltransdaymoney1 + mypaymoney
                    If Trim(mypaytype) = "2" Then mytotaltransdaymoney2 = mytotaltransdaymoney2 + mypaymoney
                    If Trim(mypaytype) = "3" Then mytotaltransdaymoney3 = mytotaltransdaymoney3 + mypaymoney
                    If Trim(mypaytype) = "4" Then mytotaltransdaymoney4 = mytotaltransdaymoney4 + mypaymoney
                    If Trim(mypaytype) = "5" Then mytotaltransdaymoney5 = mytotaltransdaymoney5 + mypaymoney
                Next
                ' The template is loaded and compiled before the variables are assigned, so the
                ' values are written into the compiled report. The format ##,##0.00 gives
                ' thousands separators and two decimals, so 1234.5 is shown as 1,234.50.
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt("Paymoneytype1") = Format(mytotaltransdaymoney1, "##,##0.00")
                Rpt("Paymoneytype2") = Format(mytotaltransdaymoney2, "##,##0.00")
                Rpt("Paymoneytype3") = Format(mytotaltransdaymoney3, "##,##0.00")
                Rpt("Paymoneytype4") = Format(mytotaltransdaymoney4, "##,##0.00")
                Rpt("Paymoneytype5") = Format(mytotaltransdaymoney5, "##,##0.00")
                ' RegData hands the filled DataSet to the report before Show opens the preview.
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Same query and pay-type totals as the date-range report, narrowed to the Roundcode
            ' typed or looked up in TxtCode. OleDb binds ? placeholders by position and ignores
            ' the @ name given to AddWithValue, so parameters must be added in placeholder order.
            If RadioButton2.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybyroundcode.mrt"
                mySelectQuery = "SELECT View_receivemoney.*, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And Roundcode =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                ' Adds the chosen round code to the printed condition so the page shows which
                ' round it covers.
                myTempQuery = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสรอบ : " & TxtCode.Text & " "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Roundcode", TxtCode.Text)
                mySQLDs = New DataSet
                myReportName = "View_receivemoney"
                mySQLAdapter.Fill(mySQLDs, myReportName)
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                mypaymoney = 0 : mypaytype = ""
                mytotaltransdaymoney1 = 0 : mytotaltransdaymoney2 = 0 : mytotaltransdaymoney3 = 0 : mytotaltransdaymoney4 = 0 : mytotaltransdaymoney5 = 0
                For i = 0 To mySQLDs.Tables(myReportName).Rows.Count - 1
                    mypaymoney = mySQLDs.Tables(myReportName).Rows(i)("Paymoney") : mypaytype = mySQLDs.Tables(myReportName).Rows(i)("Paytype")
                    If Trim(mypaytype) = "1" Then mytotaltransdaymoney1 = mytotaltransdaymoney1 + mypaymoney
                    If Trim(mypaytype) = "2" Then mytotaltransdaymoney2 = mytotaltransdaymoney2 + mypaymoney
                    If Trim(mypaytype) = "3" Then mytotaltransdaymoney3 = mytotaltransdaymoney3 + mypaymoney
                    If Trim(mypaytype) = "4" Then mytotaltransdaymoney4 = mytotaltransdaymoney4 + mypaymoney
                    If Trim(mypaytype) = "5" Then mytotaltransdaymoney5 = mytotaltransdaymoney5 + mypaymoney
                Next
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt("Paymoneytype1") = Format(mytotaltransdaymoney1, "##,##0.00")
                Rpt("Paymoneytype2") = Format(mytotaltransdaymoney2, "##,##0.00")
                Rpt("Paymoneytype3") = Format(mytotaltransdaymoney3, "##,##0.00")
                Rpt("Paymoneytype4") = Format(mytotaltransdaymoney4, "##,##0.00")
                Rpt("Paymoneytype5") = Format(mytotaltransdaymoney5, "##,##0.00")
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Same as the round-code report, except that TxtCode is matched against Userpay.
            ' BtnSeek1 fills that box from the person lookup when this option is checked.
            If RadioButton3.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybyuserpay.mrt"
                mySelectQuery = "SELECT View_receivemoney.*, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Userpay =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myTempQuery = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผู้รับเงิน : " & TxtCode.Text & " "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Userpay", TxtCode.Text)
                mySQLDs = New DataSet
                myReportName = "View_receivemoney"
                mySQLAdapter.Fill(mySQLDs, myReportName)
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                mypaymoney = 0 : mypaytype = ""
                mytotaltransdaymoney1 = 0 : mytotaltransdaymoney2 = 0 : mytotaltransdaymoney3 = 0 : mytotaltransdaymoney4 = 0 : mytotaltransdaymoney5 = 0
                For i = 0 To mySQLDs.Tables(myReportName).Rows.Count - 1
                    mypaymoney = mySQLDs.Tables(myReportName).Rows(i)("Paymoney") : mypaytype = mySQLDs.Tables(myReportName).Rows(i)("Paytype")
                    If Trim(mypaytype) = "1" Then mytotaltransdaymoney1 = mytotaltransdaymoney1 + mypaymoney
                    If Trim(mypaytype) = "2" Then mytotaltransdaymoney2 = mytotaltransdaymoney2 + mypaymoney
                    If Trim(mypaytype) = "3" Then mytotaltransdaymoney3 = mytotaltransdaymoney3 + mypaymoney
                    If Trim(mypaytype) = "4" Then mytotaltransdaymoney4 = mytotaltransdaymoney4 + mypaymoney
                    If Trim(mypaytype) = "5" Then mytotaltransdaymoney5 = mytotaltransdaymoney5 + mypaymoney
                Next
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt("Paymoneytype1") = Format(mytotaltransdaymoney1, "##,##0.00")
                Rpt("Paymoneytype2") = Format(mytotaltransdaymoney2, "##,##0.00")
                Rpt("Paymoneytype3") = Format(mytotaltransdaymoney3, "##,##0.00")
                Rpt("Paymoneytype4") = Format(mytotaltransdaymoney4, "##,##0.00")
                Rpt("Paymoneytype5") = Format(mytotaltransdaymoney5, "##,##0.00")
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Receipts filtered by Receivetype. This block computes none of the five pay-type
            ' totals, so its template gets only the three common variables. Transdays and
            ' Receivetype are qualified with the view name here.
            If RadioButton4.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybyreceive.mrt"
                mySelectQuery = "SELECT View_receivemoney.*, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " View_receivemoney.Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  View_receivemoney.Receivetype =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myTempQuery = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " ประเภทการรับเงิน : " & ComboReceivetype.Text & " "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                ' Mid takes the first character of the combo's text as the code, so an item whose
                ' text begins with 2 binds '2'. Every list item must therefore begin with its
                ' one-character code.
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Receivetype", Mid(ComboReceivetype.Text, 1, 1))
                mySQLDs = New DataSet
                myReportName = "View_receivemoney"
                mySQLAdapter.Fill(mySQLDs, myReportName)
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Receipts filtered by a single Paytype chosen in ComboPaytype, again without the
            ' per-type totals.
            If RadioButton5.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybypaytype.mrt"
                mySelectQuery = "SELECT View_receivemoney.*, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Paytype =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myTempQuery = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " ชนิดการชำระ : " & ComboPaytype.Text & " "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                ' As with the receive-type combo, only the first character of the selected item's
                ' text is bound as the Paytype code.
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Paytype", Mid(ComboPaytype.Text, 1, 1))
                mySQLDs = New DataSet
                myReportName = "View_receivemoney"
                mySQLAdapter.Fill(mySQLDs, myReportName)
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Filters on Accday instead of Transdays and fixes Paytype to '3' in the SQL text. No
            ' parameter is needed, and this option hides the code box and both combos.
            If RadioButton6.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybychq.mrt"
                mySelectQuery = "SELECT View_receivemoney.*, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Accday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Paytype ='3' "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myTempQuery = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                myReportName = "View_receivemoney"
                mySQLAdapter.Fill(mySQLDs, myReportName)
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Daily summary for the begin date only, one row per Roundcode, Userpay and
            ' Personname. The five Sum(Paymoney) columns Pay1 to Pay5 all start out holding the
            ' same group total. They exist so the DataTable has those columns with a numeric type,
            ' and the loop below overwrites each one with the amount for its own pay type.
            If RadioButton7.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybytotaltransday.mrt"
                mySelectQuery = "SELECT View_receivemoney.Transdays,View_receivemoney.Roundcode,"
                mySelectQuery = mySelectQuery & "View_receivemoney.Userpay,View_receivemoney.Personname,"
                mySelectQuery = mySelectQuery & "Sum(View_receivemoney.Paymoney) As Pay1,Sum(View_receivemoney.Paymoney) As Pay2,"
                mySelectQuery = mySelectQuery & "Sum(View_receivemoney.Paymoney) As Pay3,Sum(View_receivemoney.Paymoney) As Pay4,"
                mySelectQuery = mySelectQuery & "Sum(View_receivemoney.Paymoney) As Pay5,Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & "WHERE Salehead.salestatus <> 'C' And Transdays =" & SeekDate(Txtdaybegin.DateTime) & " "
                mySelectQuery = mySelectQuery & "Group By View_receivemoney.Transdays,View_receivemoney.Roundcode, "
                mySelectQuery = mySelectQuery & "View_receivemoney.Userpay, View_receivemoney.Personname, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "Order By View_receivemoney.Roundcode"
                ' This block's table is named Receivemoney, unlike the earlier blocks. The lookup
                ' of Hotel1Table by that name below must use the same text.
                myReportName = "Receivemoney"
                myTempQuery = " ประจำวันที่ : " & Txtdaybegin.Text & ""
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                sumpaymoneyy = 0 : myDateEvent = "" : mypaytype = ""
                Hotel1Table = mySQLDs.Tables("Receivemoney")
                amount1 = 0 : amount2 = 0 : amount3 = 0 : amount4 = 0 : amount5 = 0
                ' For each group row, five more queries sum Paymoney for Paytype 1 to 5 with the
                ' same day, round and payer. An aggregate without Group By returns one row even
                ' when nothing matches, with a null sum, so the IsDBNull test is what leaves an
                ' amount at zero. A group with 800 in type 1 and 200 in type 2 ends with Pay1 800,
                ' Pay2 200 and the rest 0, instead of 1000 everywhere.
                For i = 0 To Hotel1Table.Rows.Count - 1
                    amount1 = 0 : amount2 = 0 : amount3 = 0 : amount4 = 0 : amount5 = 0
                    ' myDateEvent holds the row's Roundcode and mypaytype its Userpay. They are
                    ' added as the two ? parameters in that order.
                    myDateEvent = Hotel1Table.Rows(i)("Roundcode") : mypaytype = Hotel1Table.Rows(i)("Userpay")
                    For j = 1 To 5
                        mySelectQuery = "SELECT Sum(View_receivemoney.Paymoney) As Paymoneys "
                        mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                        mySelectQuery = mySelectQuery & "Where Salehead.salestatus <> 'C' And "
                        ' The loop counter j is concatenated into the SQL as the quoted code '1'
                        ' to '5'.
                        mySelectQuery = mySelectQuery & "Paytype='" & j & "' And Transdays=" & SeekDate(Txtdaybegin.DateTime) & " And Roundcode=? And "
                        mySelectQuery = mySelectQuery & "Userpay=? "
                        ' One OleDbCommand is reused for every lookup in this method, so its
                        ' parameters are cleared before each new pair is added.
                        With mySQLCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySelectQuery
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roundcode", myDateEvent)
                            .Parameters.AddWithValue("@Userpay", mypaytype)
                            myReader = .ExecuteReader
                        End With
                        myReader.Read()
                        If myReader.HasRows Then
                            If Not IsDBNull(myReader("Paymoneys")) Then
                                If j = 1 Then amount1 = myReader("Paymoneys")
                                If j = 2 Then amount2 = myReader("Paymoneys")
                                If j = 3 Then amount3 = myReader("Paymoneys")
                                If j = 4 Then amount4 = myReader("Paymoneys")
                                If j = 5 Then amount5 = myReader("Paymoneys")
                            End If
                        End If
                        ' The reader is closed before the reused command runs again on the next
                        ' pass.
                        myReader.Close()
                    Next
                    ' BeginEdit and EndEdit update the already-filled row in place. The same
                    ' table, with corrected pay-type columns, is what RegData later registers.
                    myRow = Hotel1Table.Rows(i)
                    With myRow
                        .BeginEdit()
                        .Item("Pay1") = amount1
                        .Item("Pay2") = amount2
                        .Item("Pay3") = amount3
                        .Item("Pay4") = amount4
                        .Item("Pay5") = amount5
                        .EndEdit()
                    End With
                Next
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt("Companyname") = myCompanyName
                Rpt("Printname") = myUserName
                Rpt("ShowCondition") = myTempQuery
                Rpt.RegData(mySQLDs)
                Rpt.Show()
            End If
            ' Night-audit detail for one date. The report gets one row per sale document whose
            ' stay, from Beginday to Endday, covers that date. The rows are built in code into a
            ' table shaped by an empty query and then registered with the template.
            If RadioButton8.Checked = True Then
                myReportFile = myReportPath & "\Rep_nightauditbydetail.mrt"
                mydate = Txtdaybegin.DateTime
                roomamount = 0 : totallbill = 0
                ' The Docno 'Blank' filter is used so that the result carries no data rows and
                ' only gives myReportTable its columns. Totalall is repeated under several aliases
                ' so Sumstprice, Amount, Paymoney, Totalmoney and Paymoneyold exist with a numeric
                ' type, ready to be filled.
                mySelectQuery = "SELECT Docno,Days,Roomcode,Artitle,Arname,Totalnight ,Roomprice, Roombfprice,Totalall As Sumstprice,"
                mySelectQuery = mySelectQuery & " Totalall As Amount,Totalall As Paymoney,Totalall As Totalmoney,Totalall As Paymoneyold "
                mySelectQuery = mySelectQuery & " From View_sale " & _
                " Where Docno ='Blank' "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, "View_sale")
                myReportTable = mySQLDs.Tables("View_sale")

                ' One row per non-'C' document whose stay covers the date, with its stay dates and
                ' night count. Roomprices is the summed Roomamount divided by Totalnight, which
                ' gives a per-night figure: 9000 over 3 nights is 3000. Roombfprices and
                ' Saleamounts are plain sums.
                mySelectQuery = "SELECT Docno,Artitle,Arname,Beginday,Endday,Totalnight,(Sum(Roomamount)/Totalnight) As Roomprices,"
                mySelectQuery = mySelectQuery & " Sum(Roombfprice) As Roombfprices,Sum(Saleamount) As Saleamounts "
                mySelectQuery = mySelectQuery & " FROM  View_sale "
                mySelectQuery = mySelectQuery & " WHERE (" & SeekDate(mydate) & " Between Beginday And Endday) "
                mySelectQuery = mySelectQuery & " And Salestatus<>'C' "
                mySelectQuery = mySelectQuery & " Group By Docno,Artitle,Arname,Beginday,Endday,Totalnight "
                mySelectQuery = mySelectQuery & " Order By Docno "
                mySQLAdapter1 = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs1 = New DataSet
                mySQLAdapter1.Fill(mySQLDs1, "View_sale")
                Hotel1Table = mySQLDs1.Tables("View_sale")
                For i = 0 To Hotel1Table.Rows.Count - 1
                    ' Each report row starts from NewRow on the empty table, and Days is set to
                    ' the date being audited.
                    myRow = myReportTable.NewRow
                    myRow.Item("Days") = mydate
                    myRow.Item("Docno") = Hotel1Table.Rows(i).Item("Docno")
                    ' Reads the document's rows ordered by Roomcode and keeps the first, so a
                    ' document with several rooms shows its lowest room code. A document with no
                    ' rows gets an empty code.
                    mySelectQuery = "SELECT * FROM View_sale "
                    mySelectQuery = mySelectQuery & " Where Docno =? "
                    mySelectQuery = mySelectQuery & " Order by Roomcode "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        myRow.Item("Roomcode") = myReader("Roomcode")
                    Else
                        myRow.Item("Roomcode") = ""
                    End If
                    myReader.Close()
                    myRow.Item("Artitle") = Hotel1Table.Rows(i).Item("Artitle")
                    myRow.Item("Arname") = Hotel1Table.Rows(i).Item("Arname")
                    myRow.Item("Totalnight") = Hotel1Table.Rows(i).Item("Totalnight")
                    ' When Totalnight equals the day count from Beginday to Endday, the Endday
                    ' itself gets no room or breakfast price. Any other day gets the per-night
                    ' price less the breakfast sum, for example 3000 minus 600 gives 2400. When
                    ' the counts differ, the per-night price is used whole. For example, Beginday
                    ' the 1st, Endday the 4th and Totalnight 3 match, so a report for the 4th
                    ' leaves both prices unset.
                    If Hotel1Table.Rows(i).Item("Totalnight") = DateDiff(DateInterval.Day, Hotel1Table.Rows(i).Item("Beginday"), Hotel1Table.Rows(i).Item("Endday")) Then
                        If mydate.Date <> (Hotel1Table.Rows(i).Item("Endday")) Then
                            If Not IsDBNull(Hotel1Table.Rows(i).Item("Roomprices")) Then
                                myRow.Item("Roomprice") = Hotel1Table.Rows(i).Item("Roomprices") - Hotel1Table.Rows(i).Item("Roombfprices")
                            Else
                                myRow.Item("Roomprice") = 0.0
                            End If
                            If Not IsDBNull(Hotel1Table.Rows(i).Item("Roombfprices")) Then
                                myRow.Item("Roombfprice") = Hotel1Table.Rows(i).Item("Roombfprices")
                            Else
                                myRow.Item("Roombfprice") = 0.0
                            End If
                        End If
                    Else
                        If Not IsDBNull(Hotel1Table.Rows(i).Item("Roomprices")) Then
                            myRow.Item("Roomprice") = Hotel1Table.Rows(i).Item("Roomprices")
                        Else
                            myRow.Item("Roomprice") = 0.0
                        End If
                        If Not IsDBNull(Hotel1Table.Rows(i).Item("Roombfprices")) Then
                            myRow.Item("Roombfprice") = Hotel1Table.Rows(i).Item("Roombfprices")
                        Else
                            myRow.Item("Roombfprice") = 0.0
                        End If
                    End If
                    ' The document's Salestlink charges dated on the audit day become Sumstprice.
                    ' A null sum or a missing row is written as 0.
                    mySelectQuery = "Select Sum(Sumstprice) As Sumstprices "
                    mySelectQuery = mySelectQuery & " From Salestlink Where Saleday = " & SeekDate(mydate) & " "
                    mySelectQuery = mySelectQuery & " And Docno =? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Sumstprices")) Then
                            myRow.Item("Sumstprice") = myReader("Sumstprices")
                        Else
                            myRow.Item("Sumstprice") = 0.0
                        End If
                    Else
                        myRow.Item("Sumstprice") = 0.0
                    End If
                    myReader.Close()
                    ' The document's summed Saleamount becomes Amount. Today's payments are
                    ' written to Paymoney and also kept in sumpaymoneyy for the balance below.
                    roomamount = Hotel1Table.Rows(i).Item("Saleamounts")
                    sumpaymoneyy = 0
                    mySelectQuery = "Select Sum(Paymoney) As Paymoneys "
                    mySelectQuery = mySelectQuery & " From Receivemoney Where Transdays =" & SeekDate(mydate) & " "
                    mySelectQuery = mySelectQuery & " And Docno =? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Paymoneys")) Then
                            myRow.Item("Paymoney") = myReader("Paymoneys")
                            sumpaymoneyy = myReader("Paymoneys")
                        Else
                            myRow.Item("Paymoney") = 0.0
                        End If
                    Else
                        myRow.Item("Paymoney") = 0.0
                    End If
                    myReader.Close()
                    sumpaymoney = 0
                    ' Earlier payments are those from Beginday up to the day before the audit
                    ' date. When the stay begins on the audit date this range runs backwards,
                    ' Between matches nothing and the sum stays 0.
                    mydatebef = DateAdd(DateInterval.Day, -1, mydate)
                    mySelectQuery = "Select Sum(Paymoney) As Paymoneys "
                    mySelectQuery = mySelectQuery & " From Receivemoney Where Transdays Between " & _
                    SeekDate(Hotel1Table.Rows(i).Item("Beginday")) & " And " & SeekDate(mydatebef) & " "
                    mySelectQuery = mySelectQuery & " And Docno =? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Paymoneys")) Then
                            sumpaymoney = myReader("Paymoneys")
                        End If
                    Else
                        sumpaymoney = 0
                    End If
                    myReader.Close()
                    ' Balance still owed after today: sale amount less earlier payments less
                    ' today's payments. With Amount 6000, earlier payments 2000 and today 1000,
                    ' Totalmoney is 3000.
                    totallbill = (roomamount - sumpaymoney) - sumpaymoneyy
                    myRow.Item("Amount") = roomamount
                    myRow.Item("Paymoneyold") = sumpaymoney
                    myRow.Item("Totalmoney") = totallbill
                    ' Rows.Add puts the finished row into myReportTable. That table belongs to
                    ' mySQLDs, the DataSet passed to RegData.
                    myReportTable.Rows.Add(myRow)
                Next
                totallbill = roomamount
                myTempQuery = " วันที่ : " & Txtdaybegin.Text & ""

                ' This check runs on the table built in the loop, so the no-data message appears
                ' only when no stay covers the chosen date.
                If mySQLDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                Else
                    Rpt.ScriptLanguage = StiReportLanguageType.VB
                    Rpt.Load(myReportFile)
                    Rpt.Compile()
                    Rpt("Companyname") = myCompanyName
                    Rpt("Printname") = myUserName
                    Rpt("ShowCondition") = myTempQuery
                    Rpt.RegData(mySQLDs)
                    Rpt.Show()
                End If
            End If
            ' Night-audit summary for one date, built as a fixed series of labelled rows. The rows
            ' cover room sale, reservations, breakfast, each income code, room statistics, each
            ' pay type and a grand total. Each row fills only the columns it needs and puts zero
            ' elsewhere, and the order in which rows are added is the printed order.
            If RadioButton9.Checked = True Then
                myReportFile = myReportPath & "\Rep_nightaudit.mrt"
                mydatebegin = Txtdaybegin.DateTime
                amount3 = 0 : amount2 = 0
                ' The same empty-query approach as the detail report: Docno 'Blank' gives the
                ' columns, and Totalall aliases give the numeric columns that the summary rows
                ' fill.
                mySelectQuery = "SELECT Arname As NightDes ,Roomamount ,Stamount,Totalall As Saleamount ,Totalall As Paymoney,"
                mySelectQuery = mySelectQuery & " Totalall As Totalmoney,Totalall As Roomcount,Totalall As Roombfamount,Totalall As Paymoneyold "
                mySelectQuery = mySelectQuery & " From View_sale " & _
                " Where Docno ='Blank' "
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, "View_sale")
                myReportTable = mySQLDs.Tables("View_sale")
                mytotalrow = 0
                ' Total guests for the day: Totalpax summed over every non-'C' sale whose stay
                ' covers the date. A null sum leaves mytotalrow at 0. It is printed later as the
                ' Total Guest row.
                mySelectQuery = "SELECT Sum(Totalpax) As Totalpaxs "
                mySelectQuery = mySelectQuery & " FROM  View_sale "
                mySelectQuery = mySelectQuery & " WHERE (" & SeekDate(mydatebegin) & " Between Beginday And Endday) "
                mySelectQuery = mySelectQuery & " And Salestatus<>'C' "
                With mySQLCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelectQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows Then
                    If Not IsDBNull(myReader("Totalpaxs")) Then
                        mytotalrow = myReader("Totalpaxs")
                    End If
                Else
                    mytotalrow = 0
                End If
                myReader.Close()
                ' Running totals for the loop below. roomstprices2 and roombfstprices gather room
                ' and breakfast prices, amount4 charges, amount5 earlier payments, amount1 today's
                ' payments, amount3 sales and mycountroom rooms.
                totsttotal = 0 : sumpaymoney = 0 : roomstprices2 = 0 : roomstprices = 0 : amount4 = 0 : amount1 = 0 : roombfstprices = 0
                amount5 = 0 : mycountroom = 0
                ' mydatebef, the day before the audit date, is the end of the range of earlier
                ' payments.
                mydatebef = DateAdd(DateInterval.Day, -1, mydatebegin)
                ' Per-document aggregates for stays covering the date. Count(Roomcode) gives the
                ' number of rooms, and Roomprice is summed rather than divided by the nights as in
                ' the detail report.
                mySelectQuery = "SELECT Docno,Beginday,Endday,Totalnight,Sum(Roomprice)As Roomprices,Count(Roomcode) As Roomcodes,"
                mySelectQuery = mySelectQuery & " Sum(Roombfprice) As Roombfprices,Sum(Saleamount) As Saleamounts "
                mySelectQuery = mySelectQuery & " FROM  View_sale "
                mySelectQuery = mySelectQuery & " WHERE (" & SeekDate(mydatebegin) & " Between Beginday And Endday) "
                mySelectQuery = mySelectQuery & " And Salestatus<>'C' "
                mySelectQuery = mySelectQuery & " Group By Docno,Beginday,Endday,Totalnight "
                mySelectQuery = mySelectQuery & " Order By Docno "
                mySQLAdapter1 = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs1 = New DataSet
                mySQLAdapter1.Fill(mySQLDs1, "View_sale")
                Hotel1Table = mySQLDs1.Tables("View_sale")
                For i = 0 To Hotel1Table.Rows.Count - 1
                    ' Same night-count rule as the detail report: when Totalnight matches the
                    ' Beginday to Endday difference and the audit date is the Endday, the document
                    ' adds nothing to the room and breakfast totals. Otherwise its Roomprices and
                    ' Roombfprices are both added whole, and breakfast is not subtracted here.
                    If (Hotel1Table.Rows(i).Item("Totalnight")) = DateDiff(DateInterval.Day, Hotel1Table.Rows(i).Item("Beginday"), Hotel1Table.Rows(i).Item("Endday")) Then
                        If mydatebegin.Date <> (Hotel1Table.Rows(i).Item("Endday")) Then
                            If Not IsDBNull(Hotel1Table.Rows(i).Item("Roomprices")) Then
                                roomstprices2 = roomstprices2 + Hotel1Table.Rows(i).Item("Roomprices")
                            End If
                            If Not IsDBNull(Hotel1Table.Rows(i).Item("Roombfprices")) Then
                                roombfstprices = roombfstprices + Hotel1Table.Rows(i).Item("Roombfprices")
                            End If
                        End If
                    Else
                        If Not IsDBNull(Hotel1Table.Rows(i).Item("Roomprices")) Then
                            roomstprices2 = roomstprices2 + Hotel1Table.Rows(i).Item("Roomprices")
                        End If
                        If Not IsDBNull(Hotel1Table.Rows(i).Item("Roombfprices")) Then
                            roombfstprices = roombfstprices + Hotel1Table.Rows(i).Item("Roombfprices")
                        End If
                    End If
                    ' Occupied rooms are counted for every document in the result, including one
                    ' whose Endday is the audit date.
                    mycountroom = mycountroom + Hotel1Table.Rows(i).Item("Roomcodes")
                    mySelectQuery = "Select Sum(Sumstprice) As Sumstprices "
                    mySelectQuery = mySelectQuery & " From Salestlink Where Saleday = " & SeekDate(mydatebegin) & " "
                    mySelectQuery = mySelectQuery & " And Docno =? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Sumstprices")) Then
                            ' amount4 gathers the day's Salestlink charges across all the
                            ' documents.
                            amount4 = amount4 + myReader("Sumstprices")
                        End If
                    End If
                    myReader.Close()
                    mySelectQuery = "Select Sum(Paymoney) As Paymoneys "
                    mySelectQuery = mySelectQuery & " From Receivemoney Where Transdays Between " & _
                    SeekDate(Hotel1Table.Rows(i).Item("Beginday")) & " And " & SeekDate(mydatebef) & " "
                    mySelectQuery = mySelectQuery & " And Docno =? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Paymoneys")) Then
                            ' amount5 gathers payments made from each stay's Beginday up to the
                            ' day before the audit date.
                            amount5 = amount5 + myReader("Paymoneys")
                        End If
                    Else
                        amount5 = 0
                    End If
                    myReader.Close()
                    ' amount3 is the running sale total over the documents, and roomstprices
                    ' copies it for the Saleamount column.
                    amount3 = amount3 + Hotel1Table.Rows(i).Item("Saleamounts")
                    roomstprices = amount3
                    mySelectQuery = "Select Sum(Paymoney) As Paymoneys "
                    mySelectQuery = mySelectQuery & " From Receivemoney Where Transdays = " & SeekDate(mydatebegin) & " "
                    mySelectQuery = mySelectQuery & " And Docno =? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Docno", Hotel1Table.Rows(i).Item("Docno"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Paymoneys")) Then
                            ' amount1 gathers the payments received on the audit date itself.
                            amount1 = amount1 + myReader("Paymoneys")
                        End If
                    End If
                    myReader.Close()
                    'amount2 = total amount
                    amount2 = (amount3 - amount5) - amount1
                Next
                ' amount2 is recomputed from the running totals on every pass. After the last
                ' document it is total sales less earlier payments less today's payments, for
                ' example 20000 − 5000 − 3000 = 12000. This first row carries all the room-sale
                ' totals.
                myRow = myReportTable.NewRow
                myRow.Item("NightDes") = "Room Revenue [Room-Sale]"
                myRow.Item("Roomcount") = mycountroom
                myRow.Item("Roomamount") = roomstprices2
                myRow.Item("Roombfamount") = roombfstprices
                myRow.Item("Stamount") = amount4
                myRow.Item("Paymoneyold") = amount5
                myRow.Item("Saleamount") = roomstprices
                myRow.Item("Paymoney") = amount1
                myRow.Item("Totalmoney") = amount2
                myReportTable.Rows.Add(myRow)

                ' amount5 is set back to 0 here so the reservation row shows no earlier payment.
                roomperday = 0 : mymontalpax = 0 : paymoneyreserv = 0 : roomquans = 0 : amount5 = 0
                ' Reservations for the audit day with Rsvstatus 'R'. The summed Roomamount becomes
                ' the reservation sale and the summed Roomquan the room count, and each stays 0
                ' when its sum is null.
                mySelectQuery = "SELECT Sum(Roomamount) As Roomperdays,Sum(Roomquan)  As Roomquans FROM  View_rsv "
                mySelectQuery = mySelectQuery & " WHERE Days =" & SeekDate(mydatebegin) & " "
                mySelectQuery = mySelectQuery & " And Rsvstatus='R' "
                With mySQLCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelectQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows Then
                    If Not IsDBNull(myReader("Roomperdays")) Then
                        roomperday = myReader("Roomperdays")
                    End If
                    If Not IsDBNull(myReader("Roomquans")) Then
                        roomquans = myReader("Roomquans")
                    End If
                End If
                myReader.Close()
                mySelectQuery = "Select Sum(Paymoney) As Paymoneys "
                ' Payments on the audit date with Receivetype '1' are counted as the reservation
                ' payments. The row's Totalmoney is sale minus that amount, so 5000 − 2000 gives
                ' 3000.
                mySelectQuery = mySelectQuery & " From Receivemoney Where Transdays =" & SeekDate(mydatebegin) & " And Receivetype='1' "
                With mySQLCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelectQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows Then
                    If Not IsDBNull(myReader("Paymoneys")) Then
                        paymoneyreserv = myReader("Paymoneys")
                    End If
                End If
                myReader.Close()
                myRow = myReportTable.NewRow
                myRow.Item("NightDes") = "                           [Room-Reservation]"
                myRow.Item("Roomcount") = roomquans
                myRow.Item("Roomamount") = 0.0
                myRow.Item("Roombfamount") = 0.0
                myRow.Item("Stamount") = 0.0
                myRow.Item("Saleamount") = roomperday
                myRow.Item("Paymoneyold") = amount5
                myRow.Item("Paymoney") = paymoneyreserv
                myRow.Item("Totalmoney") = (roomperday - paymoneyreserv)
                myReportTable.Rows.Add(myRow)

                myRow = myReportTable.NewRow
                ' The breakfast row carries only the summed Roombfprices from the loop, in
                ' Totalmoney.
                myRow.Item("NightDes") = "รายได้ค่า ABF"
                myRow.Item("Roomcount") = 0.0
                myRow.Item("Roomamount") = 0.0
                myRow.Item("Roombfamount") = 0.0
                myRow.Item("Stamount") = 0.0
                myRow.Item("Saleamount") = 0.0
                myRow.Item("Paymoneyold") = 0.0
                myRow.Item("Paymoney") = 0.0
                myRow.Item("Totalmoney") = roombfstprices
                myReportTable.Rows.Add(myRow)


                sumstprice = 0 : myNightdes = "" : mymoneyrate = 0
                ' One row per income code with that code's summed Salestlink charges for the day,
                ' ordered by code. The description for each code is read from the Incomecode
                ' table.
                mySelectQuery = "Select Incomecode,Sum(Sumstprice) As Sumstprices "
                mySelectQuery = mySelectQuery & " From Salestlink Where Saleday =" & SeekDate(mydatebegin) & " "
                mySelectQuery = mySelectQuery & " Group By Incomecode "
                mySelectQuery = mySelectQuery & " Order By Incomecode "
                mySQLAdapter1 = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs1 = New DataSet
                mySQLAdapter1.Fill(mySQLDs1, "Salestlink")
                GSalestlink = mySQLDs1.Tables("Salestlink")
                For i = 0 To GSalestlink.Rows.Count - 1
                    mySelectQuery = "Select *  From Incomecode Where Incomecode=? "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Incomecode", GSalestlink.Rows(i).Item("Incomecode"))
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        myNightdes = myReader("Incomedes")
                    End If
                    myReader.Close()
                    If Not IsDBNull(GSalestlink.Rows(i).Item("Sumstprices")) Then
                        sumstprice = GSalestlink.Rows(i).Item("Sumstprices")
                    End If
                    myRow = myReportTable.NewRow
                    ' Leading spaces indent the description under the heading row above it in the
                    ' printed list. The reservation and statistics rows use the same padding.
                    myRow.Item("NightDes") = "                           " & myNightdes
                    myRow.Item("Roomcount") = 0.0
                    myRow.Item("Roomamount") = 0.0
                    myRow.Item("Roombfamount") = 0.0
                    myRow.Item("Stamount") = 0.0
                    myRow.Item("Saleamount") = 0.0
                    myRow.Item("Paymoneyold") = 0.0
                    myRow.Item("Paymoney") = 0.0
                    myRow.Item("Totalmoney") = sumstprice
                    myReportTable.Rows.Add(myRow)
                Next
                ' The total number of rooms in the Roomcode table fills the Total Room row.
                ' mymoneyrate keeps that count as the divisor for occupancy.
                mySelectQuery = "Select Count(Roomcode) As Roomcount From Roomcode "
                With mySQLCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySelectQuery
                    .Connection = myConn
                    .Parameters.Clear()
                    myReader = .ExecuteReader
                End With
                myReader.Read()
                If myReader.HasRows Then
                    myRow = myReportTable.NewRow
                    myRow.Item("NightDes") = "Room Statistic  [Total Room]"
                    myRow.Item("Roomcount") = 0.0
                    myRow.Item("Roomamount") = 0.0
                    myRow.Item("Roombfamount") = 0.0
                    myRow.Item("Stamount") = 0.0
                    myRow.Item("Saleamount") = 0.0
                    myRow.Item("Paymoneyold") = 0.0
                    myRow.Item("Paymoney") = 0.0
                    myRow.Item("Totalmoney") = myReader("Roomcount")
                    mymoneyrate = myReader("Roomcount")
                    myReportTable.Rows.Add(myRow)
                End If
                myReader.Close()
                myRow = myReportTable.NewRow
                ' Occupied rooms here are mycountroom, the rooms counted from sale documents whose
                ' stay covers the audit date.
                myRow.Item("NightDes") = "                           [Room Occuplied]"
                myRow.Item("Roomcount") = 0.0
                myRow.Item("Roomamount") = 0.0
                myRow.Item("Roombfamount") = 0.0
                myRow.Item("Stamount") = 0.0
                myRow.Item("Saleamount") = 0.0
                myRow.Item("Paymoneyold") = 0.0
                myRow.Item("Paymoney") = 0.0
                myRow.Item("Totalmoney") = mycountroom
                myReportTable.Rows.Add(myRow)

                myRow = myReportTable.NewRow
                myRow.Item("NightDes") = "                           [Total Guest]"
                myRow.Item("Roomcount") = 0.0
                myRow.Item("Roomamount") = 0.0
                myRow.Item("Roombfamount") = 0.0
                myRow.Item("Stamount") = 0.0
                myRow.Item("Saleamount") = 0.0
                myRow.Item("Paymoneyold") = 0.0
                myRow.Item("Paymoney") = 0.0
                myRow.Item("Totalmoney") = mytotalrow
                myReportTable.Rows.Add(myRow)

                myRow = myReportTable.NewRow
                myRow.Item("NightDes") = "                           [Room Occpancy(%)]"
                myRow.Item("Roomcount") = 0.0
                myRow.Item("Roomamount") = 0.0
                myRow.Item("Roombfamount") = 0.0
                myRow.Item("Stamount") = 0.0
                myRow.Item("Saleamount") = 0.0
                myRow.Item("Paymoneyold") = 0.0
                myRow.Item("Paymoney") = 0.0
                ' Occupancy is occupied rooms over total rooms times 100, so 30 of 50 gives 60.
                ' With no rooms in Roomcode the row shows 0 instead of dividing by zero.
                If (mymoneyrate <> 0) Then
                    myRow.Item("Totalmoney") = (mycountroom / mymoneyrate) * 100
                Else
                    myRow.Item("Totalmoney") = 0.0
                End If
                myReportTable.Rows.Add(myRow)

                myRow = myReportTable.NewRow
                myRow.Item("NightDes") = "                           [Average Room Rate]"
                myRow.Item("Roomcount") = 0.0
                myRow.Item("Roomamount") = 0.0
                myRow.Item("Roombfamount") = 0.0
                myRow.Item("Stamount") = 0.0
                myRow.Item("Saleamount") = 0.0
                myRow.Item("Paymoneyold") = 0.0
                myRow.Item("Paymoney") = 0.0
                ' Average room rate divides the room revenue roomstprices2 by the occupied rooms,
                ' so 45000 over 30 gives 1500. It is 0 when no room is occupied.
                If (mycountroom <> 0) Then
                    myRow.Item("Totalmoney") = (roomstprices2 / mycountroom)
                Else
                    myRow.Item("Totalmoney") = 0.0
                End If
                myReportTable.Rows.Add(myRow)

                ' Payments on the audit date for Paytype 1 to 6. Codes 1 to 5 each get a labelled
                ' row, and the sixth pass writes the grand-total row instead. Code 6 amounts are
                ' still added into mysumstprice, so cash 1000, card 500 and code 6 200 give a
                ' total of 1700. mysumstprice is a local and starts at 0 on every call.
                For j = 1 To 6
                    myConditionBeginDate = 0
                    mySelectQuery = "SELECT Sum(Paymoney) As Paymoneys "
                    mySelectQuery = mySelectQuery & "FROM Receivemoney  Where Paytype='" & j & "' "
                    mySelectQuery = mySelectQuery & "And Transdays=" & SeekDate(mydatebegin) & " "
                    With mySQLCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySelectQuery
                        .Connection = myConn
                        .Parameters.Clear()
                        myReader = .ExecuteReader
                    End With
                    myReader.Read()
                    If myReader.HasRows Then
                        If Not IsDBNull(myReader("Paymoneys")) Then
                            myConditionBeginDate = myReader("Paymoneys")
                        End If
                    End If
                    myReader.Close()
                    mysumstprice = mysumstprice + myConditionBeginDate

                    If j < 6 Then
                        myRow = myReportTable.NewRow
                        ' Each of codes 1 to 5 gets a fixed Thai caption, in the same code order
                        ' used by the Paymoneytype totals of the receipt reports.
                        If j = 1 Then myRow.Item("NightDes") = "เงินสด"
                        If j = 2 Then myRow.Item("NightDes") = "บัตรเครดิต"
                        If j = 3 Then myRow.Item("NightDes") = "เช็ค"
                        If j = 4 Then myRow.Item("NightDes") = "เงินโอน"
                        If j = 5 Then myRow.Item("NightDes") = "อื่นๆ"
                        myRow.Item("Roomcount") = 0.0
                        myRow.Item("Roomamount") = 0.0
                        myRow.Item("Roombfamount") = 0.0
                        myRow.Item("Stamount") = 0.0
                        myRow.Item("Saleamount") = 0.0
                        myRow.Item("Paymoneyold") = 0.0
                        myRow.Item("Paymoney") = 0.0
                        myRow.Item("Totalmoney") = myConditionBeginDate
                        myReportTable.Rows.Add(myRow)
                    Else
                        myRow = myReportTable.NewRow
                        myRow.Item("NightDes") = "รวมรับเงินทั้งสิ้น"
                        myRow.Item("Roomcount") = 0.0
                        myRow.Item("Roomamount") = 0.0
                        myRow.Item("Roombfamount") = 0.0
                        myRow.Item("Stamount") = 0.0
                        myRow.Item("Saleamount") = 0.0
                        myRow.Item("Paymoneyold") = 0.0
                        myRow.Item("Paymoney") = 0.0
                        myRow.Item("Totalmoney") = mysumstprice
                        myReportTable.Rows.Add(myRow)
                    End If
                Next

                myTempQuery = " วันที่: " & Txtdaybegin.Text & ""

                ' The summary report then follows the common template steps: load, compile, set
                ' the three variables, register the DataSet and preview.
                If mySQLDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                Else
                    Rpt.ScriptLanguage = StiReportLanguageType.VB
                    Rpt.Load(myReportFile)
                    Rpt.Compile()
                    Rpt("Companyname") = myCompanyName
                    Rpt("Printname") = myUserName
                    Rpt("ShowCondition") = myTempQuery
                    Rpt.RegData(mySQLDs)
                    Rpt.Show()
                End If
            End If
        Catch ex As Exception
            ' Any failure in a query, a value conversion or the report load ends here with a Thai
            ' message prefixed to the exception text, and no report is shown.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on the template for the checked report. It fills a DataSet
    ''' with a query close to PrintData's, so the designer's data dictionary has matching table and
    ''' column names. Unlike PrintData it sets none of the Companyname, Printname or ShowCondition
    ''' variables. It stops on an empty result only for the daily summary.
    ''' </summary>
    Private Sub DesignReport()
        Dim mySelectQuery As String
        Dim mySQLCmd As OleDb.OleDbCommand
        Dim mySQLAdapter As OleDb.OleDbDataAdapter
        Dim mySQLDs As DataSet
        Dim myReportFile As String
        Dim myReportName As String
        Dim Rpt As StiReport
        Dim myTempQuery As String
        Dim mytotaltransdaymoney As Decimal
        Dim i As Integer
        Dim j As Integer
        Dim myReader As OleDbDataReader
        Dim amount1 As Decimal
        Dim amount2 As Decimal
        Dim amount3 As Decimal
        Dim amount4 As Decimal
        Dim amount5 As Decimal
        Dim myRow As DataRow
        Dim Hotel1Table As DataTable
        Dim mypaytype As String
        ' Checked before the connection opens, so a user without design rights returns at once,
        ' whether the call came from F6 or the toolbar.
        If mCandesign = False Then Exit Sub
        Rpt = New StiReport
        mySQLCmd = New OleDb.OleDbCommand
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybytransday.mrt"
                ' Select * over the join returns every column of both the view and Salehead. That
                ' is a wider column set than the one the print path registers.
                mySelectQuery = "Select * From View_receivemoney "
                mySelectQuery = mySelectQuery & " INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myReportName = "View_receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            If RadioButton2.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybyroundcode.mrt"
                mySelectQuery = "Select * From View_receivemoney "
                mySelectQuery = mySelectQuery & " INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And Roundcode =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myReportName = "View_receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Roundcode", TxtCode.Text)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            If RadioButton3.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybyuserpay.mrt"
                mySelectQuery = "Select * From View_receivemoney "
                mySelectQuery = mySelectQuery & "  INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Userpay =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myReportName = "View_receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Userpay", TxtCode.Text)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            If RadioButton4.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybyreceive.mrt"
                mySelectQuery = "Select * From View_receivemoney "
                mySelectQuery = mySelectQuery & " INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Receivetype =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myReportName = "View_receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                ' As in the print path, only the first character of the selected combo item is
                ' bound as the Receivetype code.
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Receivetype", Mid(ComboReceivetype.Text, 1, 1))
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            If RadioButton5.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybypaytype.mrt"
                mySelectQuery = "Select * From View_receivemoney "
                mySelectQuery = mySelectQuery & " INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Transdays Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Paytype =? "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myReportName = "View_receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLAdapter.SelectCommand.Parameters.AddWithValue("@Paytype", Mid(ComboPaytype.Text, 1, 1))
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            If RadioButton6.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybychq.mrt"
                mySelectQuery = "Select * From View_receivemoney "
                mySelectQuery = mySelectQuery & " INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & " WHERE Salehead.salestatus <> 'C' And "
                mySelectQuery = mySelectQuery & " Accday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mySelectQuery = mySelectQuery & " And  Paytype ='3' "
                mySelectQuery = mySelectQuery & " Order By View_receivemoney.Docno"
                myReportName = "View_receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            ' The daily summary is prepared exactly as in PrintData, per-type overwrite of Pay1 to
            ' Pay5 included, so the designer sees real per-type amounts.
            If RadioButton7.Checked = True Then
                myReportFile = myReportPath & "\Rep_moneybytotaltransday.mrt"
                mySelectQuery = "SELECT View_receivemoney.Transdays,View_receivemoney.Roundcode,"
                mySelectQuery = mySelectQuery & "View_receivemoney.Userpay,View_receivemoney.Personname,"
                mySelectQuery = mySelectQuery & "Sum(View_receivemoney.Paymoney) As Pay1,Sum(View_receivemoney.Paymoney) As Pay2,"
                mySelectQuery = mySelectQuery & "Sum(View_receivemoney.Paymoney) As Pay3,Sum(View_receivemoney.Paymoney) As Pay4,"
                mySelectQuery = mySelectQuery & "Sum(View_receivemoney.Paymoney) As Pay5,Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                mySelectQuery = mySelectQuery & "WHERE Salehead.salestatus <> 'C' And Transdays =" & SeekDate(Txtdaybegin.DateTime) & " "
                mySelectQuery = mySelectQuery & "Group By View_receivemoney.Transdays,View_receivemoney.Roundcode, "
                mySelectQuery = mySelectQuery & "View_receivemoney.Userpay, View_receivemoney.Personname, Salehead.Salestatus "
                mySelectQuery = mySelectQuery & "Order By View_receivemoney.Roundcode"
                myReportName = "Receivemoney"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                ' Unlike the other design blocks, an empty day ends here with the no-data message,
                ' and the designer is not opened.
                If mySQLDs.Tables(myReportName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close() : Exit Sub
                End If
                mytotaltransdaymoney = 0 : myTempQuery = "" : mypaytype = ""
                Hotel1Table = mySQLDs.Tables("Receivemoney")
                amount1 = 0 : amount2 = 0 : amount3 = 0 : amount4 = 0 : amount5 = 0
                For i = 0 To Hotel1Table.Rows.Count - 1
                    amount1 = 0 : amount2 = 0 : amount3 = 0 : amount4 = 0 : amount5 = 0
                    ' myTempQuery is reused here to hold the row's Roundcode. It is bound with
                    ' Userpay as the two positional parameters.
                    myTempQuery = Hotel1Table.Rows(i)("Roundcode") : mypaytype = Hotel1Table.Rows(i)("Userpay")
                    For j = 1 To 5
                        mySelectQuery = "SELECT Sum(View_receivemoney.Paymoney) As Paymoneys "
                        mySelectQuery = mySelectQuery & "FROM View_receivemoney INNER JOIN Salehead ON View_receivemoney.Docno = Salehead.Docno "
                        mySelectQuery = mySelectQuery & "Where Salehead.salestatus <> 'C' And "
                        mySelectQuery = mySelectQuery & "Paytype='" & j & "' And Transdays=" & SeekDate(Txtdaybegin.DateTime) & " And Roundcode=? And "
                        mySelectQuery = mySelectQuery & "Userpay=? "
                        With mySQLCmd
                            .CommandType = CommandType.Text
                            .CommandText = mySelectQuery
                            .Connection = myConn
                            .Parameters.Clear()
                            .Parameters.AddWithValue("@Roundcode", myTempQuery)
                            .Parameters.AddWithValue("@Userpay", mypaytype)
                            myReader = .ExecuteReader
                        End With
                        myReader.Read()
                        If myReader.HasRows Then
                            If Not IsDBNull(myReader("Paymoneys")) Then
                                If j = 1 Then amount1 = myReader("Paymoneys")
                                If j = 2 Then amount2 = myReader("Paymoneys")
                                If j = 3 Then amount3 = myReader("Paymoneys")
                                If j = 4 Then amount4 = myReader("Paymoneys")
                                If j = 5 Then amount5 = myReader("Paymoneys")
                            End If
                        End If
                        myReader.Close()
                    Next
                    myRow = Hotel1Table.Rows(i)
                    With myRow
                        .BeginEdit()
                        .Item("Pay1") = amount1
                        .Item("Pay2") = amount2
                        .Item("Pay3") = amount3
                        .Item("Pay4") = amount4
                        .Item("Pay5") = amount5
                        .EndEdit()
                    End With
                Next
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.Compile()
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            ' For the designer, the detail columns come straight from View_sale rows covering the
            ' begin date. The column list matches the table that PrintData builds in code, so the
            ' template can be laid out against sample rows.
            If RadioButton8.Checked = True Then
                myReportFile = myReportPath & "\Rep_nightauditbydetail.mrt"
                mySelectQuery = "SELECT Docno,Days,Roomcode,Artitle,Arname,Totalnight ,Roomprice, Roombfprice,Totalall As Sumstprice,"
                mySelectQuery = mySelectQuery & " Totalall As Amount,Totalall As Paymoney,Totalall As Totalmoney,Totalall As Paymoneyold "
                mySelectQuery = mySelectQuery & " From View_sale Where " & SeekDate(Txtdaybegin.DateTime) & " Between Beginday And Endday"
                myReportName = "View_sale"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
            ' Same idea for the summary: View_sale rows covering the begin date give the designer
            ' the aliased columns that PrintData fills with its labelled rows.
            If RadioButton9.Checked = True Then
                myReportFile = myReportPath & "\Rep_nightaudit.mrt"
                mySelectQuery = "SELECT Arname As NightDes ,Roomamount ,Stamount,Totalall As Saleamount ,Totalall As Paymoney,"
                mySelectQuery = mySelectQuery & " Totalall As Totalmoney,Totalall As Roomcount,Totalall As Roombfamount,Totalall As Paymoneyold "
                mySelectQuery = mySelectQuery & " From View_sale Where " & SeekDate(Txtdaybegin.DateTime) & " Between Beginday And Endday"
                myReportName = "View_sale"
                mySQLAdapter = New OleDbDataAdapter(mySelectQuery, myConn)
                mySQLDs = New DataSet
                mySQLAdapter.Fill(mySQLDs, myReportName)
                Rpt.Compile()
                Rpt.ScriptLanguage = StiReportLanguageType.VB
                Rpt.Load(myReportFile)
                Rpt.RegData(mySQLDs)
                Rpt.Design()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Reads the Permission row for the current user code and this form's Name. It copies that
    ''' row's Canopen, Canprint and Candesign values into the fields. Without a row the True
    ''' defaults stay. A false print or design flag disables the matching toolbar item, and a false
    ''' Canopen only closes the connection early. Errors are shown in a message box.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySQLCmd As New OleDb.OleDbCommand
        Dim mySQLPermissionStr As String
        Dim myReaderPermission As OleDb.OleDbDataReader
        ' Me.Name is the form's design-time name, so Permission rows must store the same text in
        ' Formname.
        Dim myFormName As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Both ? placeholders are bound by position, so Personcode must be added before
            ' Formname.
            mySQLPermissionStr = "Select * From Permission Where Personcode=? "
            mySQLPermissionStr = mySQLPermissionStr & "And Formname=?"
            With mySQLCmd
                .CommandType = CommandType.Text
                .CommandText = mySQLPermissionStr
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", myFormName)
                myReaderPermission = .ExecuteReader
            End With
            myReaderPermission.Read()
            If myReaderPermission.HasRows Then
                ' These column values are converted to Boolean when assigned. A null in any of
                ' them raises an error that goes to the Catch block.
                mCanopen = myReaderPermission("Canopen")
                mCanprint = myReaderPermission("Canprint")
                mCandesign = myReaderPermission("Candesign")
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCanopen = False Then myConn.Close()
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Layout for the date-range report: both date pickers with their captions shown, the code box,
    ''' lookup button and both combos hidden, and both combos reset to their first item.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = ""
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode.Text = "" : TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Round-code layout: the date range plus a visible code box and lookup button, with an emptied
    ''' code so a code from the previous choice is not reused.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = "รหัสรอบ"
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = True
        TxtCode.Text = "" : TxtCode.Visible = True
        BtnSeek1.Visible = True
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Payer layout: the same controls as the round-code choice, but BtnSeek1 now opens the person
    ''' lookup, and the code is matched against Userpay.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = "รหัสผู้รับเงิน"
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = True
        TxtCode.Text = "" : TxtCode.Visible = True
        BtnSeek1.Visible = True
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Receive-type layout: the date range plus ComboReceivetype, whose first character becomes the
    ''' filter code.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = "ประเภทการรับเงิน"
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = True
        TxtCode.Text = "" : TxtCode.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Pay-type layout: the date range plus ComboPaytype, whose first character becomes the filter
    ''' code.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = "ชนิดการชำระ"
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = True
        TxtCode.Text = "" : TxtCode.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = True
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Cheque layout: only the date range is shown, because that report fixes its Paytype in the
    ''' SQL.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = ""
        Label1.Visible = True : Label2.Visible = True : Label3.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode.Text = "" : TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the checked report and copies the choice into TxtCode.
    ''' The dialog returns its result through the shared myFormParameterStrA, which is read after
    ''' the dialog closes. Dispose is called because a form shown with ShowDialog is not disposed
    ''' when it closes.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        Dim myFormSeekRoundCode As Frm_seekroundcode
        Dim myFormSeekPersonCode As Frm_seekpersoncode
        If RadioButton2.Checked = True Then
            myFormSeekRoundCode = New Frm_seekroundcode
            ' A fixed Location takes effect only when the dialog's StartPosition is Manual.
            myFormSeekRoundCode.Location = New Point(159, 101)
            myFormSeekRoundCode.ShowDialog(Me)
            myFormSeekRoundCode.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton3.Checked = True Then
            myFormSeekPersonCode = New Frm_seekpersoncode
            myFormSeekPersonCode.Location = New Point(159, 101)
            myFormSeekPersonCode.ShowDialog(Me)
            myFormSeekPersonCode.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Daily-summary layout: only the begin-date picker is shown, since that report filters on a
    ''' single Transdays value.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        Label1.Text = "ประจำวันที่" : Label2.Text = "ถึงวันที่" : Label3.Text = ""
        Label1.Visible = True : Label2.Visible = False : Label3.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = False
        TxtCode.Text = "" : TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Night-audit detail layout: one date picker, the date whose covering stays are listed.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        Label1.Text = "วันที่" : Label2.Text = "" : Label3.Text = ""
        Label1.Visible = True : Label2.Visible = False : Label3.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = False
        TxtCode.Text = "" : TxtCode.Visible = False
    End Sub

    ''' <summary>
    ''' Night-audit summary layout: one date picker. Every figure in that report is taken for that
    ''' single date.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        Label1.Text = "วันที่" : Label2.Text = "" : Label3.Text = ""
        Label1.Visible = True : Label2.Visible = False : Label3.Visible = False
        BtnSeek1.Visible = False
        ComboPaytype.SelectedIndex = 0 : ComboPaytype.Visible = False
        ComboReceivetype.SelectedIndex = 0 : ComboReceivetype.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = False
        TxtCode.Text = "" : TxtCode.Visible = False
    End Sub
End Class
