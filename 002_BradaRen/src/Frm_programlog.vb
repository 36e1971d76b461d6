Imports System.Data.OleDb
Imports Stimulsoft.Report
''' <summary>
''' A read-only viewer for Programlog, which prints or designs a report of the chosen date range;
''' there is no save or delete.
''' </summary>
Public Class Frm_programlog
    ''' <summary>
    ''' These flags start True, and CleckPermission lowers them from the user's Permission row for
    ''' this form.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' Lists the Programlog rows of a date range: what the reservation (RE) and check-in (SA)
    ''' screens wrote, by document, day, time and user. The range starts as today.
    ''' </summary>
    Private Sub Frm_programlog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ClearText sets both dates before SeekData runs, so the first load uses the dates
        ' ClearText has just set.
        Call CleckPermission()
        Call ClearText()
        Call SeekData()
    End Sub

    ''' <summary>
    ''' Enter and Down move forward and Up moves back. F4 clears, F5 prints, F6 opens the designer,
    ''' F7 searches and F9 closes.
    ''' </summary>
    Private Sub Frm_programlog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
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
        If e.KeyCode = Keys.F7 Then
            Call SeekData()
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_programlog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Character 13 is Enter. KeyDown has already converted it to a Tab, so the control doesn't
        ' receive it again.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Resets both dates and empties the grid without querying. F7 or the Seek button loads rows
    ''' again.
    ''' </summary>
    Private Sub ClearText()
        TxtBeginday.DateTime = Date.Now
        TxtEndday.DateTime = Date.Now
        GridControl.DataSource = Nothing
        TxtBeginday.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        Call SeekData()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub

    ''' <summary>
    ''' Reads the log rows of the range into the table "Programlog", with the system and the event
    ''' written out beside their codes (Systemdes, Eventdes).
    ''' </summary>
    Private Function LoadLog() As DataSet
        Dim mSQL As String
        Dim myAdapter As OleDbDataAdapter
        Dim myDataSet As New DataSet
        ' The two dates are written into the SQL text through SeekDate, not bound as parameters.
        mSQL = "Select * From Programlog Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
        mSQL = mSQL & " Order By Days,Times"
        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With
        myAdapter = New OleDbDataAdapter(mSQL, myConn)
        myAdapter.Fill(myDataSet, "Programlog")
        myConn.Close()
        With myDataSet.Tables("Programlog")
            ' These columns exist only in the returned DataSet. A code not listed in the Select
            ' Case blocks below leaves its cell DBNull.
            .Columns.Add("Systemdes", GetType(String))
            .Columns.Add("Eventdes", GetType(String))
            For Each mRow As DataRow In .Rows
                ' ToString turns a DBNull code into "", which matches no Case and sets nothing.
                Select Case mRow("Systemevent").ToString
                    Case "RE" : mRow("Systemdes") = "การจองห้องพัก"
                    Case "SA" : mRow("Systemdes") = "การเข้าพัก"
                End Select
                Select Case mRow("Eventdata").ToString
                    Case "A" : mRow("Eventdes") = "เพิ่มข้อมูล"
                    Case "E" : mRow("Eventdes") = "แก้ไขข้อมูล"
                    Case "D" : mRow("Eventdes") = "ลบข้อมูล"
                    Case "P" : mRow("Eventdes") = "พิมพ์เอกสาร"
                    Case "S" : mRow("Eventdes") = "ออกแบบเอกสาร"
                    Case "C" : mRow("Eventdes") = "ยกเลิกเอกสาร"
                    Case "M" : mRow("Eventdes") = "แยกห้องพัก"
                    Case "T" : mRow("Eventdes") = "ย้ายห้องพัก"
                End Select
            Next
        End With
        Return myDataSet
    End Function

    ''' <summary>
    ''' LoadLog opens and closes the connection itself. Closing it again in Finally covers an
    ''' exception thrown between the two.
    ''' </summary>
    Private Sub SeekData()
        Try
            Cursor.Current = Cursors.WaitCursor
            GridControl.DataSource = LoadLog().Tables("Programlog")
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub PrintData()
        ' Printing and designing are gated only by these flags, which CleckPermission set at load.
        If mCanprint = False Then Exit Sub
        Call ShowReport(False)
    End Sub

    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Call ShowReport(True)
    End Sub

    ''' <summary>
    ''' Previews the log of the range with Rep_programlog.mrt, or opens it in the designer. Only the
    ''' preview stops on an empty range.
    ''' </summary>
    Private Sub ShowReport(ByVal mDesign As Boolean)
        Dim myDataSet As DataSet
        Dim FormRpt As New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            myDataSet = LoadLog()
            ' The designer opens even for an empty range, so a layout can be edited without data.
            If mDesign = False And myDataSet.Tables("Programlog").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            FormRpt.ScriptLanguage = StiReportLanguageType.VB
            ' The layout file is looked up in the folder held in myReportPath.
            FormRpt.Load(myReportPath & "\Rep_programlog.mrt")
            ' Compile runs before the three values below are set through the report's indexer.
            FormRpt.Compile()
            FormRpt("Companyname") = myCompanyName
            FormRpt("Printname") = myUserName
            FormRpt("ShowCondition") = " ตั้งแต่วันที่ : " & TxtBeginday.Text & "  ถึงวันที่ : " & TxtEndday.Text & " "
            ' The DataSet is registered with its "Programlog" table, which carries the added
            ' Systemdes and Eventdes columns.
            FormRpt.RegData(myDataSet)
            If mDesign = True Then
                FormRpt.Design()
            Else
                FormRpt.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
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
                ' The command is new, so its Parameters collection starts empty. The two values
                ' bind in order to the two ? marks.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", Me.Name)
            End With
            Reader = mCommand.ExecuteReader()
            ' Only the first row is read. HasRows decides whether the flags change at all.
            Reader.Read()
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
            myConn.Close()
        End Try
    End Sub

End Class
