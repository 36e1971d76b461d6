' Builds a data-backed report editing screen: the user picks a table (typed in, or chosen in
' Frm_seektb, which returns it through myFormParameterStrA), which fills in a "Select * From"
' query and a dataset name. The query can be previewed in the grid, or run into a DataSet that is
' handed to the Stimulsoft designer along with a chosen .mrt template. Both paths reuse the shared
' myConn and reopen it with myStrConn each time. The four settings can be saved to a text file and
' reloaded in a fixed line order.
Imports System.Data.OleDb
Imports System.IO
Imports Stimulsoft.Report

Public Class Frm_editreport


    Private Sub BtnOpenfile_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles BtnOpenfile.Click

        ' กำหนดคุณสมบัติของกล่องโต้ตอบไฟล์เปิด
        OpenFileDialog.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 1 selects the .mrt filter rather than All files.
        OpenFileDialog.FilterIndex = 1

        ' เปิดกล่องโต้ตอบไฟล์เปิด
        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        ' ดึงชื่อไฟล์ และที่อยู่ มาใส่ใน TextBox
        TxtReportfile.Text = OpenFileDialog.FileName

    End Sub

    Private Sub TxtTbName_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTbName.Leave
        ' This overwrites any hand-edited SQL every time focus leaves the table box, even if the
        ' name is unchanged. For example, Customer gives "Select * From Customer " and dataset
        ' name Customer.
        TxtSQL.Text = "Select * From " & TxtTbName.Text & " "
        ' The dataset name becomes the DataSet table name in EditReport, so by default the
        ' report's data source is named after the table.
        TxtDsName.Text = TxtTbName.Text
    End Sub

    Private Sub BtnTablename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTablename.Click
        TxtSQL.Text = "Select * From " & TxtTbName.Text & " "
        TxtDsName.Text = TxtTbName.Text
    End Sub

    Private Sub BtnShowData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowData.Click
        ' Trim means SQL made only of spaces is rejected as empty.
        If Trim(TxtSQL.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อน SQL Command โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strSql As String
        strSql = TxtSQL.Text

        Try
            ' ต่อฐานข้อมูล
            With myConn
                ' The connection string cannot be changed on an open OleDbConnection, so any
                ' connection left open is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim adapter As OleDbDataAdapter = New OleDbDataAdapter(strSql, myConn)
            Dim ds As DataSet = New DataSet()
            ' The preview always uses the fixed table name Showdata, whatever TxtDsName holds.
            adapter.Fill(ds, "Showdata")
            DataGridView.DataSource = ds.Tables("Showdata")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' There is no Finally here, so the connection is closed separately on the success and
            ' failure paths.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtTbName.Text = ""
        TxtSQL.Text = ""
        TxtReportfile.Text = ""
        TxtDsName.Text = ""
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripEdit.Click
        EditReport()
    End Sub

    Private Sub EditReport()
        ' The three checks run in order, and the first blank field shows its message and stops the
        ' edit.
        If Trim(TxtTbName.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการเลือกตารางที่ต้องการทำงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Trim(TxtSQL.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อน SQL Command โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Trim(TxtReportfile.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการเลือกแฟ้มรายงานที่ต้องการแก้ไขโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim report As New StiReport
        Dim strSql As String

        Try
            Cursor.Current = Cursors.WaitCursor
            ' ต่อฐานข้อมูล
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' สร้าง Dataset
            strSql = TxtSQL.Text
            Dim adapter As OleDbDataAdapter = New OleDbDataAdapter(strSql, myConn)
            Dim ds As DataSet = New DataSet()
            ' The filled table is named from TxtDsName, which is the name the registered data
            ' appears under in the designer.
            adapter.Fill(ds, TxtDsName.Text)

            report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            report.Load(TxtReportfile.Text)  ' เลือก Report Template
            ' RegData runs after Load, so the data is attached to the template that was just read
            ' from disk.
            report.RegData(ds) ' ส่ง Dataset เข้าไป

            report.Design()  ' Show Designer 

            ' The connection stays open until Design returns.
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Closing an already closed OleDbConnection does nothing, so this second Close after a
            ' success is harmless.
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_editreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeekTb, "ค้นหา")
        ToolTip.SetToolTip(BtnTablename, "เพิ่มตารางทำงาน")
        ToolTip.SetToolTip(BtnShowData, "แสดงข้อมูล")
        ToolTip.SetToolTip(BtnOpenfile, "เลือกแฟ้มรายงาน")
        ToolTip.SetToolTip(BtnSave, "บันทึก Text File")
        ToolTip.SetToolTip(BtnLoad, "เปิด Text File")
    End Sub

    Private Sub Frm_editreport_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter and Down send Tab to move focus forward, Up sends Shift+Tab to move back, and F3,
        ' F6 and F9 repeat the Edit, Clear and Exit menu items.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}") '+ mean Shift Key
        ElseIf e.KeyCode = Keys.F3 Then
            EditReport()
        ElseIf e.KeyCode = Keys.F6 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_editreport_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter is already turned into a Tab in KeyDown, so the character itself is marked handled
        ' here.
        If e.KeyChar = Chr(Keys.Enter) Then e.Handled = True
    End Sub

    Private Sub BtnSeekTb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekTb.Click
        ' กำหนดค่าให้ Module
        myFormParameterStrA = ""

        Dim myFormName As New Frm_seektb  ' เรียก Form แสดง Tree 
        Frm_seektb.Location = New Point(159, 101)
        Frm_seektb.ShowDialog(Me)

        ' รับค่าจาก Module
        TxtTbName.Text = myFormParameterStrA
        ' An empty result clears the table box but leaves the old SQL and dataset name in place;
        ' this query gets no trailing space, unlike the Leave and button handlers.
        If Trim(TxtTbName.Text).Length > 0 Then
            TxtSQL.Text = "Select * From " & TxtTbName.Text
            TxtDsName.Text = TxtTbName.Text
        End If

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' กำหนดคุณสมบัติของกล่องโต้ตอบไฟล์บันทึก
        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All files (*.*)|*.*"
        SaveFileDialog.FilterIndex = 1

        ' เปิดกล่องโต้ตอบไฟล์บันทึก
        If SaveFileDialog.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        Dim strFileName As String = ""
        strFileName = SaveFileDialog.FileName

        If Trim(strFileName).Length = 0 Then
            Exit Sub
        End If

        Dim sSourcePath As String = strFileName

        ' CreateText overwrites an existing file. The line order here (report path, table, dataset
        ' name, then SQL) is the format BtnLoad reads back.
        Using outputFile As StreamWriter = File.CreateText(sSourcePath)
            outputFile.WriteLine(TxtReportfile.Text)
            outputFile.WriteLine(TxtTbName.Text)
            outputFile.WriteLine(TxtDsName.Text)
            outputFile.WriteLine(TxtSQL.Text)
            outputFile.Close()
        End Using

        MessageBox.Show("บันทึก Text File  เสร็จสมบรูณ์ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub BtnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoad.Click
        ' กำหนดคุณสมบัติของกล่องโต้ตอบไฟล์เปิด
        OpenFileDialogTxt.Filter = "Text Files (*.txt)|*.txt|All files (*.*)|*.*"
        OpenFileDialogTxt.FilterIndex = 1

        ' เปิดกล่องโต้ตอบไฟล์เปิด
        If OpenFileDialogTxt.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        Dim strFileName As String = ""
        strFileName = OpenFileDialogTxt.FileName

        If Trim(strFileName).Length = 0 Then
            Exit Sub
        End If

        Dim path As String = strFileName

        ' Open the file to read from.
        If File.Exists(path) Then
            Using sr As StreamReader = File.OpenText(path)
                Dim s As Integer = 0
                ' The SQL box is cleared first because every line after the third is appended to
                ' it.
                TxtSQL.Text = ""
                Dim strLine As String = sr.ReadLine()
                Do While strLine IsNot Nothing
                    If s = 0 Then TxtReportfile.Text = strLine
                    If s = 1 Then TxtTbName.Text = strLine
                    If s = 2 Then TxtDsName.Text = strLine
                    ' Lines from the fourth onward are joined with spaces, so multi-line SQL loads
                    ' as one line with a leading space. For example, "Select *" and "From Cust"
                    ' become " Select * From Cust".
                    If s > 2 Then TxtSQL.Text = TxtSQL.Text & " " & strLine
                    strLine = sr.ReadLine()
                    ' A file with fewer than three lines leaves the later fields at their old
                    ' values.
                    s = s + 1
                Loop
                sr.Close()
            End Using
        Else
            ' A file that no longer exists is ignored with no message.
            Return
        End If
    End Sub
End Class
