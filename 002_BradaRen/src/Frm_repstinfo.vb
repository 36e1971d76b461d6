' Builds and shows stock-remaining reports from the Stcodehead table and two views, or opens the
' chosen report template in the Stimulsoft designer, depending on which of six radio buttons is
' checked. The radio button handlers show or hide the code text boxes, the seek buttons fill those
' boxes through lookup dialogs, and PrintData and DesignReport read them as query parameters.
' Every database step reopens the shared myConn from myStrConn and closes it again, so no method
' expects the connection to stay open between calls. CleckPermission runs on load and sets the
' three permission flags that PrintData and DesignReport check before doing any work.
Imports System.Data.OleDb
Imports Stimulsoft.Report

Public Class Frm_repstinfo
    ''' <summary>
    ''' Permission flags start as True, so if CleckPermission finds no Permission row for this user
    ''' and form, printing and designing stay allowed. CleckPermission overwrites them on load from
    ''' the Canopen, Canprint and Candesign columns.
    ''' </summary>
    Private mCanopen As Boolean = True
    Private mCanprint As Boolean = True
    Private mCandesign As Boolean = True
#Region "Load"
    Private Sub Frm_repstinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnSeekbegin, "ค้นหารหัส")
        Me.ToolTip.SetToolTip(Me.BtnSeekend, "ค้นหารหัส")
        ' The permission check runs before ClearText, so the toolbar buttons are already disabled
        ' when the form first shows the default report choice.
        Call Me.CleckPermission() 'เรียกใช้ฟังก์ชันตรวจสอบสิทธิ์การใช้งาน
        Call Me.ClearText()
    End Sub
#End Region
#Region "KeyDown"
    Private Sub Frm_repstinfo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab. The
        ' function keys call the same methods as the toolbar. F5 and F6 still respect permissions,
        ' because PrintData and DesignReport check the flags themselves rather than relying on the
        ' disabled toolbar buttons.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            Call Me.ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call Me.PrintData()
        ElseIf e.KeyCode = Keys.F6 Then
            Call Me.DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub
#End Region
#Region "KeyPress"
    Private Sub Frm_repstinfo_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is already turned into a Tab in KeyDown, so the Enter character is marked handled
        ' here and does not also reach the focused control.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
#End Region
#Region "ToolStripClear"
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call Me.ClearText()
    End Sub
#End Region
#Region "ClearText"
    ''' <summary>
    ''' Resets the form to the first report layout, which shows both code boxes and the start-code
    ''' label text. Setting Checked in code does not raise RadioButton1's Click handler, so the
    ''' visibility changes from that handler are repeated here.
    ''' </summary>
    Private Sub ClearText()
        Me.TxtCodebegin.Text = ""
        Me.LabelCodebegin.Visible = True
        Me.LabelCodebegin.Text = "ตั้งแต่รหัส"
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekbegin.Visible = True

        Me.TxtCodeend.Text = ""
        Me.LabelCodeend.Visible = True
        Me.TxtCodeend.Visible = True
        Me.BtnSeekend.Visible = True

        Me.RadioButton1.Checked = True
        Me.RadioButton1.Focus()
    End Sub
#End Region
#Region "ToolStripExit"
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
#End Region
#Region "ToolStripPrint"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call Me.PrintData()
    End Sub
