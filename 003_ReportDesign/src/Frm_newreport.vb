' Lets the user choose a table, either typed or picked through a lookup dialog, and turns it into
' a Select * query. The query can be previewed in a grid or loaded into the Stimulsoft report
' designer. The table name fills both the SQL box and the data-source name box, and NewReport
' needs the table name and SQL to be non-empty. Each data action resets the shared myConn to
' myStrConn, opens it and closes it afterwards. Form-level keys move focus or run the toolbar
' actions.
Imports System.Data.OleDb
Imports DevExpress
Imports Stimulsoft

Public Class Frm_newreport
    Private Sub BtnShowData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowData.Click
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim MySQLCommand As String

        ' Trim makes whitespace-only input count as empty, so no query is run.
        If Trim(TxtSQL.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อน SQL Command โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MySQLCommand = TxtSQL.Text
            Try
                ' An OleDbConnection's ConnectionString cannot be changed while it is open, so any
                ' open state is closed before it is reassigned.
                With myConn
                    If .State = ConnectionState.Open Then .Close()
                    .ConnectionString = myStrConn
                    .Open()
                End With
                MyDataAdapter = New OleDbDataAdapter(MySQLCommand, myConn)
                MyDataSet = New DataSet()
                ' The grid binds by the fixed table name "Showdata", unlike NewReport, which names
                ' the table from TxtDsName.
                MyDataAdapter.Fill(MyDataSet, "Showdata")
                DataGridView.DataSource = MyDataSet.Tables("Showdata")
                myConn.Close()

            Catch ex As Exception
                MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Closing on failure leaves myConn closed for the next action's state check.
                myConn.Close()
            End Try
        End If
    End Sub

    Private Sub TxtTbName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTbName.Leave
        ' For example, table "Customer" gives "Select * From Customer " and data source
        ' "Customer". Any SQL the user had typed is overwritten each time focus leaves the table
        ' box.
        TxtSQL.Text = "Select * From " & TxtTbName.Text & " "
        TxtDsName.Text = TxtTbName.Text
    End Sub

    Private Sub BtnTablename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTablename.Click
        ' Same rebuild as the Leave handler, for users who click instead of tabbing away.
        TxtSQL.Text = "Select * From " & TxtTbName.Text & " "
        TxtDsName.Text = TxtTbName.Text
    End Sub

    Private Sub Frm_newreport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down become Tab and Up becomes Shift+Tab, so the arrow keys walk the form's
        ' controls in tab order.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            ' The function keys are checked only when the key is not Enter, Down or Up.
            If e.KeyCode = Keys.F2 Then NewReport()
            If e.KeyCode = Keys.F6 Then ClearText()
            If e.KeyCode = Keys.F9 Then Me.Close()
        End If
    End Sub

    Private Sub Frm_newreport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter is already turned into Tab in KeyDown, so its character is marked handled here to
        ' keep it from being processed a second time.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAdd.Click
        NewReport()
    End Sub

    '===================================================================
    Private Sub NewReport()
        Dim MyDataAdapter As OleDbDataAdapter
        Dim MyDataSet As DataSet
        Dim Report As Stimulsoft.Report.StiReport
        Dim MySQLCommand As String

        If Trim(TxtTbName.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการเลือกตารางที่ต้องการทำงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Trim(TxtSQL.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อน SQL Command โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Report = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            MySQLCommand = TxtSQL.Text
            MyDataAdapter = New OleDbDataAdapter(MySQLCommand, myConn)
            MyDataSet = New DataSet()
            ' The filled table takes TxtDsName as its name, and that is the name under which the
            ' report sees the data.
            MyDataAdapter.Fill(MyDataSet, TxtDsName.Text)
            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' RegData runs before Design so the queried data is registered when the designer
            ' opens.
            Report.RegData(MyDataSet)
            Report.Design()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Finally restores the cursor and closes the connection on both success and error.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    Private Sub ClearText()
        TxtTbName.Text = ""
        TxtDsName.Text = ""
        TxtSQL.Text = ""
    End Sub

    Private Sub Frm_newreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ToolTip.SetToolTip(Me.BtnTablename, "เพิ่มตารางทำงาน")
        Me.ToolTip.SetToolTip(Me.BtnSeekTb, "ค้นหา")
        Me.ToolTip.SetToolTip(Me.BtnShowData, "แสดงข้อมูล")
    End Sub

    Private Sub BtnSeekTb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekTb.Click
        ' Clearing the shared parameter first means an empty value after the dialog closes signals
        ' that no table was chosen.
        myFormParameterStrA = ""
        Dim W As New Frm_seektb
        Frm_seektb.Location = New Point(159, 101)
        Frm_seektb.ShowDialog(Me)
        TxtTbName.Text = myFormParameterStrA
        ' Only a returned name rebuilds the query; this version has no trailing space.
        If Trim(TxtTbName.Text).Length > 0 Then
            TxtSQL.Text = "Select * From " & TxtTbName.Text
            TxtDsName.Text = TxtTbName.Text
        End If
    End Sub
End Class
