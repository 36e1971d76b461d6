Imports DevComponents.DotNetBar.Rendering

''' <summary>
''' Edits the program-wide company settings. On load it checks the user's rights and fills the
''' controls from the Company table. Saving writes every control back in one transaction, then
''' copies the same values into the shared my* settings and closes the form. Each combo box carries
''' a code in the first character of its text, and that code is what gets stored.
''' </summary>
Public Class Frm_company
    ''' <summary>
    ''' Both flags start True, so a user with no matching Permission row keeps full access;
    ''' CleckPermission may lower them when the form loads.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanadd As Boolean = True

    ''' <summary>
    ''' Permissions are checked before ShowCompany fills the controls. Each call reopens the shared
    ''' myConn itself, so neither depends on the connection state the other leaves behind.
    ''' </summary>
    Private Sub Frm_company_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnOpenfiletax, "ค้นหาแฟ้มรายงาน")
        ToolTip.SetToolTip(BtnOpenfiletmp, "ค้นหาแฟ้มรายงาน")
        ToolTip.SetToolTip(BtnOpenfilefolio, "ค้นหาแฟ้ม Folio")
        ToolTip.SetToolTip(BtnOpenfiledeposit, "ค้นหาแฟ้มรายงาน")
        CleckPermission()
        ShowCompany()
    End Sub

    ''' <summary>
    ''' Enter and Down both send Tab to move focus to the next control, and Up sends Shift+Tab to go
    ''' back. F2 saves exactly as the toolbar button does, and F9 closes the form.
    ''' </summary>
    Private Sub Frm_company_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            AddData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Swallowing the Enter character keeps it from reaching the focused control after KeyDown has
    ''' already turned it into a Tab.
    ''' </summary>
    Private Sub Frm_company_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Looks up the row for the current user and this form's Name in Permission and copies its
    ''' Canopen and Canadd flags into the fields; with no row the True defaults stand.
    ''' </summary>
    Private Sub CleckPermission()
        Dim DbComm As New OleDb.OleDbCommand
        Dim DbDataReader As OleDb.OleDbDataReader
        Dim strSql As String
        Dim mFormname As String = Me.Name
        Try
            ' myConn is shared, so it is closed if left open and reopened with the current
            ' connection string before use; every method here follows the same pattern.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb matches ? placeholders by position, so the parameters below must be added in
            ' this order: user code first, form name second.
            strSql = "Select * From Permission Where Personcode=? "
            strSql = strSql & "And Formname=?"
            With DbComm
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                ' Concatenating with an empty string turns myUserCode into a String, so Nothing
                ' becomes an empty code rather than a null parameter.
                .Parameters.AddWithValue("?", "" & myUserCode)
                .Parameters.AddWithValue("?", mFormname)
                DbDataReader = .ExecuteReader()
            End With
            ' Read moves to the first matching row, and HasRows then tells whether any row exists;
            ' matches beyond the first are ignored.
            DbDataReader.Read()
            If DbDataReader.HasRows Then
                mCanopen = DbDataReader.Item("Canopen")
                mCanadd = DbDataReader.Item("Canadd")
                ' Disabling the button covers mouse use; AddData checks mCanadd again, so the F2
                ' shortcut is blocked too.
                If mCanadd = False Then ToolStripAdd.Enabled = False
                If mCanopen = False Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        AddData()
    End Sub

    ''' <summary>
    ''' Saves the form to the Company table. The statement has no Where clause, so it rewrites every
    ''' row of Company, while ShowCompany only shows the first. The shared settings are updated and
    ''' the form is closed only after the commit succeeds; on failure the form stays open with the
    ''' user's edits.
    ''' </summary>
    Private Sub AddData()
        'ต้องการบันทึกข้อมูลนี้หรือไม่
        If mCanadd = False Then Exit Sub
        If MessageBox.Show("ต้องการบันทึกข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim TransSql As OleDb.OleDbTransaction = Nothing
        Dim DbComm As New OleDb.OleDbCommand
        Dim strSql As String

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The transaction lets the Catch roll back the update if anything after this point
            ' throws.
            TransSql = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' Only the ? columns take parameters. Taxrate, Runningdigit, Datebegin, Transdays and
            ' Logclear are written straight into the SQL text, so they have no entry in the
            ' parameter list below. Adding or moving a ? column means adding its parameter at the
            ' matching position.
            strSql = "Update Company Set "
            strSql = strSql & "Companyname=?,"
            strSql = strSql & "CompanySname=?,"
            strSql = strSql & "Companyaddr1=?,"
            strSql = strSql & "Companyaddr2=?,"
            strSql = strSql & "Companytel=?,"
            strSql = strSql & "Companyfax=?,"
            strSql = strSql & "Companymail=?,"
            strSql = strSql & "Companyweb=?,"
            strSql = strSql & "Companytax=?,"
            strSql = strSql & "Companyreg=?,"
            strSql = strSql & "Settax=?,"
            strSql = strSql & "Taxrate=" & TxtTaxrate.Value & ","
            strSql = strSql & "Runningdoc=?,"
            ' Only the first character of the combo text is used as the digit count; for example,
            ' an item whose text begins with 6 stores 6. An empty combo makes CInt throw, and the
            ' Catch then rolls the transaction back.
            strSql = strSql & "Runningdigit=" & CInt(Mid(ComboRunningdigit.Text, 1, 1)) & ","
            ' Both dates pass through CheckDate and are embedded in the SQL as quoted literals.
            strSql = strSql & "Datebegin='" & CheckDate(TxtDatebegin.DateTime) & "',"
            strSql = strSql & "Transdays='" & CheckDate(TxtTransdays.DateTime) & "',"
            strSql = strSql & "ClearText=?,"
            strSql = strSql & "Printbilltype=?,"
            strSql = strSql & "Billtaxfile=?,"
            strSql = strSql & "Billtaxpreview=?,"
            strSql = strSql & "Billtmpfile=?,"
            strSql = strSql & "Billtmppreview=?,"
            strSql = strSql & "Depositfile=?,"
            strSql = strSql & "Depositpreview=?,"
            strSql = strSql & "FolioPrinttype=?,"
            strSql = strSql & "Foliofile=?,"
            strSql = strSql & "Foliopreview=?,"
            strSql = strSql & "Timechkin=?,"
            strSql = strSql & "Timechkout=?,"
            strSql = strSql & "Formcolor =?,"
            strSql = strSql & "Seekauto =?, "
            strSql = strSql & "Logclear=" & TxtLogclear.Value & " "
            With DbComm
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                .Transaction = TransSql
                ' Parameters are matched to the ? marks by position only. This list therefore
                ' follows the order of the ? columns in strSql: the ten text boxes, then Settax,
                ' Runningdoc, ClearText, Printbilltype, and so on down to Seekauto.
                .Parameters.AddWithValue("?", TxtCompanyname.Text)
                .Parameters.AddWithValue("?", TxtCompanySname.Text)
                .Parameters.AddWithValue("?", TxtCompanyaddr1.Text)
                .Parameters.AddWithValue("?", TxtCompanyaddr2.Text)
                .Parameters.AddWithValue("?", TxtCompanytel.Text)
                .Parameters.AddWithValue("?", TxtCompanyfax.Text)
                .Parameters.AddWithValue("?", TxtCompanymail.Text)
                .Parameters.AddWithValue("?", TxtCompanyweb.Text)
                .Parameters.AddWithValue("?", TxtCompanytax.Text)
                .Parameters.AddWithValue("?", TxtCompanyreg.Text)
                ' Combo values are stored as their first character, the leading code of the chosen
                ' item; ShowCompany relies on the same convention when it loads them back.
                .Parameters.AddWithValue("?", Mid(ComboSettax.Text, 1, 1))
                .Parameters.AddWithValue("?", Mid(ComboRunningdoc.Text, 1, 1))
                .Parameters.AddWithValue("?", Mid(ComboClearText.Text, 1, 1))
                .Parameters.AddWithValue("?", Mid(ComboPrintbilltype.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtBilltaxfile.Text)
                .Parameters.AddWithValue("?", Mid(ComboBilltaxpreview.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtBilltmpfile.Text)
                .Parameters.AddWithValue("?", Mid(ComboBilltmppreview.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtDepositfile.Text)
                .Parameters.AddWithValue("?", Mid(ComboDepositpreview.Text, 1, 1))
                .Parameters.AddWithValue("?", Mid(ComboFolioPrinttype.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtFoliofile.Text)
                .Parameters.AddWithValue("?", Mid(ComboFoliopreview.Text, 1, 1))
                .Parameters.AddWithValue("?", TxtTimechkin.Text)
                .Parameters.AddWithValue("?", TxtTimechkout.Text)
                .Parameters.AddWithValue("?", Mid(ComboFormcolor.Text, 1, 1))
                .Parameters.AddWithValue("?", Mid(ComboSeekauto.Text, 1, 1))
                .ExecuteNonQuery()
            End With
            ' The shared my* values are refreshed only after the commit, so a failed save never
            ' leaves them out of step with the database.
            TransSql.Commit()

            myCompanyName = TxtCompanyname.Text
            myCompanySName = TxtCompanySname.Text
            myCompanyAddr1 = TxtCompanyaddr1.Text
            myCompanyAddr2 = TxtCompanyaddr2.Text
            myCompanyTel = TxtCompanytel.Text
            myCompanyFax = TxtCompanyfax.Text
            myCompanyEmail = TxtCompanymail.Text
            myCompanyWeb = TxtCompanyweb.Text
            myCompanyTax = TxtCompanytax.Text
            myCompanyReg = TxtCompanyreg.Text
            ' These assignments repeat the same conversions used for the parameters, so the
            ' in-memory settings equal what was written; for example, myRunDigit gets the same
            ' integer as Runningdigit.
            mySetTax = Mid(ComboSettax.Text, 1, 1)
            myTaxrate = TxtTaxrate.Value
            myRunDoc = Mid(ComboRunningdoc.Text, 1, 1)
            myRunDigit = CInt(Mid(ComboRunningdigit.Text, 1, 1))
            myDatebegin = TxtDatebegin.DateTime.Date
            myTransdays = TxtTransdays.DateTime.Date
            myClearText = Mid(ComboClearText.Text, 1, 1)
            myPrintbilltype = Mid(ComboPrintbilltype.Text, 1, 1)
            myBilltaxfile = TxtBilltaxfile.Text
            myBilltaxpreview = Mid(ComboBilltaxpreview.Text, 1, 1)
            myBilltmpfile = TxtBilltmpfile.Text
            myBilltmppreview = Mid(ComboBilltmppreview.Text, 1, 1)
            myDepositfile = TxtDepositfile.Text
            myDepositpreview = Mid(ComboDepositpreview.Text, 1, 1)
            myFolioPrinttype = Mid(ComboFolioPrinttype.Text, 1, 1)
            myFoliofile = TxtFoliofile.Text
            myFoliopreview = Mid(ComboFoliopreview.Text, 1, 1)
            myTimechkin = TxtTimechkin.Text
            myTimechkout = TxtTimechkout.Text
            myFormcolor = Mid(ComboFormcolor.Text, 1, 1)
            mySeekauto = Mid(ComboSeekauto.Text, 1, 1)
            myLogclear = Convert.ToInt32(TxtLogclear.Value)

            ' Codes 1, 2 and 3 apply the Black, Silver and Blue ribbon schemes to the main form at
            ' once; any other code leaves the current scheme unchanged.
            If myFormcolor = "1" Then My.Forms.Frm_main.MainRibbonControl.Office2007ColorTable = eOffice2007ColorScheme.Black
            If myFormcolor = "2" Then My.Forms.Frm_main.MainRibbonControl.Office2007ColorTable = eOffice2007ColorScheme.Silver
            If myFormcolor = "3" Then My.Forms.Frm_main.MainRibbonControl.Office2007ColorTable = eOffice2007ColorScheme.Blue
            Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' TransSql is still Nothing if opening the connection or starting the transaction
            ' failed. Rollback is therefore wrapped in its own Try, and any error from it is
            ' ignored.
            Try
                TransSql.Rollback()
            Catch
            End Try
        Finally
            ' Finally closes myConn on both paths, after a commit or after a rollback.
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the controls from the first row of Company; with an empty table they keep their
    ''' designer values.
    ''' </summary>
    Private Sub ShowCompany()
        Dim DbComm As New OleDb.OleDbCommand
        Dim DbDataReader As OleDb.OleDbDataReader
        Dim strSql As String
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            strSql = "Select * From Company "
            With DbComm
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Connection = myConn
                DbDataReader = .ExecuteReader()
            End With
            ' Read positions on the first row, and HasRows only confirms the result is not empty,
            ' so further rows are never read.
            DbDataReader.Read()
            If DbDataReader.HasRows Then
                ' A DBNull column cannot be assigned to Text. The exception stops filling at that
                ' field and the Catch reports it, while later fields keep their previous values.
                TxtCompanyname.Text = DbDataReader.Item("CompanyName")
                TxtCompanySname.Text = DbDataReader.Item("CompanySName")
                TxtCompanyaddr1.Text = DbDataReader.Item("CompanyAddr1")
                TxtCompanyaddr2.Text = DbDataReader.Item("CompanyAddr2")
                TxtCompanytel.Text = DbDataReader.Item("CompanyTel")
                TxtCompanyfax.Text = DbDataReader.Item("CompanyFax")
                TxtCompanymail.Text = DbDataReader.Item("Companymail")
                TxtCompanyweb.Text = DbDataReader.Item("Companyweb")
                TxtCompanytax.Text = DbDataReader.Item("CompanyTax")
                TxtCompanyreg.Text = DbDataReader.Item("CompanyReg")
                ' Settax, Printbilltype and FolioPrinttype are selected by index: a stored code of
                ' 1 selects the first item and 2 the second. A code of 0 gives index -1 and clears
                ' the selection, and a code beyond the item count throws.
                ComboSettax.SelectedIndex = CInt(DbDataReader.Item("SetTax")) - 1
                TxtTaxrate.Value = DbDataReader.Item("Taxrate")
                ' The other combos are set through Text with the stored value as it is, not by
                ' index.
                ComboRunningdoc.Text = DbDataReader.Item("Runningdoc")
                ComboRunningdigit.Text = DbDataReader.Item("Runningdigit")
                TxtDatebegin.DateTime = DbDataReader.Item("Datebegin")
                TxtTransdays.DateTime = DbDataReader.Item("Transdays")
                ComboClearText.Text = DbDataReader.Item("ClearText")
                ComboPrintbilltype.SelectedIndex = CInt(DbDataReader.Item("Printbilltype")) - 1
                TxtBilltaxfile.Text = DbDataReader.Item("Billtaxfile")
                ComboBilltaxpreview.Text = DbDataReader.Item("Billtaxpreview")
                TxtBilltmpfile.Text = DbDataReader.Item("Billtmpfile")
                ComboBilltmppreview.Text = DbDataReader.Item("Billtmppreview")
                TxtDepositfile.Text = DbDataReader.Item("Depositfile")
                ComboDepositpreview.Text = DbDataReader.Item("Depositpreview")
                ComboFolioPrinttype.SelectedIndex = CInt(DbDataReader.Item("FolioPrinttype")) - 1
                TxtFoliofile.Text = DbDataReader.Item("Foliofile")
                ComboFoliopreview.Text = DbDataReader.Item("Foliopreview")
                TxtTimechkin.Text = DbDataReader.Item("Timechkin")
                TxtTimechkout.Text = DbDataReader.Item("Timechkout")
                ComboFormcolor.Text = DbDataReader.Item("Formcolor")
                ComboSeekauto.Text = DbDataReader.Item("Seekauto")
                ' AddData later writes this value straight into the SQL text and converts it to
                ' Int32 for myLogclear.
                TxtLogclear.Value = DbDataReader.Item("Logclear")
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Each browse button offers .mrt report files first (FilterIndex 1), with All files as a
    ''' fallback. It copies the chosen path into its text box only when the user confirms, so
    ''' cancelling keeps the previous path. The path reaches the database only when AddData runs.
    ''' </summary>
    Private Sub BtnOpenfiletax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfiletax.Click
        OpenFileDialog.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtBilltaxfile.Text = OpenFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the tax bill button, filling TxtBilltmpfile.
    ''' </summary>
    Private Sub BtnOpenfiletmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfiletmp.Click
        OpenFileDialog.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtBilltmpfile.Text = OpenFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, filling TxtFoliofile.
    ''' </summary>
    Private Sub BtnOpenfilefolio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfilefolio.Click
        OpenFileDialog.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtFoliofile.Text = OpenFileDialog.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same pattern, filling TxtDepositfile.
    ''' </summary>
    Private Sub BtnOpenfiledeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfiledeposit.Click
        OpenFileDialog.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TxtDepositfile.Text = OpenFileDialog.FileName
        End If
    End Sub

End Class