#End Region
#Region "Printdata"
    ''' <summary>
    ''' Runs the query for whichever radio button is checked, stops with a message if no rows come
    ''' back, and otherwise loads the matching .mrt template from myReportPath. It then compiles the
    ''' template, passes the company name, user name and condition text, registers the DataSet and
    ''' shows the preview. Each branch tests its own radio button with a separate If, and every
    ''' branch ends with the connection closed by Finally.
    ''' </summary>
    Private Sub PrintData()
        Dim mySql, SqlTitle, myCondition As String
        Dim myData As OleDbDataAdapter
        Dim myDs As DataSet
        Dim mComm As OleDbCommand
        Dim mReportPath As String
        Dim report As StiReport
        Try
            ' This Exit Sub is inside the Try, so Finally still runs. It resets the cursor and
            ' closes myConn even though nothing was opened.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            report = New StiReport()
            mComm = New OleDbCommand
            With myConn
                ' Closing an already open connection first lets ConnectionString be reassigned,
                ' because it cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton1.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremain.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' OleDb parameters are positional, so the two AddWithValue calls must stay in the
                ' same order as the placeholders: start code first, end code second. Between is
                ' inclusive. With start A001 and end A010, both A001 and A010 are returned,
                ' compared as text. If both boxes are empty, the query matches only empty codes
                ' and normally ends at the no-data message.
                mySql &= " Where Stcode Between ? And ? "
                mySql &= " And Cuttype='Y' "
                mySql &= " Order By Stcode"
                ' SqlTitle names the DataTable that RegData registers. The template binds to its
                ' data source by this name, so changing it here would break the template binding
                ' unless the template is changed as well.
                SqlTitle = "Stcodehead"
                ' This condition text is passed to the template as ShowCondition, so the printed
                ' range matches what the user typed.
                myCondition = "ตั้งแต่รหัส :  " & Me.TxtCodebegin.Text & "  ถึงรหัส  :  " & Me.TxtCodeend.Text
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodeend.Text)
                myDs = New DataSet
                myData.Fill(myDs, SqlTitle)
                'ตรวจสอบการเรียกดูข้อมูลผิดพลาดหรือไม่
                If myDs.Tables(SqlTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The template is loaded and compiled before the three named values are assigned,
                ' and those names must match variables defined in the .mrt file.
                report.Load(mReportPath)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = myCondition
                report.RegData(myDs)
                report.Show()
            End If
            'รายงานสินค้าคงเหลือตามกลุ่ม
            If RadioButton2.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremainbygroup.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' In group mode, TxtCodebegin holds the group code and is the only parameter.
                ' TxtCodeend holds the group description filled by ShowStgroupcode and is used
                ' only in the condition text.
                mySql &= "Where  Stgroupcode = ? "
                mySql &= "And Cuttype='Y' "
                mySql &= " Order By Stcode"
                SqlTitle = "Stcodehead"
                myCondition = "กลุ่มสินค้า   " & Me.TxtCodebegin.Text & " : " & Me.TxtCodeend.Text
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myDs = New DataSet
                myData.Fill(myDs, SqlTitle)
                'ตรวจสอบการเรียกดูข้อมูลผิดพลาดหรือไม่
                If myDs.Tables(SqlTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = myCondition
                report.RegData(myDs)
                report.Show()
            End If
            'รายงานสินค้าคงเหลือต่ำกว่ากำหนด
            If RadioButton3.Checked = True Then
                mReportPath = myReportPath & "\Rep_stminquan.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' This branch has no parameters and ignores the text boxes. It compares each row's
                ' Stquan with that same row's Minquan, so only items below their own minimum are
                ' listed. ShowCondition is sent as an empty string.
                mySql &= "Where  Cuttype='Y' And Stquan < Minquan "
                mySql &= " Order By Stcode"
                SqlTitle = "Stcodehead"
                myCondition = ""
                myData = New OleDbDataAdapter(mySql, myConn)
                myDs = New DataSet
                myData.Fill(myDs, SqlTitle)
                'ตรวจสอบการเรียกดูข้อมูลผิดพลาดหรือไม่
                If myDs.Tables(SqlTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = myCondition
                report.RegData(myDs)
                report.Show()
            End If
            'รายงานสินค้าคงเหลือสูงกว่ากำหนด
            If RadioButton4.Checked = True Then
                mReportPath = myReportPath & "\Rep_stmaxquan.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' This is the mirror of the minimum report. It keeps rows whose Stquan is strictly
                ' greater than their own Maxquan, so an item exactly at its maximum is not listed.
                mySql &= " Where  Cuttype='Y' And Stquan > Maxquan "
                mySql &= " Order By Stcode"
                SqlTitle = "Stcodehead"
                myCondition = ""
                myData = New OleDbDataAdapter(mySql, myConn)
                myDs = New DataSet
                myData.Fill(myDs, SqlTitle)
                'ตรวจสอบการเรียกดูข้อมูลผิดพลาดหรือไม่
                If myDs.Tables(SqlTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = myCondition
                report.RegData(myDs)
                report.Show()
            End If
            'รายงานแยกตามหน่วยนับ
            If RadioButton5.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremainbyitem.mrt" 'ที่อยู่ Report
                ' This branch reads View_stcode instead of Stcodehead and sorts by Stcode and then
                ' Stitem, so all rows for one code come out together for the template's grouping.
                ' The DataTable is therefore named View_stcode.
                mySql = "Select * From View_stcode "
                mySql &= " Where Stcode Between ? And ? "
                mySql &= " And Cuttype='Y' "
                mySql &= " Order By Stcode,Stitem"
                SqlTitle = "View_stcode"
                myCondition = "ตั้งแต่รหัส :  " & Me.TxtCodebegin.Text & "  ถึงรหัส  :  " & Me.TxtCodeend.Text
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodeend.Text)
                myDs = New DataSet
                myData.Fill(myDs, SqlTitle)
                'ตรวจสอบการเรียกดูข้อมูลผิดพลาดหรือไม่
                If myDs.Tables(SqlTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = myCondition
                report.RegData(myDs)
                report.Show()
            End If
            'รายงานแยกตามคลัง
            If RadioButton6.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremainbylocation.mrt" 'ที่อยู่ Report
                ' This is the same range filter as the first report, but it reads View_stcoderoom
                ' and sorts by Stcode and then Roomcode, so one code's rows for each room stay
                ' next to each other.
                mySql = "Select * From View_stcoderoom "
                mySql &= " Where Stcode Between ? And ? "
                mySql &= " And Cuttype='Y' "
                mySql &= " Order By Stcode,Roomcode"
                SqlTitle = "View_stcoderoom"
                myCondition = "ตั้งแต่รหัส :  " & Me.TxtCodebegin.Text & "  ถึงรหัส  :  " & Me.TxtCodeend.Text
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodeend.Text)
                myDs = New DataSet
                myData.Fill(myDs, SqlTitle)
                'ตรวจสอบการเรียกดูข้อมูลผิดพลาดหรือไม่
                If myDs.Tables(SqlTitle).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.Compile()
                report("Companyname") = myCompanyName
                report("Printname") = myUserName
                report("ShowCondition") = myCondition
                report.RegData(myDs)
                report.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Toolstripdesign"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call Me.DesignReport()
    End Sub
#End Region
#Region "DesignReport"
    ''' <summary>
    ''' Opens the Stimulsoft designer on the template that matches the checked radio button, with
    ''' live query data registered so the designer can preview it. Unlike PrintData, it has no
    ''' empty-result check and sets no report variables, so the designer opens even when the query
    ''' returns no rows.
    ''' </summary>
    Private Sub DesignReport()
        Dim mySql, sqlTitle As String
        Dim myData As OleDbDataAdapter
        Dim myDs As DataSet
        Dim mReportPath As String
        ' The permission check comes before the Try, so when designing is denied no connection is
        ' opened and the Finally block never runs.
        If mCandesign = False Then Exit Sub
        Dim report As New StiReport()
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremain.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                mySql &= " Where Stcode Between ? And ? "
                mySql &= " And Cuttype='Y' "
                mySql &= " Order By Stcode"
                sqlTitle = "Stcodehead"
                myData = New OleDbDataAdapter(mySql, myConn)
                ' Parameter order must match the placeholders here too, because OleDb ignores the
                ' "?" names.
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodeend.Text)
                myDs = New DataSet
                myData.Fill(myDs, sqlTitle)
                report.Compile()
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.RegData(myDs)
                report.Design()
            End If
            'รายงานตามกลุ่มสินค้าคงเหลือ  
            If RadioButton2.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremainbygroup.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' As in PrintData, only the group code in TxtCodebegin is bound. The description
                ' in TxtCodeend is not used by the query.
                mySql &= "Where  Stgroupcode = ? "
                mySql &= "And Cuttype='Y' "
                mySql &= " Order By Stcode"
                sqlTitle = "Stcodehead"
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myDs = New DataSet
                myData.Fill(myDs, sqlTitle)
                report.Compile()
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.RegData(myDs)
                report.Design()
            End If
            'รายงานสินค้าคงเหลือต่ำกว่ากำหนด
            If RadioButton3.Checked = True Then
                mReportPath = myReportPath & "\Rep_stminquan.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' This query takes no input from the form, so the designer gets the same
                ' below-minimum rows whatever the text boxes contain.
                mySql &= "Where  Cuttype='Y' And Stquan < Minquan "
                mySql &= " Order By Stcode"
                sqlTitle = "Stcodehead"
                myData = New OleDbDataAdapter(mySql, myConn)
                myDs = New DataSet
                myData.Fill(myDs, sqlTitle)
                report.Compile()
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.RegData(myDs)
                report.Design()
            End If
            'รายงานสินค้าคงเหลือสูงกว่ากำหนด
            If RadioButton4.Checked = True Then
                mReportPath = myReportPath & "\Rep_stmaxquan.mrt" 'ที่อยู่ Report
                mySql = "Select * From Stcodehead "
                ' This is the above-maximum query from PrintData, registered under the same
                ' Stcodehead table name so the template's data source resolves.
                mySql &= " Where  Cuttype='Y' And Stquan > Maxquan "
                mySql &= " Order By Stcode"
                sqlTitle = "Stcodehead"
                myData = New OleDbDataAdapter(mySql, myConn)
                myDs = New DataSet
                myData.Fill(myDs, sqlTitle)
                report.Compile()
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.RegData(myDs)
                report.Design()
            End If

            If RadioButton5.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremainbyitem.mrt" 'ที่อยู่ Report
                ' The table name View_stcode must match the data source name stored in
                ' Rep_stremainbyitem.mrt, just as it does when printing.
                mySql = "Select * From View_stcode "
                mySql &= " Where Stcode Between ? And ? "
                mySql &= " And Cuttype='Y' "
                mySql &= " Order By Stcode,Stitem"
                sqlTitle = "View_stcode"
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodeend.Text)
                myDs = New DataSet
                myData.Fill(myDs, sqlTitle)
                report.Compile()
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.RegData(myDs)
                report.Design()
            End If
            If RadioButton6.Checked = True Then
                mReportPath = myReportPath & "\Rep_stremainbylocation.mrt" 'ที่อยู่ Report
                ' Rows are registered as View_stcoderoom, sorted by code and then room, the same
                ' as the printed location report.
                mySql = "Select * From View_stcoderoom "
                mySql &= " Where Stcode Between ? And ? "
                mySql &= " And Cuttype='Y' "
                mySql &= " Order By Stcode,Roomcode"
                sqlTitle = "View_stcoderoom"
                myData = New OleDbDataAdapter(mySql, myConn)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodebegin.Text)
                myData.SelectCommand.Parameters.AddWithValue("?", Me.TxtCodeend.Text)
                myDs = New DataSet
                myData.Fill(myDs, sqlTitle)
                report.Compile()
                report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                report.Load(mReportPath)
                report.RegData(myDs)
                report.Design()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "CleckPermission"
    ''' <summary>
    ''' Reads the first Permission row matching the current user code and this form's Name, then
    ''' disables the Print and Design toolbar buttons when the matching flags are false. Because the
    ''' key includes Me.Name, renaming the form changes which Permission rows apply. If a flag
    ''' column holds a null, the Boolean assignment throws. The Catch reports the error, and any
    ''' flags not yet assigned keep their True default.
    ''' </summary>
    Private Sub CleckPermission() 'ฟังก์ชันตรวจสอบสิทธิ์การใช้งาน
        Dim mComm As New OleDbCommand
        Dim M_Name As String
        Dim mysql As String
        Dim mydr As OleDbDataReader
        M_Name = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mysql = "Select * From Permission Where Personcode=? "
            mysql &= "And Formname=?"

            With mComm
                .CommandType = CommandType.Text
                .CommandText = mysql
                .Connection = myConn
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", M_Name)
                mydr = .ExecuteReader
            End With

            ' Read moves to the first matching row. HasRows then tells whether any row exists, and
            ' only in that case are the column values read.
            mydr.Read()
            If mydr.HasRows = True Then
                mCanopen = mydr("Canopen")
                mCanprint = mydr("Canprint")
                mCandesign = mydr("Candesign")
                If mCanprint = False Then
                    ToolStripPrint.Enabled = False
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = False
                End If
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "RadioButton1"
    ''' <summary>
    ''' The range layout shows both code boxes but, unlike RadioButton5 and RadioButton6, does not
    ''' clear them. Codes already typed stay in place when the user returns to this option.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Me.LabelCodebegin.Visible = True
        Me.LabelCodebegin.Text = "ตั้งแต่รหัส"
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekbegin.Visible = True
        Me.LabelCodeend.Visible = True
        Me.TxtCodeend.Visible = True
        Me.BtnSeekend.Visible = True
    End Sub
#End Region
#Region "RadioButton2"
    ''' <summary>
    ''' In group mode, the start box takes a group code and the end box is hidden. Both boxes are
    ''' cleared because a stock code left over from a range report would not be a valid group code.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        Me.LabelCodebegin.Visible = True
        Me.LabelCodebegin.Text = "รหัสกลุ่มสินค้า"
        Me.TxtCodebegin.Visible = True
        Me.TxtCodebegin.Text = ""
        Me.TxtCodeend.Text = ""
        Me.BtnSeekbegin.Visible = True
        Me.LabelCodeend.Visible = False
        Me.TxtCodeend.Visible = False
        Me.BtnSeekend.Visible = False
    End Sub
