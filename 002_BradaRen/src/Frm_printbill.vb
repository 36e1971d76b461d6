Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
''' <summary>
''' Dialog that prints or designs the sales documents for the bill whose number is in
''' myFormParameterStrA. Each Print method takes "P" to validate and show the report, or "D" to open
''' it in the report designer. They share myConn, myReportPath and the company fields.
''' </summary>
Public Class Frm_printbill

    ''' <summary>
    ''' Runs once when the dialog opens. If the combo's index was not already 0, setting
    ''' ComboFOLIO.SelectedIndex below raises ComboFOLIO_SelectedIndexChanged, so CheckBoxDetail's
    ''' visibility is set from the first item's leading character before the user sees the form.
    ''' </summary>
    Private Sub Frm_printbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------ToolTip
        ToolTip.SetToolTip(BtnPrint, "พิมพ์")
        ToolTip.SetToolTip(BtnDesign, "ออกแบบ")
        ToolTip.SetToolTip(BtnClose, "ออก")
        '---------------หาพิมพ์ค่าห้อง หรือ สินค้า   
        ComboFOLIO.SelectedIndex = 0
        ' RadioButton1 is checked by default in the designer, so the folio conditions start
        ' hidden.
        GroupBoxPrinttype.Visible = False
    End Sub

    Private Sub Frm_printbill_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is set in the designer, so this runs before the focused control sees the key.
        ' Enter and Down move focus forward, Up moves back with Shift+Tab, and F5, F6 and F9 match
        ' the button captions.
        If (e.KeyCode = Keys.Enter) Then
            ' SendWait waits until the Tab keystroke has been processed, so focus has already
            ' moved when this handler returns.
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Down) Then
            SendKeys.SendWait("{Tab}")
        ElseIf (e.KeyCode = Keys.Up) Then
            SendKeys.SendWait("+{Tab}")
        ElseIf (e.KeyCode = Keys.F5) Then
            ' F5 and F6 call the same dispatch methods as BtnPrint and BtnDesign, so the keyboard
            ' and the buttons always reach the same print method for the current selection.
            PrintData()
        ElseIf (e.KeyCode = Keys.F6) Then
            DesignReport()
        ElseIf (e.KeyCode = Keys.F9) Then
            ' Each print method builds its own local StiReport and DataSet, so closing here leaves
            ' no report state behind for the next time the dialog opens.
            Me.Close()
        End If
    End Sub

    Private Sub Frm_printbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyDown has already turned Enter into a Tab. Marking the Return character handled stops
        ' it from also reaching the newly focused control.
        If (e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Mouse path into the same dispatch that F5 uses.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintData()
    End Sub


    Private Sub BtnDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' The option buttons, the folio combo and the detail box are read when this is called, not
    ''' cached, so the user can change them between calls. With FOLIO chosen and combo text starting
    ''' with anything other than 1, 2 or 3, no method runs and no message appears.
    ''' </summary>
    Private Sub PrintData()
        ' The option buttons share one group box, so at most one is checked and these separate Ifs
        ' act as a single choice.
        If (RadioButton1.Checked = True) Then
            Printbilltemp("P")
        End If

        ' Printbilltemp accepts only Taxtype "3" and Printbilltax refuses only "3", so once the
        ' row and Taxdoc checks pass, a bill can print exactly one of these two documents.
        If (RadioButton2.Checked = True) Then
            Printbilltax("P")
        End If

        If (RadioButton3.Checked = True) Then
            Printbilltrans("P")
        End If

        If (RadioButton4.Checked = True) Then
            Printbillnormal("P")
        End If
        If (RadioButton5.Checked = True) Then
            Printbilldeposit("P")
        End If

        '-----------------Print FOLIO
        If (RadioButton6.Checked = True) Then
            If (CheckBoxDetail.Checked = False) Then
                ' The folio variant is chosen by the first character of the combo text, so the
                ' item texts must keep their leading "1", "2" and "3". An empty text gives "" from
                ' Mid and nothing is printed.
                If (Mid(ComboFOLIO.Text, 1, 1) = "1") Then
                    ' Example: combo text starting with "1" and CheckBoxDetail unchecked calls
                    ' Printfolio. Checking the box sends the same choice to Printfoliodetail
                    ' instead.
                    Printfolio("P")
                End If
                If (Mid(ComboFOLIO.Text, 1, 1) = "2") Then
                    PrintfolioRoom("P")
                End If
                If (Mid(ComboFOLIO.Text, 1, 1) = "3") Then
                    PrintfolioSt("P")
                End If

            Else
                ' Detailed printing exists only for option 1. ComboFOLIO_SelectedIndexChanged
                ' keeps the box unchecked for the other options, so this branch is reached only
                ' with "1".
                If (Mid(ComboFOLIO.Text, 1, 1) = "1") Then
                    Printfoliodetail("P")
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors PrintData with "D". Keep the two dispatches in step when adding a document type.
    ''' </summary>
    Private Sub DesignReport()
        ' Every call here passes "D", so each method skips its print-mode checks and opens the
        ' designer even for a bill with no rows.
        If (RadioButton1.Checked = True) Then
            Printbilltemp("D")
        End If

        If (RadioButton2.Checked = True) Then
            Printbilltax("D")
        End If

        If (RadioButton3.Checked = True) Then
            Printbilltrans("D")
        End If

        If (RadioButton4.Checked = True) Then
            Printbillnormal("D")
        End If

        If (RadioButton5.Checked = True) Then
            Printbilldeposit("D")
        End If

        ' The same combo and detail-box rules as in PrintData apply, so the designer is reached
        ' through the same method that printing would call.
        If (RadioButton6.Checked = True) Then
            If (CheckBoxDetail.Checked = False) Then
                If (Mid(ComboFOLIO.Text, 1, 1) = "1") Then
                    Printfolio("D")
                End If
                If (Mid(ComboFOLIO.Text, 1, 1) = "2") Then
                    PrintfolioRoom("D")
                End If
                If (Mid(ComboFOLIO.Text, 1, 1) = "3") Then
                    PrintfolioSt("D")
                End If

            Else
                If (Mid(ComboFOLIO.Text, 1, 1) = "1") Then
                    Printfoliodetail("D")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Temporary receipt, only for bills of Taxtype "3". A standard or custom template is chosen by
    ''' myPrintbilltype.
    ''' </summary>
    Private Sub Printbilltemp(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql, myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        ' The report object is local to this call, so variables set on it never carry over to
        ' another document type.
        Dim myreport As New StiReport
        Try
            ' The wait cursor is reset in Finally, which also runs after each Exit Sub inside this
            ' Try.
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                ' ConnectionString can only be set on a closed OleDbConnection, so an open myConn
                ' is closed first. Reopening with myStrConn means each print method starts from
                ' the same settings, whatever state another form left myConn in.
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            ' OleDb binds the "?" placeholders by position, so the "@Docno" name is ignored and
            ' the order of Add calls must match the placeholders. Concatenating "" passes an empty
            ' string instead of Nothing.
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            ' A fresh DataSet for each call ensures that tables from an earlier print never reach
            ' RegData.
            myDs = New DataSet
            ' Fill puts every matching row into table View_sale in Roomcode order. An unknown bill
            ' number leaves the table empty rather than raising an error, and the row-count check
            ' below catches that case.
            myDA.Fill(myDs, "View_sale")
            ' The checks run only when printing. In design mode ("D") the designer opens even for
            ' an empty bill, and myAmount stays 0, so both amount-in-words variables are built
            ' from zero.
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' Finally closes myConn again after this Exit Sub. Calling Close on an already
                    ' closed OleDbConnection does nothing.
                    myConn.Close()
                    Exit Sub
                End If

                '---------------Check Receiptdoc 
                If Trim(CStr(myDs.Tables("View_sale").Rows(0).Item("Taxdoc"))).Length = 0 Then
                    ' This message covers a blank or all-space Taxdoc on the first row. A null
                    ' Taxdoc makes CStr throw instead, and the Catch block reports that.
                    MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                '---------------ใบเสร็จรับเงิน/ใบกำกับภาษี 
                myAmount = CDec(myDs.Tables("View_sale").Rows(0).Item("Totalall"))
                ' Bill-level values come from the first row only. ToString turns a null Taxtype
                ' into an empty string, which is not "3", so such a bill is refused below.
                myTaxtype = myDs.Tables("View_sale").Rows(0).Item("Taxtype").ToString()
                ' Only Taxtype "3", the type the folio methods treat as carrying no tax, may print
                ' a temporary receipt. This return skips myConn.Close, but the Finally block still
                ' closes it.
                If (Not myTaxtype = "3") Then
                    MessageBox.Show("ไม่สามารถพิมพ์เอกสารได้โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            '----------
            If (CDbl(myPrintbilltype) = 1) Then   '------------Printbilltype 1 = Report Standard , 0 = Report Customs
                ' Any myPrintbilltype other than 1, not only 0, takes the custom path. A
                ' non-numeric value makes CDbl throw into the Catch block.
                Reportfile = myReportPath & "\Rep_billtemp.mrt"
            Else
                ' myBilltmpfile is used as a complete path; it is not joined to myReportPath.
                Reportfile = myBilltmpfile
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            ' Report variables are set through the indexer after Compile, and RegData comes last
            ' before Show or Design. Keep this order.
            myreport.Load(Reportfile)
            myreport.Compile()
            ' Every print method sets this same set of company variables. All of them except this
            ' one also set CompanyTax.
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            ' The two address lines are joined with a single space, so an empty second line leaves
            ' a trailing space.
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb

            ' In print mode this is the bill's Totalall from the first View_sale row.
            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            ' RegData registers each table in myDs under its DataSet name, here "View_sale". The
            ' templates bind to those names, so renaming a table passed to Fill breaks the
            ' template.
            myreport.RegData(myDs)
            ' Any mode other than "D" shows the report, but only "P" ran the checks above.
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If
        Catch ex As Exception
            ' Exceptions from opening the connection, Fill, CStr or CDec on null columns, and
            ' loading or compiling the template all end here, with the exception text appended to
            ' the message.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on every path, including the early exits, so myConn is closed whenever the
            ' method returns.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Tax invoice. Unlike Printbilltemp, it also passes CompanyTax to the template.
    ''' </summary>
    Private Sub Printbilltax(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql, myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myreport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            ' If myFormParameterStrA is Nothing, concatenating "" passes an empty string. Then
            ' only rows with an empty Docno match, and printing normally stops at the row-count
            ' check.
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "View_sale")
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                '---------------Check Receiptdoc 
                If Trim(CStr(myDs.Tables("View_sale").Rows(0).Item("Taxdoc"))).Length = 0 Then
                    MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                '---------------ใบเสร็จรับเงิน/ใบกำกับภาษี 
                myAmount = CDec(myDs.Tables("View_sale").Rows(0).Item("Totalall"))
                ' A null Taxtype gives an empty string here. That is not "3", so the invoice is
                ' allowed.
                myTaxtype = myDs.Tables("View_sale").Rows(0).Item("Taxtype").ToString()
                ' The reverse of Printbilltemp: a bill of Taxtype "3" cannot get a tax invoice.
                If (myTaxtype = "3") Then
                    MessageBox.Show("ไม่สามารถพิมพ์เอกสารได้โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            '----------
            If (CDbl(myPrintbilltype) = 1) Then   '------------Printbilltype 1 = Report Standard , 0 = Report Customs
                ' Standard invoice template. The custom path comes from myBilltaxfile, a separate
                ' setting from the temporary receipt's myBilltmpfile, although both are switched
                ' by the same myPrintbilltype.
                Reportfile = myReportPath & "\Rep_billtax.mrt"
            Else
                Reportfile = myBilltaxfile
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            ' Only View_sale is registered, so the invoice template has that single table to bind
            ' to.
            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Delivery note. Any tax type may print; the type only picks the taxed or untaxed template,
    ''' and there is no custom template setting.
    ''' </summary>
    Private Sub Printbilltrans(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql, myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myreport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "View_sale")
            ' A delivery note also needs a non-blank Taxdoc on the first row before it can print.
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                '---------------Check Receiptdoc 
                If Trim(CStr(myDs.Tables("View_sale").Rows(0).Item("Taxdoc"))).Length = 0 Then
                    MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            '--------------
            If myDs.Tables("View_sale").Rows.Count > 0 Then
                ' These values are read outside the "P" block, so design mode also gets the bill's
                ' real total and type when the bill exists. With no rows, myTaxtype stays Nothing.
                myAmount = CDec(myDs.Tables("View_sale").Rows(0).Item("Totalall"))
                myTaxtype = myDs.Tables("View_sale").Rows(0).Item("Taxtype").ToString()
            End If
            ' Taxtype "1" or "2" selects Rep_billtranstax.mrt and "3" selects
            ' Rep_billtranstemp.mrt. Nothing from an empty bill compares as an empty string, is
            ' not "3", and also selects the taxed file.
            If (Not myTaxtype = "3") Then
                Reportfile = myReportPath & "\Rep_billtranstax.mrt"
            Else
                Reportfile = myReportPath & "\Rep_billtranstemp.mrt"
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Plain receipt, with the same flow as Printbilltrans but the normal templates.
    ''' </summary>
    Private Sub Printbillnormal(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql, myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myreport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "View_sale")
            ' Same print-mode checks as Printbilltrans: the bill must have rows and a non-blank
            ' Taxdoc on its first row.
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                '---------------Check Receiptdoc 
                If Trim(CStr(myDs.Tables("View_sale").Rows(0).Item("Taxdoc"))).Length = 0 Then
                    MessageBox.Show("ไม่มีการป้อนเลขที่ใบเสร็จโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            '--------------
            If myDs.Tables("View_sale").Rows.Count > 0 Then
                ' Unlike Printbilltemp and Printbilltax, design mode here also loads the real
                ' total when the bill exists, so the amount-in-words variables carry it in the
                ' designer as well.
                myAmount = CDec(myDs.Tables("View_sale").Rows(0).Item("Totalall"))
                myTaxtype = myDs.Tables("View_sale").Rows(0).Item("Taxtype").ToString()
            End If
            ' There is no myPrintbilltype check, so both files always come from myReportPath.
            If (Not myTaxtype = "3") Then
                Reportfile = myReportPath & "\Rep_billnormaltax.mrt"
            Else
                Reportfile = myReportPath & "\Rep_billnormaltemp.mrt"
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deposit receipt, built from View_sale plus the matching Receivemoney rows.
    ''' </summary>
    Private Sub Printbilldeposit(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        ' There is no myTaxtype in this method because the deposit receipt has one template for
        ' every tax type.
        Dim strSql As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myreport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "View_sale")
            ' Taxdoc is not checked, so a deposit receipt can print before a receipt number has
            ' been entered.
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

                ' The amount in words is Totaldiposit, not Totalall. A zero deposit is refused
                ' with the same message as a missing bill.
                myAmount = CDec(myDs.Tables("View_sale").Rows(0).Item("Totaldiposit"))
                ' Example: Totaldiposit 0.00 stops here, while 1500.00 continues and becomes the
                ' amount in words below. A null value makes CDec throw into the Catch block
                ' instead.
                If myAmount = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If

            End If
            '--------Report
            strSql = "Select * From Receivemoney Where Docno=? "
            ' The '2' filter is a literal in the SQL text and Docno is still the only placeholder,
            ' so the single AddWithValue below binds it.
            strSql = strSql & " And Receivetype='2' Order by Item "
            ' A new adapter is built because the first one's SelectCommand still holds the
            ' View_sale query.
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            ' Receivemoney is added to the same myDs as View_sale, so RegData registers both
            ' tables. In design mode this runs even when View_sale is empty.
            myDA.Fill(myDs, "Receivemoney")
            ' A fixed standard file: neither myPrintbilltype nor a custom path applies to
            ' deposits.
            Reportfile = myReportPath & "\Rep_billdeposit.mrt"
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Full folio. There is no Taxdoc check, so a folio can print before a receipt number is
    ''' entered.
    ''' </summary>
    Private Sub Printfolio(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql, myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myreport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "View_sale")
            ' Only the empty-bill check applies when printing a folio.
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            '--------------
            If myDs.Tables("View_sale").Rows.Count > 0 Then
                ' As in Printbilltrans, real values are also read in design mode when the bill
                ' exists. Otherwise myAmount stays 0 and myTaxtype stays Nothing.
                myAmount = CDec(myDs.Tables("View_sale").Rows(0).Item("Totalall"))
                myTaxtype = myDs.Tables("View_sale").Rows(0).Item("Taxtype").ToString()
            End If
            ' Nothing from an empty bill, or any Taxtype other than "3", takes the taxed branch.
            If (Not myTaxtype = "3") Then                       '-----------ถ้าเลือก Tax
                ' With a custom folio setting, the same myFoliofile is used for taxed and untaxed
                ' bills, so that one template must serve both.
                If (CDbl(myFolioPrinttype) = 1) Then            '-----------Printbilltype 1 = Report Standard , 0 = Report Customs
                    ' The two standard folio files are used only when myFolioPrinttype is 1. That
                    ' setting is separate from myPrintbilltype, which controls the receipt and
                    ' invoice templates.
                    Reportfile = myReportPath & "\Rep_foliotax.mrt"
                Else
                    Reportfile = myFoliofile                    '------ต่อ 1 ยอด
                End If
            Else
                If (CDbl(myFolioPrinttype) = 1) Then
                    Reportfile = myReportPath & "\Rep_foliotemp.mrt"
                Else
                    Reportfile = myFoliofile                    '------ต่อ 1 ยอด
                End If
            End If

            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            ' The words use the stored Totalall. PrintfolioRoom and PrintfolioSt instead compute
            ' their amount from a partial total.
            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Folio of room charges only. The base is Totalroomamount, and the tax split is computed here
    ''' instead of read from the bill.
    ''' </summary>
    Private Sub PrintfolioRoom(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql As String
        ' Starting at "" means that an empty bill in design mode matches none of the three tax
        ' types below, so every amount stays 0 and the taxed template is chosen.
        Dim myTaxtype As String = ""
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String = ""
        ' myTotalmoney is the stored partial total, myTaxmoney its tax part, myTrademoney the
        ' amount before tax, and myAmount the figure put into words. The Taxtype blocks below
        ' decide how these four values relate.
        Dim myTotalmoney, myTaxmoney, myTrademoney As Decimal
        Dim myreport As New StiReport
        myTotalmoney = 0.00
        myTaxmoney = 0.00
        myTrademoney = 0.00
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From View_sale Where Docno=? Order by Roomcode"
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "View_sale")
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("View_sale").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            '--------------
            If myDs.Tables("View_sale").Rows.Count > 0 Then
                ' Only the room part of the bill is used, taken from the first View_sale row. A
                ' null Totalroomamount makes CDec throw into the Catch block.
                myTotalmoney = CDec(myDs.Tables("View_sale").Rows(0).Item("Totalroomamount"))
                myTaxtype = myDs.Tables("View_sale").Rows(0).Item("Taxtype").ToString()
            End If
            '--
            If (myTaxtype = "1") Then         'รวมภาษี
                ' Tax is included in the total. For example, 1070.00 at rate 7 gives tax 1070 × 7
                ' / 107 = 70.00 and net 1000.00, and the words use the full 1070.00.
                myTaxmoney = (myTotalmoney * myTaxrate) / (100 + myTaxrate)
                myTrademoney = myTotalmoney - myTaxmoney
                myAmount = myTotalmoney
            End If
            '--
            If (myTaxtype = "2") Then         'แยกภาษี
                ' Tax is added on top. For example, 500.00 at rate 7 gives tax 35.00, myAmount
                ' 535.00 and myTrademoney 500.00 again, so the words read 535.00 while Totalmoney
                ' still shows 500.00.
                myTaxmoney = (myTotalmoney * myTaxrate) / 100
                myAmount = myTotalmoney + myTaxmoney
                myTrademoney = myAmount - myTaxmoney
            End If
            '--
            If (myTaxtype = "3") Then
                ' Without tax, every figure equals the stored total. A Taxtype other than "1", "2"
                ' or "3" matches none of the three blocks and leaves every amount at 0.
                myTaxmoney = 0.00
                myTrademoney = myTotalmoney
                myAmount = myTotalmoney
            End If
            '----------
            If Not myTaxtype = "3" Then                       '-----------ถ้าเลือก Tax
                ' myFoliofile is also used by Printfolio, so a custom folio setting makes the full
                ' folio and the room folio load the same file.
                If (CDbl(myFolioPrinttype) = 1) Then          '-----------Printbilltype 1 = Report Standard , 0 = Report Customs
                    Reportfile = myReportPath & "\Rep_foliotaxroom.mrt"
                Else
                    Reportfile = myFoliofile                  '------ต่อ 1 ยอด
                End If
            Else
                If (CDbl(myFolioPrinttype) = 1) Then
                    Reportfile = myReportPath & "\Rep_foliotemproom.mrt"
                Else
                    Reportfile = myFoliofile                  '------ต่อ 1 ยอด
                End If
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName
            ' The breakdown variables are set only for taxed bills. The untaxed template is never
            ' given them.
            If Not myTaxtype = "3" Then
                ' "##,##0.00" groups thousands and keeps two decimals, so 1234.5 prints as
                ' "1,234.50".
                myreport("Trademoney") = Format(myTrademoney, "##,##0.00")
                myreport("Taxmoney") = Format(myTaxmoney, "##,##0.00")
                ' Totalmoney is the stored total, so it includes tax for Taxtype "1" and excludes
                ' it for "2".
                myreport("Totalmoney") = Format(myTotalmoney, "##,##0.00")
            End If
            ' Only View_sale is registered, so the computed room figures reach the template only
            ' through the variables set above.
            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Folio of goods only. It reads Salehead instead of View_sale, uses Totalstamount as the base,
    ''' and has no custom template option.
    ''' </summary>
    Private Sub PrintfolioSt(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql As String
        Dim myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myTotalmoney, myTaxmoney, myTrademoney As Decimal
        Dim myreport As New StiReport
        myTotalmoney = 0.00
        myTaxmoney = 0.00
        myTrademoney = 0.00
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From Salehead Where Docno=? "
            ' Salehead supplies the bill header. Its row count, not the detail rows, decides
            ' whether printing stops.
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "Salehead")
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            ' The Salestlink table gets exactly the columns in this list, so a template field
            ' outside the list finds no matching column.
            strSql = "SELECT Saledetail.Docno,Saledetail.Roomcode,Saledetail.Roomtypecode,Saledetail.Roomtypedes,Saledetail.Roompricetype,"
            strSql = strSql & " Saledetail.ABF,Saledetail.Roomprice,Saledetail.Roombfprice,Saledetail.Price,Saledetail.Night,Saledetail.Roomamount, "
            strSql = strSql & " Saledetail.Stamount,Saledetail.Stcostamount,Saledetail.Saleamount,Saledetail.Roomcost,Saledetail.Bfcost,"
            strSql = strSql & " Saledetail.Totalpax,Salestlink.Item,Salestlink.Stcode,Salestlink.Stdes,Salestlink.Stitem,Salestlink.Stcount,"
            strSql = strSql & " Salestlink.Cutlocation,Salestlink.Stcut,Salestlink.Cuttype,Salestlink.Costtype,Salestlink.Stquan,Salestlink.Cutquan,"
            strSql = strSql & " Salestlink.Stcost,Salestlink.Stpricetype,Salestlink.Stprice,Salestlink.Sumstcost,Salestlink.Sumstprice,"
            strSql = strSql & " Salestlink.Incomecode, Salestlink.Stusercode, Salestlink.Saleday"
            ' LEFT OUTER JOIN keeps rooms with no goods linked, leaving their Salestlink columns
            ' null. The result is stored as table "Salestlink" although it also carries the
            ' Saledetail columns. The single ? filters on Saledetail.Docno.
            strSql = strSql & " FROM Saledetail LEFT OUTER JOIN Salestlink ON Saledetail.Docno = Salestlink.Docno "
            strSql = strSql & " AND Saledetail.Roomcode = Salestlink.Roomcode"
            strSql = strSql & " Where Saledetail.Docno = ? "
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDA.Fill(myDs, "Salestlink")
            '-----------------------
            If myDs.Tables("Salehead").Rows.Count > 0 Then
                ' Unlike PrintfolioRoom, myTaxtype has no starting value here. With no Salehead
                ' rows it stays Nothing, matches none of the tax types, and the amounts stay 0.
                myTaxtype = myDs.Tables("Salehead").Rows(0).Item("Taxtype").ToString()
                ' Totalstamount is the goods total on the header and is the base for the tax split
                ' below.
                myTotalmoney = CDec(myDs.Tables("Salehead").Rows(0).Item("Totalstamount"))
            End If
            '------------------------------------------------------คำนวณภาษี-----------------------------------------------
            If (myTaxtype = "1") Then         'รวมภาษี
                ' Same split as PrintfolioRoom, applied to the goods total. For example, 535.00
                ' with tax included at 7 gives tax 35.00 and net 500.00.
                myTaxmoney = (myTotalmoney * myTaxrate) / (100 + myTaxrate)
                myTrademoney = myTotalmoney - myTaxmoney
                myAmount = myTotalmoney
            End If
            '--
            If (myTaxtype = "2") Then         'แยกภาษี
                ' This is the same tax-added rule as PrintfolioRoom. For example, 200.00 at rate 7
                ' gives tax 14.00 and myAmount 214.00.
                myTaxmoney = (myTotalmoney * myTaxrate) / 100
                myAmount = myTotalmoney + myTaxmoney
                myTrademoney = myAmount - myTaxmoney
            End If
            '--
            If (myTaxtype = "3") Then
                myTaxmoney = 0.00
                myTrademoney = myTotalmoney
                myAmount = myTotalmoney
            End If
            '----------
            If Not myTaxtype = "3" Then                        '-----------ถ้าเลือก Tax
                ' There is no myFolioPrinttype check, so the goods folio always loads one of these
                ' two standard files.
                Reportfile = myReportPath & "\Rep_foliotaxst.mrt"
            Else
                Reportfile = myReportPath & "\Rep_foliotempst.mrt"
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName
            ' The untaxed goods template is not given Trademoney, Taxmoney or Totalmoney, the same
            ' rule as in PrintfolioRoom.
            If Not myTaxtype = "3" Then
                myreport("Trademoney") = Format(myTrademoney, "##,##0.00")
                myreport("Taxmoney") = Format(myTaxmoney, "##,##0.00")
                myreport("Totalmoney") = Format(myTotalmoney, "##,##0.00")
            End If
            ' Salehead and Salestlink are both registered, so the goods template binds to two
            ' tables.
            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Detailed full folio. It uses the same two tables as PrintfolioSt, but the amount in words is
    ''' Salehead Totalall and no tax split is passed.
    ''' </summary>
    Private Sub Printfoliodetail(ByVal mChkprint_or_design As String)
        Dim cmd As New OleDbCommand
        Dim myDA As OleDbDataAdapter
        Dim myDs As DataSet
        Dim strSql, myTaxtype As String
        Dim myAmount As Decimal = 0.00
        Dim Reportfile As String
        Dim myreport As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            '-------------------------------- 
            With myConn
                If (.State = ConnectionState.Open) Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            '--------main
            strSql = "Select * From Salehead Where Docno=? "
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDs = New DataSet
            myDA.Fill(myDs, "Salehead")
            ' Only the Salehead check runs. A bill whose header exists but whose detail query
            ' returns no rows still prints.
            If (mChkprint_or_design = "P") Then
                If myDs.Tables("Salehead").Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            ' This query is identical to the one in PrintfolioSt, so both templates see the same
            ' Salestlink columns.
            strSql = "SELECT Saledetail.Docno,Saledetail.Roomcode,Saledetail.Roomtypecode,Saledetail.Roomtypedes,Saledetail.Roompricetype,"
            strSql = strSql & " Saledetail.ABF,Saledetail.Roomprice,Saledetail.Roombfprice,Saledetail.Price,Saledetail.Night,Saledetail.Roomamount, "
            strSql = strSql & " Saledetail.Stamount,Saledetail.Stcostamount,Saledetail.Saleamount,Saledetail.Roomcost,Saledetail.Bfcost,"
            strSql = strSql & " Saledetail.Totalpax,Salestlink.Item,Salestlink.Stcode,Salestlink.Stdes,Salestlink.Stitem,Salestlink.Stcount,"
            strSql = strSql & " Salestlink.Cutlocation,Salestlink.Stcut,Salestlink.Cuttype,Salestlink.Costtype,Salestlink.Stquan,Salestlink.Cutquan,"
            strSql = strSql & " Salestlink.Stcost,Salestlink.Stpricetype,Salestlink.Stprice,Salestlink.Sumstcost,Salestlink.Sumstprice,"
            strSql = strSql & " Salestlink.Incomecode, Salestlink.Stusercode, Salestlink.Saleday"
            strSql = strSql & " FROM Saledetail LEFT OUTER JOIN Salestlink ON Saledetail.Docno = Salestlink.Docno "
            strSql = strSql & " AND Saledetail.Roomcode = Salestlink.Roomcode"
            strSql = strSql & " Where Saledetail.Docno = ? "
            myDA = New OleDbDataAdapter(strSql, myConn)
            myDA.SelectCommand.Parameters.AddWithValue("@Docno", myFormParameterStrA & "")
            myDA.Fill(myDs, "Salestlink")
            '-----------------------
            If myDs.Tables("Salehead").Rows.Count > 0 Then
                ' The amount is Totalall from Salehead, where PrintfolioSt uses Totalstamount and
                ' Printfolio uses Totalall from View_sale.
                myAmount = CDec(myDs.Tables("Salehead").Rows(0).Item("Totalall"))
                myTaxtype = myDs.Tables("Salehead").Rows(0).Item("Taxtype").ToString()
            End If
            ' There is no custom template and no myFolioPrinttype check here either.
            If (Not myTaxtype = "3") Then                      '-----------ถ้าเลือก Tax
                Reportfile = myReportPath & "\Rep_foliotaxdetail.mrt"
            Else
                Reportfile = myReportPath & "\Rep_foliotempdetail.mrt"
            End If
            myreport.ScriptLanguage = StiReportLanguageType.VB
            myreport.Load(Reportfile)
            myreport.Compile()
            myreport("CompanyName") = myCompanyName
            myreport("CompanySName") = myCompanySName
            myreport("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            myreport("CompanyTel") = myCompanyTel
            myreport("CompanyFax") = myCompanyFax
            myreport("CompanyMail") = myCompanyEmail
            myreport("CompanyWeb") = myCompanyWeb
            myreport("CompanyTax") = myCompanyTax

            myreport("Thaibaht") = ThaiBaht(myAmount)
            myreport("Engbaht") = EngBaht(myAmount)
            myreport("Printname") = myUserName

            myreport.RegData(myDs)
            If mChkprint_or_design = "D" Then
                myreport.Design()
            Else
                myreport.Show()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Every option except FOLIO hides the print conditions.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Hiding the group box does not reset ComboFOLIO or CheckBoxDetail, so their values are
        ' still in place if FOLIO is chosen again and are read by PrintData even while hidden.
        GroupBoxPrinttype.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        GroupBoxPrinttype.Visible = False
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        GroupBoxPrinttype.Visible = False
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to RadioButton6, the FOLIO option. It is the only
    ''' handler that shows the folio print conditions. The next two handlers are also wired to other
    ''' buttons than their names say, so read the Handles clause before editing.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        ' This handler sets Visible to True whether RadioButton6 was just checked or unchecked.
        ' Hiding the box when FOLIO is left depends on the other options' handlers.
        GroupBoxPrinttype.Visible = True
    End Sub

    ''' <summary>
    ''' Wired to RadioButton5 (deposit receipt), not RadioButton4.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        GroupBoxPrinttype.Visible = False
    End Sub

    ''' <summary>
    ''' Wired to RadioButton4 (plain receipt), not RadioButton6.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        GroupBoxPrinttype.Visible = False
    End Sub

    ''' <summary>
    ''' Only option 1 has a detailed layout, so for options 2 and 3 the detail box is unchecked as
    ''' well as hidden. PrintData and DesignReport read CheckBoxDetail.Checked even while it is
    ''' hidden, and with it checked they call nothing for options 2 and 3.
    ''' </summary>
    Private Sub ComboFOLIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboFOLIO.SelectedIndexChanged
        ' Example: an item text beginning with "2" unchecks and hides the box. Switching back to
        ' "1" then shows it unchecked, and plain Printfolio is called until the user checks it
        ' again.
        If (Mid(ComboFOLIO.Text, 1, 1) = "1") Then
            CheckBoxDetail.Visible = True
        Else
            CheckBoxDetail.Checked = False
            CheckBoxDetail.Visible = False
        End If
    End Sub
End Class
