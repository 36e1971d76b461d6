Imports System.Data.OleDb
Imports Stimulsoft.Report
Public Class Frm_repsale
    Dim mCanopen As Boolean = True
    ''' <summary>
    ''' The flags start True, so a user with no Permission row for this form keeps printing and
    ''' designing unless CleckPermission sets them False.
    ''' </summary>
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Sales reports, laid out as Frm_reprsv: a radio list of reports, a date range on Beginday and
    ''' one code or status field, over Salehead (summaries) and View_sale (room details).
    ''' </summary>
    Private Sub Frm_repsale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        ' Permissions are read before ClearText, so the toolbar is set before the first report is
        ' selected.
        Call CleckPermission()
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back through sent Tab keys; F4 clears, F5
    ''' previews, F6 designs and F9 closes.
    ''' </summary>
    Private Sub Frm_repsale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData()
        End If
        If e.KeyCode = Keys.F6 Then
            Call DesignReport()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_repsale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Swallows the Enter character after KeyDown has already sent a Tab for it.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.DateTime = Date.Now
        RadioButton1.Checked = True
        ' Called directly because checking an already checked RadioButton1 raises no
        ' CheckedChanged, and the handler also resets the status combo and clears the code box.
        Call RadioButton_CheckedChanged(RadioButton1, EventArgs.Empty)
        RadioButton1.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    Private Sub PrintData()
        ' F5 reaches here even when the print button is disabled, so the flag is checked again.
        If mCanprint = False Then Exit Sub
        Call ShowReport(False)
    End Sub

    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Call ShowReport(True)
    End Sub

    ''' <summary>
    ''' Fills the chosen report's table and previews it, or opens it in the designer. Only the
    ''' preview stops on an empty result, as in the other report forms.
    ''' </summary>
    Private Sub ShowReport(ByVal mDesign As Boolean)
        ' Salehead is the default source. The two detail reports switch to View_sale, and mTable
        ' follows so the DataSet table carries the source's name.
        Dim mSQL As String = "Select * From Salehead "
        Dim mTable As String = "Salehead"
        Dim mReport As String = ""
        ' The filter value defaults to the code box, and the status report replaces it below.
        Dim mCode As String = TxtCode.Text
        ' The heading text starts with the date range, and the filter label and value are appended
        ' when a filter applies.
        Dim mstr As String = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
        Dim myAdapter As OleDbDataAdapter
        Dim myDataSet As DataSet
        Dim FormRpt As New StiReport

        If RadioButton8.Checked = True Or RadioButton9.Checked = True Then
            mSQL = "Select * From View_sale "
            mTable = "View_sale"
        End If
        ' Every report filters Beginday on the date range, with both ends included. The dates are
        ' written into the SQL text, so only the filter value is a parameter.
        mSQL = mSQL & " Where Beginday Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
        If RadioButton1.Checked = True Then mReport = "Rep_salebyday"
        If RadioButton2.Checked = True Then
            mReport = "Rep_salebystatus"
            ' Each filtering report adds exactly one ? mark, and only one radio button is checked
            ' at a time, so the query holds at most one parameter.
            mSQL = mSQL & " And Salestatus = ? "
            mCode = Mid(ComboSalestatus.Text, 1, 1)
            mstr = mstr & Label3.Text & " : " & ComboSalestatus.Text & " "
        End If
        If RadioButton3.Checked = True Then
            mReport = "Rep_salebyarcode"
            mSQL = mSQL & " And Arcode = ? "
        End If
        If RadioButton4.Checked = True Then
            mReport = "Rep_salebysalecode"
            mSQL = mSQL & " And Salecode = ? "
        End If
        If RadioButton5.Checked = True Then
            mReport = "Rep_salebyusercode"
            mSQL = mSQL & " And Usercode = ? "
        End If
        If RadioButton6.Checked = True Then mReport = "Rep_salemoney"
        If RadioButton7.Checked = True Then mReport = "Rep_saleprofit"
        If RadioButton8.Checked = True Then mReport = "Rep_saledetailbyday"
        If RadioButton9.Checked = True Then
            mReport = "Rep_saledetailbyroom"
            mSQL = mSQL & " And Roomtypecode = ? "
        End If
        ' TxtCode is visible only for the customer, seller, user and room type reports, so the
        ' status report's heading gets the combo text added above and no code line.
        If TxtCode.Visible = True Then mstr = mstr & Label3.Text & " : " & TxtCode.Text & " "
        mSQL = mSQL & " Order By Docno"

        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myAdapter = New OleDbDataAdapter(mSQL, myConn)
            ' A parameter is added only when a filtering report put a ? into the SQL. An empty
            ' code box is still sent, as an empty string.
            If InStr(mSQL, "?") > 0 Then
                myAdapter.SelectCommand.Parameters.AddWithValue("@Code", mCode)
            End If
            myDataSet = New DataSet
            myAdapter.Fill(myDataSet, mTable)
            ' Design goes on with an empty table so the layout can be edited. Exit Sub still runs
            ' the Finally block.
            If mDesign = False And myDataSet.Tables(mTable).Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            FormRpt.ScriptLanguage = StiReportLanguageType.VB
            ' The template file is the mReport name chosen above with .mrt appended, in
            ' myReportPath.
            FormRpt.Load(myReportPath & "\" & mReport & ".mrt")
            FormRpt.Compile()
            FormRpt("Companyname") = myCompanyName
            FormRpt("Printname") = myUserName
            FormRpt("ShowCondition") = mstr
            FormRpt.RegData(myDataSet)
            If mDesign = True Then
                FormRpt.Design()
            Else
                FormRpt.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Runs on success, on error and on the early exit, so the cursor and the shared
            ' connection are always reset.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads Canopen, Canprint and Candesign for myUserCode on this form and disables the matching
    ''' toolbar buttons. Without a row every flag stays True.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCommand As New OleDbCommand
        Dim mSQL As String
        Try
            With myConn
                ' Closes the shared connection if another method left it open, so Open does not
                ' fail.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            Dim Reader As OleDbDataReader
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' Parameters are bound by order, so Personcode must stay added before Formname to
                ' match the two ? marks.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
            End With
            Reader = mCommand.ExecuteReader()
            Reader.Read()
            ' Only the first Permission row is read, and its three columns are converted
            ' implicitly to Boolean.
            If Reader.HasRows = True Then
                mCanopen = Reader("Canopen")
                mCanprint = Reader("Canprint")
                mCandesign = Reader("Candesign")
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            Reader.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' On failure the flags keep their True defaults and both toolbar buttons stay enabled.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the field the checked report filters on: the status combo for RadioButton2, the code
    ''' box with its lookup for the customer, seller, user and room type reports, nothing otherwise.
    ''' </summary>
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, RadioButton6.CheckedChanged, RadioButton7.CheckedChanged, RadioButton8.CheckedChanged, RadioButton9.CheckedChanged
        Label3.Text = ""
        If RadioButton2.Checked = True Then Label3.Text = "สถานะ"
        If RadioButton3.Checked = True Then Label3.Text = "รหัสลูกค้า"
        If RadioButton4.Checked = True Then Label3.Text = "รหัสผู้ขาย"
        If RadioButton5.Checked = True Then Label3.Text = "รหัสผู้บันทึก"
        If RadioButton9.Checked = True Then Label3.Text = "รหัสประเภทห้องพัก"
        Label3.Visible = Label3.Text <> ""
        ' The combo is reset to the first status on every switch, which needs it to hold at least
        ' one item.
        ComboSalestatus.SelectedIndex = 0
        ComboSalestatus.Visible = RadioButton2.Checked
        ' The code is cleared on every switch, so a value typed for one report is not used as
        ' another report's filter.
        TxtCode.Text = ""
        ' For RadioButton2 the combo replaces the code box, so the text box and its lookup button
        ' stay hidden.
        TxtCode.Visible = Label3.Visible And RadioButton2.Checked = False
        BtnSeek1.Visible = TxtCode.Visible
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the checked report, modally, and copies
    ''' myFormParameterStrA into TxtCode after it closes. The button is visible only for reports
    ''' that have a lookup here.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton3.Checked = True Then
            Dim mySeekform As New Frm_seekarcode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        ' Seller and user codes share one person lookup dialog.
        If RadioButton4.Checked = True Or RadioButton5.Checked = True Then
            Dim mySeekform As New Frm_seekpersoncode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton9.Checked = True Then
            Dim mySeekform As New Frm_seekroomtypecode
            mySeekform.Location = New Point(159, 101)
            mySeekform.ShowDialog(Me)
            mySeekform.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
    End Sub

End Class