#End Region
#Region "RadioButton3"
    ''' <summary>
    ''' The below-minimum and above-maximum reports take no input, so every code control is hidden.
    ''' PrintData and DesignReport ignore the boxes for these choices anyway.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        Me.LabelCodebegin.Visible = False
        Me.TxtCodebegin.Visible = False
        Me.BtnSeekbegin.Visible = False
        Me.LabelCodeend.Visible = False
        Me.TxtCodeend.Visible = False
        Me.BtnSeekend.Visible = False
    End Sub
#End Region
#Region "RadioButton4"
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        Me.LabelCodebegin.Visible = False
        Me.TxtCodebegin.Visible = False
        Me.BtnSeekbegin.Visible = False
        Me.LabelCodeend.Visible = False
        Me.TxtCodeend.Visible = False
        Me.BtnSeekend.Visible = False
    End Sub
#End Region
#Region "RadioButton5"
    ''' <summary>
    ''' Same layout as RadioButton1. The boxes are cleared so a group code left over from group mode
    ''' is not used as a range bound.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        Me.LabelCodebegin.Visible = True
        Me.LabelCodebegin.Text = "ตั้งแต่รหัส"
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekbegin.Visible = True
        Me.LabelCodeend.Visible = True
        Me.TxtCodeend.Visible = True
        Me.BtnSeekend.Visible = True
        Me.TxtCodebegin.Text = ""
        Me.TxtCodeend.Text = ""
    End Sub
