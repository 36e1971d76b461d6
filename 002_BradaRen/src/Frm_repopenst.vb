' Lets the user pick one of five report options with radio buttons, a date range and, for four
' options, a code. It then loads matching rows from Openhead or View_open through the shared OleDb
' connection myConn and hands them to a Stimulsoft report template, either for preview (PrintData)
' or for editing in the designer (DesignReport). On load, CleckPermission reads this user's
' Permission row for the form into three flags that gate printing and designing, and ClearText
' resets the inputs to the date-only option. The seek button opens a lookup dialog for the chosen
' code type, after which ShowSeekcode checks the shared result myFormParameterStrA against its
' master table and copies the stored code into TxtCode.
Imports Stimulsoft.Report


Public Class Frm_repopenst
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Permission flags start True, so the form stays fully usable when no Permission row exists
    ''' for this user and form, or when the permission query fails and its exception is caught.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' The order matters: permissions must be loaded before the user can reach print or design, and
    ''' ClearText runs last so the form opens on the date-only option with today's date in both date
    ''' fields.
    ''' </summary>
    Private Sub Frm_repadjst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeek, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub

    ''' <summary>
    ''' Handles keyboard shortcuts: Down and Enter move focus forward, Up moves it back (the "+"
    ''' prefix is Shift in SendKeys syntax), F4 resets the inputs, F5 previews, F6 opens the
    ''' designer and F9 closes the form. F5 and F6 go through PrintData and DesignReport, which
    ''' check the permission flags themselves, so they stay blocked even though only the toolbar
    ''' buttons get disabled.
    ''' </summary>
    Private Sub Frm_repadjst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Return Then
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
    ''' Marks the Enter character as handled so it goes no further once KeyDown has already turned
    ''' it into a Tab.
    ''' </summary>
    Private Sub Frm_repadjst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            e.Handled = True
        End If

    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Resets the form to the date-only report (RadioButton1) with both dates set to today. The
    ''' visibility lines repeat RadioButton1_CheckedChanged because setting Checked to True raises
    ''' no CheckedChanged event when RadioButton1 is already checked, and the code controls would
    ''' otherwise keep their previous state.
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

        RadioButton1.Checked = True
        RadioButton1.Focus()


    End Sub


    ''' <summary>
    ''' Opens the lookup dialog that matches the selected option: person codes for RadioButton2,
    ''' open codes for RadioButton3, stock codes for RadioButton5. There is no dialog for the job
    ''' option (RadioButton4), which is why its handler hides this button. ShowDialog blocks until
    ''' the dialog closes, and the dialog is disposed right after.
    ''' </summary>
    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        If RadioButton2.Checked = True Then
            Dim myFrm_Seekcode As New Frm_seekpersoncode
            myFrm_Seekcode.Location = New Point(159, 101)
            myFrm_Seekcode.ShowDialog(Me)
            myFrm_Seekcode.Dispose()
        End If
        If RadioButton3.Checked = True Then
            Dim myFrm_Seekcode As New Frm_seekopencode
            myFrm_Seekcode.Location = New Point(159, 101)
            myFrm_Seekcode.ShowDialog(Me)
            myFrm_Seekcode.Dispose()


        End If
        If RadioButton5.Checked = True Then
            Dim myFrm_Seekcode As New Frm_seekstcode
            myFrm_Seekcode.Location = New Point(159, 101)
            myFrm_Seekcode.ShowDialog(Me)
            myFrm_Seekcode.Dispose()


        End If
        ' The shared myFormParameterStrA value is passed on once any dialog has closed.
        ' ShowSeekcode ignores it when it is empty, so cancelling or selecting nothing leaves
        ' TxtCode unchanged.
        ShowSeekcode(myFormParameterStrA)
    End Sub
    ''' <summary>
    ''' Looks SeekCode up in the master table for the selected option (Personcode, Opencode or
    ''' Stcodehead) and, when a row exists, writes that row's stored code into TxtCode. When no row
    ''' matches, TxtCode keeps its current text. Any failure is shown in a message box and the
    ''' connection is closed.
    ''' </summary>
    Private Sub ShowSeekcode(ByVal SeekCode As String)

        Dim mySqlb As String
        Dim myCmdb As New OleDb.OleDbCommand
        Dim myDrb As OleDb.OleDbDataReader = Nothing

        Try
            ' An empty code exits before the connection is touched, so no query runs for a
            ' cancelled lookup.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            ' An open OleDbConnection cannot have its ConnectionString changed, so the shared
            ' connection is closed first if some other routine left it open, then reopened with
            ' myStrConn.
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            If RadioButton2.Checked = True Then
                mySqlb = "Select * From Personcode " & _
                         "Where Personcode=?"
                With myCmdb
                    .CommandType = CommandType.Text
                    .CommandText = mySqlb
                    .Connection = myConn
                    ' OleDb binds "?" placeholders by position, not by name, so this single
                    ' AddWithValue fills the only placeholder in the WHERE clause.
                    .Parameters.AddWithValue("?", SeekCode)
                    myDrb = .ExecuteReader
                End With
                ' HasRows reports whether the result set has any rows, independent of the Read
                ' call, and Read positions the reader on the first row so that Item can be read.
                myDrb.Read()
                If myDrb.HasRows Then
                    TxtCode.Text = myDrb.Item("Personcode")

                End If
            End If
            If RadioButton3.Checked = True Then
                mySqlb = "Select * From Opencode " & _
                        "Where Opencode=?"
                With myCmdb
                    .CommandType = CommandType.Text
                    .CommandText = mySqlb
                    .Connection = myConn
                    .Parameters.AddWithValue("?", SeekCode)
                    myDrb = .ExecuteReader
                End With
                myDrb.Read()
                If myDrb.HasRows Then
                    TxtCode.Text = myDrb.Item("Opencode")

                End If
            End If
            If RadioButton5.Checked = True Then
                mySqlb = "Select * From Stcodehead " & _
                        "Where Stcode=?"
                With myCmdb
                    .CommandType = CommandType.Text
                    .CommandText = mySqlb
                    .Connection = myConn
                    .Parameters.AddWithValue("?", SeekCode)
                    myDrb = .ExecuteReader
                End With
                myDrb.Read()
                If myDrb.HasRows Then
                    TxtCode.Text = myDrb.Item("Stcode")

                End If
            End If

            myDrb.Close()
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Previews the report for the selected option. Each branch follows the same steps: build the
    ''' SQL for the date range and optional code, fill a DataSet, stop with a message if no rows
    ''' match, then load the .mrt template, compile it, set its Companyname, Printname and
    ''' ShowCondition variables, register the data and show the preview. The Finally block restores
    ''' the cursor and closes myConn on every path, including the early Exit Sub on an empty result.
    ''' </summary>
    Private Sub PrintData()
        Try

            ' This is the permission gate for both the toolbar button and the F5 key. When the
            ' user may not print, the method does nothing and shows no message.
            If mCanprint = False Then
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            Dim myReport As New StiReport

            Dim mySqlb As String
            Dim myCmdb As New OleDb.OleDbCommand
            Dim myDrb As OleDb.OleDbDataReader


            Dim myPathFileName As String
            Dim mySql As String
            Dim myTitleCon2 As String
            Dim myTableName As String
            Dim myDataAdapter As OleDb.OleDbDataAdapter
            Dim myDataSet As DataSet

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The date-only option reads Openhead directly rather than View_open. The two dates
            ' come from SeekDate and are concatenated into the SQL text, so no parameters are
            ' added to this adapter. Rows are sorted by Days, then Docno.
            If RadioButton1.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstday.mrt"
                mySql = "Select * From Openhead "
                mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " Order By Days,Docno"
                myTableName = "Openhead"
                ' ShowCondition is the caption of the filter printed on the report. For this
                ' option it holds only the two date texts as shown in the date controls.
                myTitleCon2 = "ตั้งแต่วันที่  " & TxtBeginday.Text & "  ถึงวันที่  " & TxtEndday.Text

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)
                ' An empty range shows an information message and closes the connection before
                ' exiting. The Finally block closes it again, which is harmless because Close on a
                ' closed connection does nothing.
                If myDataSet.Tables(myTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    myConn.Close()
                    Exit Sub
                End If

                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                ' The template is loaded from myReportPath. A missing file throws here, and the
                ' Catch block reports the error.
                myReport.Load(myPathFileName)

                ' Compile comes before the variable assignments, so those values are written into
                ' the compiled report instance that Show will render.
                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myTitleCon2

                ' RegData exposes the DataSet's table under the name given to Fill (Openhead here,
                ' View_open in the other branches).
                myReport.RegData(myDataSet)
                myReport.Show()
            End If

            If RadioButton2.Checked = True Then

                ' myPersonname stays empty when the code is not found in Personcode, so the title
                ' then shows the code with a blank name.
                Dim myPersonname As String = ""
                myPathFileName = myReportPath & "\Rep_openstuser.mrt"
                mySqlb = "Select * From Personcode " & _
                        "Where Personcode=?"
                With myCmdb
                    .CommandType = CommandType.Text
                    .CommandText = mySqlb
                    .Connection = myConn
                    ' The person name lookup uses the current TxtCode text. That is either typed
                    ' by the user or filled in by ShowSeekcode.
                    .Parameters.AddWithValue("?", TxtCode.Text)
                    myDrb = .ExecuteReader
                End With

                myDrb.Read()
                If myDrb.HasRows Then
                    myPersonname = myDrb.Item("Personname")

                End If
                ' The reader must be closed before the adapter runs its own command on the same
                ' connection, because an OleDb connection serves only one open reader at a time.
                myDrb.Close()
                mySql = "Select * From View_open "
                ' Example: with code P01, the query reads "Select * From View_open Where Days
                ' Between <begin> And <end> And Personcode =?  Order By Days,Docno", with the two
                ' date values from SeekDate inlined and P01 bound to the single "?" below.
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Personcode =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"
                myTitleCon2 = "ตั้งแต่วันที่  " & TxtBeginday.Text & "  ถึงวันที่  " & TxtEndday.Text & " รหัสผู้เบิก : " & TxtCode.Text & "  ชื่อ : " & myPersonname
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                ' The adapter's SelectCommand carries the only positional parameter, the code used
                ' in the Personcode filter.
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)
                If myDataSet.Tables(myTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)

                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myTitleCon2

                myReport.RegData(myDataSet)
                myReport.Show()
            End If

            ' The open-code option works like the person option: it looks up Opendes from Opencode
            ' for the title, then filters View_open by Opencode.
            If RadioButton3.Checked = True Then
                Dim myOpendes As String = ""
                myPathFileName = myReportPath & "\Rep_openstbyopen.mrt"
                mySqlb = "Select * From Opencode " & _
                        "Where Opencode=?"
                With myCmdb
                    .CommandType = CommandType.Text
                    .CommandText = mySqlb
                    .Connection = myConn
                    .Parameters.AddWithValue("?", TxtCode.Text)
                    myDrb = .ExecuteReader
                End With

                myDrb.Read()
                If myDrb.HasRows Then
                    myOpendes = myDrb.Item("Opendes")

                End If
                myDrb.Close()
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Opencode =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"
                myTitleCon2 = "ตั้งแต่วันที่  " & TxtBeginday.Text & "  ถึงวันที่  " & TxtEndday.Text & " รหัสประเภทการเบิก : " & TxtCode.Text & "  รายละเอียด : " & myOpendes
                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)
                If myDataSet.Tables(myTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)

                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myTitleCon2

                myReport.RegData(myDataSet)
                myReport.Show()
            End If

            ' The job option has no master-table lookup. The title shows only the typed job
            ' number, and the filter on View_open is Jobno.
            If RadioButton4.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstbyjob.mrt"
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Jobno =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"
                myTitleCon2 = "ตั้งแต่วันที่  " & TxtBeginday.Text & "  ถึงวันที่  " & TxtEndday.Text & " รหัสงาน : " & TxtCode.Text

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)
                If myDataSet.Tables(myTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)

                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myTitleCon2

                myReport.RegData(myDataSet)
                myReport.Show()
            End If
            ' The stock option looks up Stdes in Stcodehead for the title, then filters View_open
            ' by Stcode.
            If RadioButton5.Checked = True Then

                Dim myStdes As String = ""
                myPathFileName = myReportPath & "\Rep_openstbyst.mrt"
                mySqlb = "Select * From Stcodehead " & _
                        "Where Stcode=?"
                With myCmdb
                    .CommandType = CommandType.Text
                    .CommandText = mySqlb
                    .Connection = myConn
                    .Parameters.AddWithValue("?", TxtCode.Text)
                    myDrb = .ExecuteReader
                End With

                myDrb.Read()
                If myDrb.HasRows Then
                    myStdes = myDrb.Item("Stdes")

                End If
                myDrb.Close()
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Stcode =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"
                myTitleCon2 = "ตั้งแต่วันที่  " & TxtBeginday.Text & "  ถึงวันที่  " & TxtEndday.Text & " รหัสสินค้า : " & TxtCode.Text & "  ชื่อสินค้า :  " & myStdes

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)
                If myDataSet.Tables(myTableName).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    myConn.Close()
                    Exit Sub
                End If
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)

                myReport.Compile()

                myReport("Companyname") = myCompanyName
                myReport("Printname") = myUserName
                myReport("ShowCondition") = myTitleCon2

                myReport.RegData(myDataSet)
                myReport.Show()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()

    End Sub
    ''' <summary>
    ''' Opens the Stimulsoft designer on the selected option's template with the same query data as
    ''' PrintData, so the template's fields can be edited against real rows. Unlike PrintData, it
    ''' shows the designer even when no rows match and sets no report variables. The permission
    ''' check runs before the Try, so a blocked user gets no wait cursor and no connection.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If

        Dim myReport As New StiReport
        Dim mySql As String
        Dim myDataAdapter As OleDb.OleDbDataAdapter
        Dim myPathFileName As String
        Dim myTableName As String
        Dim myDataSet As DataSet

        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstday.mrt"
                mySql = "Select * From Openhead "
                mySql = mySql & " Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " Order By Days,Docno"
                myTableName = "Openhead"


                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)

                ' Each branch mirrors the matching PrintData branch for its template file and SQL.
                ' Only the code value is bound as a parameter, taken from TxtCode even if it is
                ' empty.
                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)


                myReport.RegData(myDataSet)
                ' Design opens the designer window with the loaded template and the registered
                ' DataSet.
                myReport.Design()
            End If
            If RadioButton2.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstuser.mrt"
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Personcode =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)

                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)


                myReport.RegData(myDataSet)
                myReport.Design()

            End If
            If RadioButton3.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstbyopen.mrt"
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Opencode =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)

                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)


                myReport.RegData(myDataSet)
                myReport.Design()

            End If
            If RadioButton4.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstbyjob.mrt"
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Jobno =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)

                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)


                myReport.RegData(myDataSet)
                myReport.Design()

            End If
            If RadioButton5.Checked = True Then
                myPathFileName = myReportPath & "\Rep_openstbyst.mrt"
                mySql = "Select * From View_open "
                mySql = mySql & "Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime)
                mySql = mySql & " And Stcode =? "
                mySql = mySql & " Order By Days,Docno"
                myTableName = "View_open"

                myDataAdapter = New OleDb.OleDbDataAdapter(mySql, myConn)
                myDataAdapter.SelectCommand.Parameters.AddWithValue("?", TxtCode.Text)
                myDataSet = New DataSet
                myDataAdapter.Fill(myDataSet, myTableName)

                myReport.Compile()
                myReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                myReport.Load(myPathFileName)


                myReport.RegData(myDataSet)
                myReport.Design()

            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads the Permission row keyed by the current user code and this form's Name, and copies
    ''' Canopen, Canprint and Candesign into the fields. It disables the Print and Design toolbar
    ''' buttons only when the matching flag is False, so a missing row leaves every button enabled.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mySqlb As String
        Dim myCmdb As New OleDb.OleDbCommand
        Dim myDrb As OleDb.OleDbDataReader

        Dim myFormname As String = Me.Name.ToString
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            mySqlb = "Select * From Permission " & _
                   "Where Personcode=? "
            ' The parameters below are added in the same order as the placeholders: first
            ' myUserCode for Personcode, then myFormname for Formname.
            mySqlb = mySqlb & "And Formname=?"
            With myCmdb
                .CommandType = CommandType.Text
                .CommandText = mySqlb
                .Connection = myConn
                .Parameters.AddWithValue("?", myUserCode)
                .Parameters.AddWithValue("?", myFormname)
                myDrb = .ExecuteReader
            End With

            myDrb.Read()
            If myDrb.HasRows Then
                ' The Item values are Objects converted to Boolean on assignment. A column value
                ' that cannot be converted throws, and the Catch block leaves any flags not yet
                ' assigned at their defaults.
                mCanopen = myDrb.Item("Canopen")
                mCanprint = myDrb.Item("Canprint")
                mCandesign = myDrb.Item("Candesign")
                If mCanprint = False Then
                    ToolStripPrint.Enabled = mCanprint
                End If
                If mCanopen = False Then
                    myConn.Close()
                End If
                If mCandesign = False Then
                    ToolStripDesign.Enabled = mCandesign
                End If
            End If

            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each option handler shows the date range and sets up the code controls for its option. The
    ''' code-based handlers also relabel the code field and clear TxtCode, so a code picked for one
    ''' option is never carried over to another. These handlers run whenever Checked changes,
    ''' including when ClearText selects RadioButton1.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = False
        TxtCode.Visible = False
        BtnSeek.Visible = False

    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสผู้เบิก"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = True

    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสประเภทการเบิก"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = True

    End Sub

    ''' <summary>
    ''' The job option shows the code box for typing but hides the seek button, since BtnSeek_Click
    ''' and ShowSeekcode have no branch for it.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสงาน"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = False

    End Sub

    ''' <summary>
    ''' The stock option shows the seek button, which opens the stock code lookup and validates the
    ''' result against Stcodehead.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        TxtBeginday.Visible = True
        TxtEndday.Visible = True
        LabelCode.Visible = True
        LabelCode.Text = "รหัสสินค้า"
        TxtCode.Visible = True
        TxtCode.Text = ""
        BtnSeek.Visible = True

    End Sub
End Class
