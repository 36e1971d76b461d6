' Builds goods-receipt reports with the Stimulsoft report engine for a date range, using one of
' six report modes chosen by RadioButton1 to RadioButton6: all receipts, or receipts filtered by
' recording user, receipt type, tax type, product code or supplier code. On load, CleckPermission
' reads the current user's Permission row for this form into three flags, which gate PrintData and
' DesignReport and disable toolbar items. Each radio button's CheckedChanged handler shows the
' inputs its mode needs. BtnSeek opens a lookup dialog, and ShowSeekcode then checks the returned
' code against the database before putting it in TxtCode. Each method that queries closes the
' shared myModule.myConn if it is open, reopens it from myModule.myStrConn and closes it again, so
' none relies on a connection left open by another.
Imports System.Data.OleDb

Public Class Frm_reprecvst
    ''' <summary>
    ''' Permission flags start True and stay True when CleckPermission finds no Permission row.
    ''' mCanprint gates PrintData and mCandesign gates DesignReport. mCanopen is only read in
    ''' CleckPermission, where a False value forces the other two to False.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Permissions are read before ClearText, so the toolbar items are already disabled as needed
    ''' before the user can act.
    ''' </summary>
    Private Sub Frm_reprecvst_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหารหัส")
        '--
        CleckPermission()
        '--
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Keyboard navigation and shortcuts: Enter and Down move focus forward by sending Tab, and Up
    ''' sends Shift+Tab ("+" is the SendKeys Shift prefix). F4 resets the inputs, F5 prints, F6
    ''' opens the designer and F9 closes the form, the same actions the toolbar items call.
    ''' </summary>
    Private Sub Frm_reprecvst_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        'ปุ่ม Enter กด Tab แถดไปช่องถัดไป
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            '
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            '
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")

            'ปุ่ม Function
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already turned Enter into a Tab, so the Enter character is marked handled here
    ''' and is not also delivered to the focused control.
    ''' </summary>
    Private Sub Frm_reprecvst_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Puts the form back into the first report mode (date range only), with both dates set to
    ''' today and the code-lookup and type inputs hidden.
    ''' </summary>
    Private Sub ClearText()
        TxtCode.Text = ""
        TxtBeginday.DateTime = Now.Date
        TxtEndday.DateTime = Now.Date
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = False
        TxtCode.Visible = False
        BtnSeek.Visible = False
        LabelRecvsttype.Visible = False
        ComboRecvsttype.Visible = False
        ' Setting Checked raises RadioButton1_CheckedChanged only when the value actually changes;
        ' that handler is the one that also hides ComboRecvsttax.
        RadioButton1.Checked = True
        RadioButton1.Focus()
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the current mode: the person lookup for mode 2, the
    ''' product lookup for mode 5 and the supplier lookup for mode 6. BtnSeek is only made visible
    ''' in those three modes.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSeek.Click
        Dim f As Frm_seekpersoncode
        Dim g As Frm_seekstcode
        Dim h As Frm_seekapcode
        If RadioButton2.Checked = True Then
            f = New Frm_seekpersoncode
            f.Location = New Drawing.Point(159, 101)
            ' ShowDialog blocks until the dialog closes, so disposing right after it is done only
            ' once the user has finished with it.
            f.ShowDialog(Me)
            f.Dispose()
        End If
        '
        If RadioButton5.Checked = True Then
            g = New Frm_seekstcode
            g.Location = New Drawing.Point(159, 101)
            g.ShowDialog(Me)
            g.Dispose()
        End If
        '
        If RadioButton6.Checked = True Then
            h = New Frm_seekapcode
            h.Location = New Drawing.Point(159, 101)
            h.ShowDialog(Me)
            h.Dispose()
        End If
        '
        Call ShowSeekcode(myModule.myFormParameterStrA)
    End Sub

    ''' <summary>
    ''' Checks that SeekCode exists in the table for the current mode (Personcode, Stcodehead or
    ''' Apcode) and copies the stored code into TxtCode. If no row matches, TxtCode keeps its
    ''' previous text. Any exception is shown in a warning box and the connection is closed.
    ''' </summary>
    Private Sub ShowSeekcode(ByVal SeekCode As String)
        Dim myCmd As New OleDb.OleDbCommand
        Dim myDR As OleDbDataReader = Nothing
        Dim SqlStr As String
        Try
            ' An empty code returns before the connection is touched, so cancelling the lookup
            ' leaves TxtCode unchanged. A Nothing value would throw here, inside Try, and end in
            ' the warning box.
            If SeekCode.Length = 0 Then Exit Sub
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            If RadioButton2.Checked = True Then
                SqlStr = "Select * From Personcode Where Personcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    ' OleDb binds "?" placeholders by position, not by name, so the "@..." names
                    ' only label the values; the order in which parameters are added is what
                    ' counts.
                    .Parameters.AddWithValue("@Personcode", SeekCode)
                    myDR = .ExecuteReader
                End With
                ' Read moves to the first row. HasRows only tells whether the query returned
                ' anything, so the field read is guarded by it. For example, with mode 5 and an
                ' existing Stcode "A01", TxtCode becomes "A01".
                myDR.Read()
                If myDR.HasRows Then
                    TxtCode.Text = myDR("Personcode")
                End If
            End If
            '
            If RadioButton5.Checked = True Then
                SqlStr = "Select * From Stcodehead Where Stcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", SeekCode)
                    myDR = .ExecuteReader
                End With
                myDR.Read()
                If myDR.HasRows Then
                    TxtCode.Text = myDR("Stcode")
                End If
            End If
            '
            If RadioButton6.Checked = True Then
                SqlStr = "Select * From Apcode Where Apcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Apcode", SeekCode)
                    myDR = .ExecuteReader
                End With
                myDR.Read()
                If myDR.HasRows Then
                    TxtCode.Text = myDR("Apcode")
                End If
            End If
            ' The reader is closed before the connection it runs on.
            myDR.Close()
            myModule.myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    ''' <summary>
    ''' Prints the report for the checked mode. Each branch builds a Select on Recvsthead (or
    ''' View_recvst in mode 5) limited to the date range and ordered by Days then Docno. It fills a
    ''' DataSet, stops with a message if no rows came back, then loads the matching .mrt file,
    ''' compiles it, sets the Companyname, Printname and ShowCondition variables, registers the data
    ''' and shows the preview.
    ''' </summary>
    Private Sub PrintData()
        Dim myCmd As OleDbCommand
        Dim SqlStr As String
        Dim ShowCondition As String
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Dim RepName As String
        Dim myReport As Stimulsoft.Report.StiReport
        Dim TableName As String
        Dim UserName As String
        Dim MyDr As OleDbDataReader
        Dim StrUse As String
        Dim ShowApname As String
        Dim StrAP As String
        Dim ApName As String
        Dim StrCode As String

        Try
            ' This check sits inside Try, so returning here still runs Finally. Finally resets the
            ' cursor and calls Close, which does nothing on a connection that is already closed.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            myReport = New Stimulsoft.Report.StiReport
            myCmd = New OleDbCommand
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            ' Mode 1 filters by date range only. Both bounds are text from myModule.SeekDate
            ' placed directly in the SQL, and Between includes both end days.
            If RadioButton1.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstday.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & " Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                ShowCondition = "ตั้งแต่วันที่  " & TxtBeginday.Text & _
                                "  ถึงวันที่  " & TxtEndday.Text
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                ' With no matching rows, the user is told and no report is loaded. Exit Sub here
                ' still passes through Finally.
                If myDs.Tables(TableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myModule.myConn.Close()
                    Exit Sub
                End If
                ' The script language is set before Load and Compile. The variable assignments
                ' come after Compile, so they set values on the compiled report.
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.Compile()
                '
                myReport("Companyname") = myModule.myCompanyName
                myReport("Printname") = myModule.myUserName
                myReport("ShowCondition") = ShowCondition
                '
                myReport.RegData(myDs)
                myReport.Show()
            End If
            '
            If RadioButton2.Checked = True Then
                ' UserName starts empty, so ShowCondition can still be built when no Personcode
                ' row matches TxtCode.
                UserName = ""
                RepName = myModule.myReportPath & "\Rep_recvstuser.mrt"
                ' The person's name is looked up first so that it can appear in the report's
                ' condition text next to the code.
                StrUse = "Select * From Personcode Where Personcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrUse
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Personcode", TxtCode.Text)
                    MyDr = .ExecuteReader
                End With
                MyDr.Read()
                If MyDr.HasRows Then
                    UserName = MyDr("Personname")
                End If
                ' The reader must be closed before the adapter runs its own command on the same
                ' connection.
                MyDr.Close()
                'ยอดการรับสินค้า
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                ' The dates are already inline, so Usercode is the only "?" and gets the single
                ' parameter added below.
                SqlStr = SqlStr & " And Usercode =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                ShowCondition = "ตั้งแต่วันที่  " & TxtBeginday.Text & _
                                "  ถึงวันที่  " & TxtEndday.Text & _
                                " รหัสผู้บันทึก : " & TxtCode.Text & _
                                "  ชื่อ : " & UserName
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", TxtCode.Text)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                If myDs.Tables(TableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myModule.myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.Compile()
                '
                myReport("Companyname") = myModule.myCompanyName
                myReport("Printname") = myModule.myUserName
                myReport("ShowCondition") = ShowCondition
                '
                myReport.RegData(myDs)
                myReport.Show()
            End If
            '
            If RadioButton3.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstbytype.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Recvtype =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                ShowCondition = "ตั้งแต่วันที่  " & TxtBeginday.Text & _
                                "  ถึงวันที่  " & TxtEndday.Text & _
                                " ชนิดการซื้อ : " & ComboRecvsttype.Text
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                ' Mid(text, 1, 1) keeps only the leading character. For example, item text "2 abc"
                ' sends "2", and empty text sends "".
                myAdapter.SelectCommand.Parameters.AddWithValue("@Recvtype", Mid(ComboRecvsttype.Text, 1, 1))
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                If myDs.Tables(TableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myModule.myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.Compile()
                '
                myReport("Companyname") = myModule.myCompanyName
                myReport("Printname") = myModule.myUserName
                myReport("ShowCondition") = ShowCondition
                '
                myReport.RegData(myDs)
                myReport.Show()
            End If
            '
            If RadioButton4.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstbytax.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Taxtype =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                ShowCondition = "ตั้งแต่วันที่  " & TxtBeginday.Text & _
                                "  ถึงวันที่  " & TxtEndday.Text & _
                                " ชนิดภาษี : " & ComboRecvsttax.Text
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Taxtype", Mid(ComboRecvsttax.Text, 1, 1))
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                If myDs.Tables(TableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myModule.myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.Compile()
                '
                myReport("Companyname") = myModule.myCompanyName
                myReport("Printname") = myModule.myUserName
                myReport("ShowCondition") = ShowCondition
                '
                myReport.RegData(myDs)
                myReport.Show()
            End If
            '
            If RadioButton5.Checked = True Then
                ' In this branch ShowApname receives the product description (Stdes), which the
                ' condition text shows next to the product code.
                ShowApname = ""
                RepName = myModule.myReportPath & "\Rep_recvstbyst.mrt"
                StrCode = "Select * From Stcodehead Where Stcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrCode
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Stcode", TxtCode.Text)
                    MyDr = .ExecuteReader
                End With
                MyDr.Read()
                If MyDr.HasRows Then
                    ShowApname = MyDr("Stdes")
                End If
                MyDr.Close()
                ' Mode 5 reads View_recvst rather than Recvsthead because the Stcode filter column
                ' comes from that view. The DataSet table is named to match.
                SqlStr = "Select * From View_recvst "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Stcode =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "View_recvst"
                ShowCondition = "ตั้งแต่วันที่  " & TxtBeginday.Text & _
                                "  ถึงวันที่  " & TxtEndday.Text & _
                                " รหัสสินค้า : " & TxtCode.Text & _
                                "  ชื่อสินค้า :  " & ShowApname
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtCode.Text)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                If myDs.Tables(TableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myModule.myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.Compile()
                '
                myReport("Companyname") = myModule.myCompanyName
                myReport("Printname") = myModule.myUserName
                myReport("ShowCondition") = ShowCondition
                '
                myReport.RegData(myDs)
                myReport.Show()
            End If
            '
            If RadioButton6.Checked = True Then
                ' Mode 6 looks up the supplier name (Apname) for the condition text, then filters
                ' receipts by Apcode.
                ApName = ""
                RepName = myModule.myReportPath & "\Rep_recvstbyap.mrt"
                StrAP = "Select * From Apcode Where Apcode=?"
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = StrAP
                    .Connection = myModule.myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Apcode", TxtCode.Text)
                    MyDr = .ExecuteReader
                End With
                MyDr.Read()
                If MyDr.HasRows Then
                    ApName = MyDr("Apname")
                End If
                MyDr.Close()
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Apcode =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                ShowCondition = "ตั้งแต่วันที่  " & TxtBeginday.Text & _
                                "  ถึงวันที่  " & TxtEndday.Text & _
                                " รหัสผู้จำหน่าย : " & TxtCode.Text & _
                                "  ชื่อผู้จำหน่าย :  " & ApName
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Apcode", TxtCode.Text)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                If myDs.Tables(TableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myModule.myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.Compile()
                '
                myReport("Companyname") = myModule.myCompanyName
                myReport("Printname") = myModule.myUserName
                myReport("ShowCondition") = ShowCondition
                '
                myReport.RegData(myDs)
                myReport.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myModule.myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer on the .mrt file for the checked mode, registering the same
    ''' query data that PrintData uses so the designer can see the fields. Unlike PrintData, it
    ''' skips the name lookups and the empty-result check, so the designer opens even when no rows
    ''' match. It also sets no report variables.
    ''' </summary>
    Private Sub DesignReport()
        Dim SqlStr As String
        Dim myAdapter As OleDbDataAdapter
        Dim myDs As DataSet
        Dim RepName As String
        Dim myReport As Stimulsoft.Report.StiReport
        Dim TableName As String
        ' This check comes before Try, so returning here skips Finally. The connection has not
        ' been opened yet at this point.
        If mCandesign = False Then Exit Sub
        myReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstday.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & " Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                ' Here Compile is called on the new report before Load, and the designer then
                ' works on the loaded file. The same order is used in every branch of this method.
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.RegData(myDs)
                myReport.Design()
            End If
            '
            If RadioButton2.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstuser.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Usercode =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                ' The "?" and parameter order follow the same rule as in PrintData: the dates are
                ' inline, and the single parameter fills the one placeholder.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", TxtCode.Text)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.RegData(myDs)
                myReport.Design()
            End If
            '
            If RadioButton3.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstbytype.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Recvtype =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                ' The receipt type again comes from the first character of the combo text,
                ' matching what PrintData sends.
                myAdapter.SelectCommand.Parameters.AddWithValue("@Recvtype", Mid(ComboRecvsttype.Text, 1, 1))
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.RegData(myDs)
                myReport.Design()
            End If
            '
            If RadioButton4.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstbytax.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Taxtype =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Taxtype", Mid(ComboRecvsttax.Text, 1, 1))
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.RegData(myDs)
                myReport.Design()
            End If
            '
            If RadioButton5.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstbyst.mrt"
                ' As in PrintData, mode 5 reads View_recvst so that Stcode can be filtered.
                SqlStr = "Select * From View_recvst "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Stcode =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "View_recvst"
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtCode.Text)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.RegData(myDs)
                myReport.Design()
            End If
            '
            If RadioButton6.Checked = True Then
                RepName = myModule.myReportPath & "\Rep_recvstbyap.mrt"
                SqlStr = "Select * From Recvsthead "
                SqlStr = SqlStr & "Where Days Between " & myModule.SeekDate(TxtBeginday.DateTime) & _
                                 " And " & myModule.SeekDate(TxtEndday.DateTime)
                SqlStr = SqlStr & " And Apcode =? "
                SqlStr = SqlStr & " Order By Days,Docno"
                TableName = "Recvsthead"
                myAdapter = New OleDb.OleDbDataAdapter(SqlStr, myModule.myConn)
                myAdapter.SelectCommand.Parameters.AddWithValue("@Apcode", TxtCode.Text)
                myDs = New DataSet()
                myAdapter.Fill(myDs, TableName)
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(RepName)
                myReport.RegData(myDs)
                myReport.Design()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myModule.myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the Permission row for myModule.myUserCode and this form's Name into the three flags
    ''' and disables the matching toolbar items. For example, Canopen=True, Canprint=False and
    ''' Candesign=True disables only ToolStripPrint. Canopen=False disables both print and design.
    ''' No row leaves everything enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim MyCmd As New OleDb.OleDbCommand
        Dim MyDr As OleDbDataReader
        Dim FormName As String = Me.Name
        Dim StrSql As String
        Try
            With myModule.myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myModule.myStrConn
                .Open()
            End With
            'ดูสิทธิ์ว่าสามารถเปิดฟอร์มหรือไม่
            StrSql = "Select * From Permission Where Personcode=? "
            ' The two "?" are filled in order: first the user code, then the form name.
            StrSql = StrSql & "And Formname=?"
            With MyCmd
                .CommandType = CommandType.Text
                .CommandText = StrSql
                .Connection = myModule.myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", myModule.myUserCode)
                .Parameters.AddWithValue("@Formname", FormName)
                MyDr = .ExecuteReader
            End With
            MyDr.Read()
            If MyDr.HasRows Then
                ' The Canopen, Canprint and Candesign columns are assigned straight to Boolean
                ' fields, so they must hold values that convert to Boolean.
                mCanopen = MyDr("Canopen")
                mCanprint = MyDr("Canprint")
                mCandesign = MyDr("Candesign")
                If mCanprint = False Then ToolStripPrint.Enabled = False
                ' Closing access turns off printing and design as well. This only sets the flags
                ' and toolbar state; the form itself stays open.
                If mCanopen = False Then
                    mCanprint = False
                    mCandesign = False
                    ToolStripPrint.Enabled = False
                    ' The connection may be closed here and again after the If block; Close on an
                    ' already closed connection does nothing.
                    myModule.myConn.Close()
                End If
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myModule.myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myModule.myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each CheckedChanged handler sets the visibility of every mode-dependent control, whether its
    ''' button is being checked or unchecked. Mode 1 needs only the two dates.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton1.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = False
        TxtCode.Visible = False
        BtnSeek.Visible = False
        LabelRecvsttype.Visible = False
        ComboRecvsttype.Visible = False
        ComboRecvsttax.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 2 asks for a recording-user code. TxtCode is cleared so that a code picked in another
    ''' mode is not carried over.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton2.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสผู้บันทึก"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = True
        LabelRecvsttype.Visible = False
        ComboRecvsttype.Visible = False
        ComboRecvsttax.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 3 shows the receipt-type combo and selects its first item, which needs the combo to
    ''' contain at least one item. It shares LabelRecvsttype with mode 4 under a different caption.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton3.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = False
        TxtCode.Visible = False
        BtnSeek.Visible = False
        LabelRecvsttype.Visible = True
        LabelRecvsttype.Text = "ชนิดการซื้อ"
        ComboRecvsttype.Visible = True
        ComboRecvsttype.SelectedIndex = 0
        ComboRecvsttax.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 4 reuses LabelRecvsttype with the tax caption and shows ComboRecvsttax instead of the
    ''' receipt-type combo, again selecting its first item.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton4.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = False
        TxtCode.Visible = False
        BtnSeek.Visible = False
        LabelRecvsttype.Visible = True
        LabelRecvsttype.Text = "ชนิดภาษี"
        ComboRecvsttype.Visible = False
        ComboRecvsttax.Visible = True
        ComboRecvsttax.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mode 5 asks for a product code, which BtnSeek looks up in Stcodehead, and clears any earlier
    ''' code.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton5.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสสินค้า"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = True
        LabelRecvsttype.Visible = False
        ComboRecvsttype.Visible = False
        ComboRecvsttax.Visible = False
    End Sub

    ''' <summary>
    ''' Mode 6 asks for a supplier code, which BtnSeek looks up in Apcode, and clears any earlier
    ''' code.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RadioButton6.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสผู้จำหน่าย"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = True
        LabelRecvsttype.Visible = False
        ComboRecvsttype.Visible = False
        ComboRecvsttax.Visible = False
    End Sub
End Class