#End Region
#Region "RadioButton6"
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        Me.LabelCodebegin.Visible = True
        Me.LabelCodebegin.Text = "ตั้งแต่รหัส"
        Me.TxtCodebegin.Visible = True
        Me.BtnSeekbegin.Visible = True
        Me.LabelCodeend.Visible = True
        Me.TxtCodeend.Visible = True
        Me.BtnSeekend.Visible = True
        Me.TxtCodebegin.Text = ""
        Me.TxtCodeend.Text = ""
    End Sub
#End Region
#Region "Seekbegin"
    ''' <summary>
    ''' In group mode, the lookup opens the group dialog and fills both boxes from the group record.
    ''' Otherwise it opens the stock code dialog and fills only the start box. In both cases the
    ''' value is read from myFormParameterStrA after the modal dialog has closed and been disposed.
    ''' </summary>
    Private Sub BtnSeekbegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin.Click
        If Me.RadioButton2.Checked = True Then
            Dim frm As New Frm_seekstgroupcode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call Me.ShowStgroupcode(myFormParameterStrA)
        Else
            Dim frm As New Frm_seekstcode
            frm.Location = New Point(159, 101)
            frm.ShowDialog(Me)
            frm.Dispose()
            Call Me.ShowSeekcodebegin(myFormParameterStrA)
        End If
    End Sub
#End Region
#Region "ShowSeekcodebegin"
    ''' <summary>
    ''' Checks the selected code against Stcodehead and writes it into TxtCodebegin only when the
    ''' row exists. An empty selection returns before any connection work, and a code with no
    ''' matching row leaves the box as it was.
    ''' </summary>
    Private Sub ShowSeekcodebegin(ByVal SeekCode As String)
        Dim mComm As New OleDbCommand
        Dim mySql As String
        Dim mydr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Stcodehead Where Stcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                mydr = .ExecuteReader
            End With
            mydr.Read()
            If mydr.HasRows = True Then
                ' The box receives the Stcode value stored in the database rather than the
                ' selected string, so the text matches the stored code exactly.
                Me.TxtCodebegin.Text = mydr("Stcode")
            End If
            mydr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "ShowStgroupcode"
    ''' <summary>
    ''' Looks up the selected group in Stgroupcode. It puts the code in TxtCodebegin, which becomes
    ''' the query parameter, and the description in TxtCodeend, which shows next to it and appears
    ''' in the printed condition.
    ''' </summary>
    Private Sub ShowStgroupcode(ByVal SeekCode As String)
        Dim mComm As New OleDbCommand
        Dim mySql As String
        Dim mydr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Stgroupcode Where Stgroupcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                mydr = .ExecuteReader
            End With
            mydr.Read()
            If mydr.HasRows = True Then
                Me.TxtCodebegin.Text = mydr("Stgroupcode")
                Me.TxtCodeend.Text = mydr("Stgroupdes")
            End If
            mydr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region
#Region "Seekend"
    ''' <summary>
    ''' The end box is visible only for the range reports, so this lookup always uses the stock code
    ''' dialog and reads the selection from myFormParameterStrA after the dialog closes.
    ''' </summary>
    Private Sub BtnSeekend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend.Click
        Dim frm As New Frm_seekstcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        frm.Dispose()
        Call Me.ShowSeekcodeend(myFormParameterStrA)
    End Sub
#End Region
#Region "ShowSeekcodeend"
    ''' <summary>
    ''' Mirrors ShowSeekcodebegin for the end of the range. An empty selection exits before
    ''' connecting, and the box changes only when the code exists in Stcodehead.
    ''' </summary>
    Private Sub ShowSeekcodeend(ByVal SeekCode As String)
        Dim mComm As New OleDbCommand
        Dim mySql As String
        Dim mydr As OleDbDataReader
        Try
            If SeekCode.Length = 0 Then Exit Sub
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From Stcodehead Where Stcode=?"
            With mComm
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                .Parameters.AddWithValue("?", SeekCode)
                mydr = .ExecuteReader
            End With
            mydr.Read()
            If mydr.HasRows = True Then
                Me.TxtCodeend.Text = mydr("Stcode")
            End If
            mydr.Close()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
#End Region
End Class
