' Lets the user pick a database table, write or edit a SELECT statement, preview its rows in a
' grid and feed them into a Stimulsoft report file (.mrt) shown on screen. The table name fills
' both the SQL box and the dataset-name box. PrintReport uses that dataset name as the name of the
' filled table before handing the DataSet to the loaded report. The grid preview and the report
' each reopen the shared connection myConn with myStrConn and close it again. The four text boxes
' can be saved to and loaded from a text file with one value per line, SQL last.
Imports Stimulsoft.Report

Public Class Frm_showreport

    Private Sub Frm_showreport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ToolTip.SetToolTip(Me.BtnTablename, "เพิ่มตารางทำงาน")
        ToolTip.SetToolTip(Me.BtnShowData, "แสดงข้อมูล")
        ToolTip.SetToolTip(Me.BtnOpenfile, "เลือกแฟ้มรายงาน")
        ToolTip.SetToolTip(Me.BtnSave, "บันทึก Text File")
        ToolTip.SetToolTip(Me.BtnLoad, "เปิด Text File")

    End Sub

    ''' <summary>
    ''' Shortcut keys: Enter and Down move focus forward, Up moves it back, F5 runs the report, F6
    ''' clears the inputs and F9 closes the form.
    ''' </summary>
    Private Sub Frm_showreport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        'key Enter
        If (e.KeyCode = Keys.Enter) Then
            SendKeys.SendWait("{Tab}")
            'Down Arrow
        ElseIf (e.KeyCode = Keys.Down) Then
            SendKeys.SendWait("{Tab}")
            'Up Arrow
        ElseIf (e.KeyCode = Keys.Up) Then
            ' The plus sign in SendKeys means Shift, so this sends Shift+Tab to move focus to the
            ' previous control.
            SendKeys.SendWait("+{Tab}")

        ElseIf (e.KeyCode = Keys.F5) Then
            PrintReport()

        ElseIf (e.KeyCode = Keys.F6) Then
            ClearText()
        ElseIf (e.KeyCode = Keys.F9) Then
            Me.Close()
        End If

    End Sub

    Private Sub Frm_showreport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        'do not hear Beep when Press Enter key
        If e.KeyChar = Chr(13) Then e.Handled = True

    End Sub

    Private Sub BtnOpenfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenfile.Click

        ' The first filter entry is .mrt, so FilterIndex 1 makes report files the default view.
        OpenFileDialog.Filter = "Report files (*.mrt)|*.mrt|All files (*.*)|*.*"

        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        TxtReportfile.Text = OpenFileDialog.FileName

    End Sub

    Private Sub BtnTablename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTablename.Click

        ' The table name is joined straight into the SQL text, so an empty name gives "Select *
        ' From " with a trailing space. The dataset name copies the table name so the report can
        ' look the data up by it.
        TxtSQL.Text = "Select * From " & TxtTbName.Text & " "
        TxtDsName.Text = TxtTbName.Text

    End Sub

    Private Sub TxtTbName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTbName.Leave

        ' Same rebuild as BtnTablename_Click, run when focus leaves the box, so typing a name is
        ' enough without pressing the button.
        TxtSQL.Text = "Select * From " & TxtTbName.Text & " "
        TxtDsName.Text = TxtTbName.Text

    End Sub

    Private Sub BtnShowData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShowData.Click
        Dim showtb As String

        If Trim(TxtSQL.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อน SQL Command โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        showtb = TxtSQL.Text

        Try

            With myConn
                ' An OleDbConnection's ConnectionString can't be changed while it is open, so any
                ' open connection is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            Dim adapter As New OleDb.OleDbDataAdapter(showtb, myConn)
            Dim ds As New DataSet()

            ' The preview always uses the fixed table name "Showdata", unlike PrintReport, which
            ' uses the dataset-name box.
            adapter.Fill(ds, "Showdata")
            DataGridView.DataSource = ds.Tables("Showdata")

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Closing here releases the connection if Open or Fill threw.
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

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintReport()

    End Sub

    ''' <summary>
    ''' All three inputs are checked before any database or report work. The first empty one stops
    ''' the run with its own warning.
    ''' </summary>
    Private Sub PrintReport()
        Dim showtb As String

        If Trim(TxtTbName.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการเลือกตารางที่ต้องการทำงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Trim(TxtSQL.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อน SQL Command โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If Trim(TxtReportfile.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการเลือกแฟ้มรายงานที่ต้องการแก้ไขโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim report As New StiReport()

        Try


            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            showtb = TxtSQL.Text


            Dim adapter As New OleDb.OleDbDataAdapter(showtb, myConn)
            Dim ds As New DataSet()
            ' The filled table takes its name from TxtDsName. Blanking or changing that box
            ' changes the name under which the report finds the data.
            adapter.Fill(ds, TxtDsName.Text)

            report.ScriptLanguage = StiReportLanguageType.VB
            report.Load(TxtReportfile.Text)
            ' RegData comes after Load so the data is registered with the report that was just
            ' read from the file.
            report.RegData(ds)

            report.Show()

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
            ' The Finally block closes the connection on every path. Closing an OleDbConnection
            ' that is already closed does not throw, so the earlier Close on success is harmless.
            myConn.Close()

        End Try

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeekTb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekTb.Click

        ' Cleared first, so if the dialog leaves nothing in myFormParameterStrA, the table box
        ' ends up empty and the SQL and dataset boxes are left unchanged.
        myFormParameterStrA = ""

        Dim FrmSeekRecord_obj_seektb As New Frm_seektb

        ' The position and modal display use the form's default instance Frm_seektb, not the
        ' object created just above.
        Frm_seektb.Location = New Point(159, 101)
        Frm_seektb.ShowDialog(Me)

        TxtTbName.Text = myFormParameterStrA

        ' Unlike BtnTablename_Click, this builds the SQL only for a non-empty name and adds no
        ' trailing space.
        If Trim(TxtTbName.Text).Length > 0 Then
            TxtSQL.Text = "Select * From " & TxtTbName.Text
            TxtDsName.Text = TxtTbName.Text
        End If

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim fpath As String
        Dim mode As String

        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All files (*.*)|*.*"

        SaveFileDialog.FilterIndex = 1
        If SaveFileDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        fpath = ""
        fpath = SaveFileDialog.FileName

        If Trim(fpath).Length = 0 Then
            Exit Sub

        Else

            mode = fpath

            ' Line order forms the file layout that BtnLoad_Click reads back: report path, table
            ' name, dataset name, then the SQL. A multi-line SQL text spills over several lines.
            ' CreateText overwrites any existing file.
            Using writer As System.IO.StreamWriter = System.IO.File.CreateText(mode)
                writer.WriteLine(TxtReportfile.Text)
                writer.WriteLine(TxtTbName.Text)
                writer.WriteLine(TxtDsName.Text)
                writer.WriteLine(TxtSQL.Text)

                writer.Close()

            End Using

            MessageBox.Show("บันทึก Text File  เสร็จสมบรูณ์ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    Private Sub BtnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLoad.Click

        Dim fpath As String
        Dim mode As String
        Dim reccount As Integer
        Dim fline As String


        OpenFileDialogTxt.Filter = "Text Files (*.txt)|*.txt|All files (*.*)|*.*"

        OpenFileDialogTxt.FilterIndex = 1
        If OpenFileDialogTxt.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        fpath = ""
        fpath = OpenFileDialogTxt.FileName

        If Trim(fpath).Length = 0 Then
            Exit Sub

        Else

            mode = fpath

            ' A missing file just returns without any message.
            If System.IO.File.Exists(mode) = False Then

                Exit Sub
            End If

            Using reader As System.IO.StreamReader = System.IO.File.OpenText(mode)

                reccount = 0
                ' The SQL box is reset because every line from the fourth onward is appended to
                ' it.
                TxtSQL.Text = ""

                fline = reader.ReadLine
                Do While Not fline Is Nothing
                    If reccount = 0 Then
                        TxtReportfile.Text = fline
                    End If

                    If reccount = 1 Then
                        TxtTbName.Text = fline
                    End If

                    If reccount = 2 Then
                        TxtDsName.Text = fline
                    End If

                    If reccount > 2 Then
                        ' Each SQL line is added after a space. For example, lines "Select *" and
                        ' "From T" load as " Select * From T", with a leading space and line
                        ' breaks turned into spaces.
                        TxtSQL.Text = TxtSQL.Text & " " & fline
                    End If


                    fline = reader.ReadLine()
                    reccount = reccount + 1
                Loop

                reader.Close()


            End Using


        End If

    End Sub

End Class
