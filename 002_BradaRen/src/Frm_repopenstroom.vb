' Builds and shows, or opens for design, reports over View_openstroom filtered by a date range
' plus one optional criterion: requester code, recorder code, stock code, room code or a
' Complementary flag. The selected radio button drives both sides of the form. Its CheckedChanged
' handler sets which input controls are visible, and PrintData and DesignReport read the same
' radio state to pick the .mrt template and the extra WHERE condition. On load, CleckPermission
' sets three permission flags that later gate printing and design. Every database step reopens the
' shared myConn with myStrConn and closes it again in a Finally or Catch.
Imports Stimulsoft.Report
Imports System.Data.OleDb

Public Class Frm_repopenstroom

    ''' <summary>
    ''' Permission flags start True, so a user with no Permission row for this form keeps full
    ''' access. CleckPermission overwrites them on load, and PrintData and DesignReport test them on
    ''' every call.
    ''' </summary>
    Dim mCanopen As Boolean = True
    Dim mCanprint As Boolean = True
    Dim mCandesign As Boolean = True

    ''' <summary>
    ''' The permission check runs before ClearText so the toolbar items are already disabled when
    ''' the form first appears. ClearText then puts the form into the plain date-range mode.
    ''' </summary>
    Private Sub Frm_repopenstroom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ToolTip.SetToolTip(BtnSeek1, "ค้นหารหัส")
        CleckPermission()
        ClearText()
    End Sub

    Private Sub Frm_repopenstroom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both send Tab to move focus forward, and Up sends Shift+Tab to move it
        ' back. SendWait blocks until the keystroke has been processed.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        End If
        ' These function keys are tested separately from the navigation chain above. F5 and F6
        ' therefore still reach PrintData and DesignReport after the toolbar items are disabled,
        ' which is why those methods check the flags themselves.
        If e.KeyCode = Keys.F4 Then ClearText()
        If e.KeyCode = Keys.F5 Then PrintData()
        If e.KeyCode = Keys.F6 Then DesignReport()
        If e.KeyCode = Keys.F9 Then Close()
    End Sub

    Private Sub Frm_repopenstroom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking carriage return as handled stops the Enter key, already turned into a Tab in
        ' KeyDown, from also being passed on as a typed character.
        If e.KeyChar = ControlChars.Cr Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Restores the default mode: date range only, both dates set to today, code cleared and
    ''' hidden, and the Complementary combo hidden. Both F4 and the Clear toolbar item call it, and
    ''' so does Load.
    ''' </summary>
    Private Sub ClearText()
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False
        ' Index 0 must exist in the combo's item list, or setting SelectedIndex throws. The same
        ' reset appears in every radio handler.
        ComboComplementary.SelectedIndex = 0
        ComboComplementary.Visible = False
        Txtdaybegin.Visible = True
        ' With both pickers set to now, an immediate print covers only today's documents, because
        ' the range is inclusive at both ends.
        Txtdaybegin.DateTime = Date.Now
        Txtdayend.Visible = True
        Txtdayend.DateTime = Date.Now
        TxtCode.Text = ""
        TxtCode.Visible = False
        ' Setting Checked raises RadioButton1_CheckedChanged only when the value actually changes.
        ' The visibility settings above therefore cover the case where it was already checked.
        RadioButton1.Checked = True
        RadioButton1.Focus()
        ' TxtCode is hidden in this mode, so this Focus call cannot move focus to it, and focus
        ' stays with RadioButton1.
        TxtCode.Focus()
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

    ''' <summary>
    ''' Looks up display names for the typed code, runs the query for the selected mode, and shows
    ''' the compiled report. With no matching rows it shows a message instead. All failures are
    ''' reported in a message box rather than thrown to the caller.
    ''' </summary>
    Private Sub PrintData()
        Try
            Dim dbAdapter As OleDb.OleDbDataAdapter
            Dim dbSet As DataSet
            Dim mSQL, mReportName, mCondition, mRepname, mCode, mSt, mRoom As String
            Dim report As StiReport
            Dim mCommand As OleDbCommand
            Dim mRec As OleDbDataReader
            ' This exit is inside the Try, so the Finally still resets the cursor and closes
            ' myConn even though nothing was opened.
            If mCanprint = False Then Exit Sub
            Cursor.Current = Cursors.WaitCursor
            report = New StiReport
            mCommand = New OleDbCommand
            With myConn
                ' OleDbConnection rejects a ConnectionString change while open, so any open state
                ' is closed first and the connection is rebuilt from myStrConn.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' The names default to empty so the report header still builds when a lookup finds no
            ' row.
            mCode = ""
            mSt = ""
            mRoom = ""
            ' The same TxtCode value is looked up in three tables, whatever the selected mode.
            ' Only the name that matches the current mode is later placed into the header text.
            mSQL = "Select * From Personcode Where Personcode=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' The command object is reused for all three lookups, so the old parameter must be
                ' cleared. Otherwise a second value would be bound to a query that has only one
                ' placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("@Personcode", TxtCode.Text)
                mRec = .ExecuteReader
            End With
            ' Read is called before HasRows. When a row exists, the reader is already positioned
            ' on it and Item can be read directly.
            mRec.Read()
            If mRec.HasRows Then
                mCode = mRec.Item("Personname")
            End If
            ' The reader is closed before the command runs again, so the connection is free for
            ' the next ExecuteReader.
            mRec.Close()
            mSQL = "Select * From Stcodehead Where Stcode=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Stcode", TxtCode.Text)
                mRec = .ExecuteReader
            End With
            mRec.Read()
            If mRec.HasRows Then
                mSt = mRec.Item("Stdes")
            End If
            mRec.Close()
            mSQL = "Select * From Roomcode Where Roomcode=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Roomcode", TxtCode.Text)
                mRec = .ExecuteReader
            End With
            mRec.Read()
            If mRec.HasRows Then
                mRoom = mRec.Item("Roomname")
            End If
            mRec.Close()
            ' Each mode has its own independent If block. Because the radio buttons act as one
            ' group, a single block runs per call.
            If RadioButton1.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyday.mrt"
                mSQL = "Select * From View_openstroom "
                ' The two dates are turned into SQL literals by SeekDate and concatenated into the
                ' text. The mode-specific code is bound through a ? parameter instead. BETWEEN
                ' includes both end dates.
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                ' The condition text shown in the report header uses the pickers' display Text, so
                ' it follows the pickers' format rather than the SQL literal.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & "  ถึงวันที่ : " & Txtdayend.Text & " "
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbSet = New DataSet
                ' The table is filled under the name View_openstroom, which is the data source
                ' name the report template receives through RegData.
                dbAdapter.Fill(dbSet, mRepname)
                ' An empty result shows an information message and returns early. The Finally
                ' still runs, and closing an already closed connection has no further effect.
                If dbSet.Tables(mRepname).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                ' The template is loaded from myReportPath and compiled before the variables are
                ' assigned, so the values are set on the compiled report.
                report.Load(mReportName)
                report.Compile()
                ' Companyname, Printname and ShowCondition are template variables filled from the
                ' shared company name, the current user name and the header condition built above.
                report.Item("Companyname") = myCompanyName
                report.Item("Printname") = myUserName
                report.Item("ShowCondition") = mCondition
                report.RegData(dbSet)
                report.Show()
            End If
            If RadioButton2.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyperson.mrt"
                mSQL = "Select * From View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Personcode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                ' mCode holds the Personname found for TxtCode, or stays empty when no Personcode
                ' row matched.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & "  รหัสผู้เบิก : " & TxtCode.Text & " ชื่อ : " & mCode & " "
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                ' OleDb matches parameters by position, not by name. This single value fills the
                ' only ? in the statement.
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                If dbSet.Tables(mRepname).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.Compile()
                report.Item("Companyname") = myCompanyName
                report.Item("Printname") = myUserName
                report.Item("ShowCondition") = mCondition
                report.RegData(dbSet)
                report.Show()
            End If
            If RadioButton3.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyusercode.mrt"
                mSQL = "Select * From  View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And  Usercode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                ' The name appended for the recorder mode also comes from the Personcode lookup,
                ' so a recorder's name appears only if the code exists in Personcode.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสผูบันทึก : " & TxtCode.Text & " ชื่อ : " & mCode & " "
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                If dbSet.Tables(mRepname).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.Compile()
                report.Item("Companyname") = myCompanyName
                report.Item("Printname") = myUserName
                report.Item("ShowCondition") = mCondition
                report.RegData(dbSet)
                report.Show()
            End If
            If RadioButton4.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombystcode.mrt"
                mSQL = "Select * From  View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Stcode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                ' mSt is the Stdes text found in Stcodehead for the typed code, or empty if none
                ' matched.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสสินค้า : " & TxtCode.Text & " รายละเอียด : " & mSt & " "
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                If dbSet.Tables(mRepname).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.Compile()
                report.Item("Companyname") = myCompanyName
                report.Item("Printname") = myUserName
                report.Item("ShowCondition") = mCondition
                report.RegData(dbSet)
                report.Show()
            End If
            If RadioButton5.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyroomcode.mrt"
                mSQL = "Select * From  View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Roomcode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                ' mRoom is the Roomname found in Roomcode for the typed code, or empty if none
                ' matched.
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " รหัสห้อง : " & TxtCode.Text & " ชื่อห้อง : " & mRoom & " "
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Roomcode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                If dbSet.Tables(mRepname).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.Compile()
                report.Item("Companyname") = myCompanyName
                report.Item("Printname") = myUserName
                report.Item("ShowCondition") = mCondition
                report.RegData(dbSet)
                report.Show()
            End If
            If RadioButton6.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombycomp.mrt"
                mSQL = "Select * From View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And  Complementary = ? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                mCondition = " ตั้งแต่วันที่ : " & Txtdaybegin.Text & " ถึงวันที่ : " & Txtdayend.Text & " Complementary : " & ComboComplementary.Text
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                ' Only the first character of the combo text is bound. For example, an item whose
                ' text starts with "Y" sends just "Y" to compare with the Complementary column,
                ' while the full text still appears in the header.
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Complementary", Mid(ComboComplementary.Text, 1, 1))
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                If dbSet.Tables(mRepname).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Sub
                End If
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.Compile()
                report.Item("Companyname") = myCompanyName
                report.Item("Printname") = myUserName
                report.Item("ShowCondition") = mCondition
                report.RegData(dbSet)
                report.Show()
            End If
        Catch ex As Exception
            ' Any failure along the way, from connecting to loading the template, ends here as a
            ' warning that shows the exception message.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on every path, including the early empty-result exits, so myConn is never left
            ' open by this method.
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub

    ''' <summary>
    ''' Opens the Stimulsoft designer for the selected mode's template with freshly queried data
    ''' registered. This lets the template's fields be edited against real columns.
    ''' </summary>
    Private Sub DesignReport()
        Dim dbAdapter As OleDb.OleDbDataAdapter
        Dim dbSet As DataSet
        Dim mSQL, mReportName, mRepname As String
        Dim report As StiReport
        ' Unlike PrintData, this check runs before the Try, so a denied design returns without
        ' touching the cursor or the connection.
        If mCandesign = False Then Exit Sub
        report = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If RadioButton1.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyday.mrt"
                mSQL = "Select * From View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbSet = New DataSet
                ' No empty-result check is made here, so the designer opens even when the range
                ' returns no rows, with the table schema still registered.
                dbAdapter.Fill(dbSet, mRepname)
                ' In these branches Compile runs on the newly created report before the template
                ' is loaded. No Companyname, Printname or ShowCondition values are set.
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.RegData(dbSet)
                ' Design opens the designer window. Any saving of the template happens inside the
                ' designer, not in this method.
                report.Design()
            End If
            If RadioButton2.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyperson.mrt"
                mSQL = "Select * From View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Personcode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Personcode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.RegData(dbSet)
                report.Design()
            End If
            If RadioButton3.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyusercode.mrt"
                mSQL = "Select * From  View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And  Usercode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Usercode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.RegData(dbSet)
                report.Design()
            End If
            If RadioButton4.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombystcode.mrt"
                mSQL = "Select * From  View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Stcode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Stcode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.RegData(dbSet)
                report.Design()
            End If
            If RadioButton5.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombyroomcode.mrt"
                mSQL = "Select * From  View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And Roomcode =? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Roomcode", TxtCode.Text)
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.RegData(dbSet)
                report.Design()
            End If
            If RadioButton6.Checked = True Then
                mReportName = myReportPath & "\Rep_openstroombycomp.mrt"
                mSQL = "Select * From View_openstroom "
                mSQL = mSQL & " Where Days Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                mSQL = mSQL & " And  Complementary = ? "
                mSQL = mSQL & " Order By Docno"
                mRepname = "View_openstroom"
                dbAdapter = New OleDb.OleDbDataAdapter(mSQL, myConn)
                ' As in PrintData, only the first character of the combo text is bound as the
                ' Complementary value.
                dbAdapter.SelectCommand.Parameters.AddWithValue("@Complementary", Mid(ComboComplementary.Text, 1, 1))
                dbSet = New DataSet
                dbAdapter.Fill(dbSet, mRepname)
                report.Compile()
                report.ScriptLanguage = StiReportLanguageType.VB
                report.Load(mReportName)
                report.RegData(dbSet)
                report.Design()
            End If
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads this user's row for this form from Permission, sets the three flags, and disables the
    ''' matching toolbar items. When no row exists, the True defaults stay in place.
    ''' </summary>
    Private Sub CleckPermission()
        Dim mCommand As New OleDbCommand
        Dim mSQL, mFormname As String
        Dim mRec As OleDbDataReader
        ' The form's Name is the key, so a Permission row only applies if its Formname equals this
        ' form's Name exactly.
        mFormname = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mSQL = "Select * From Permission Where Personcode=? "
            mSQL = mSQL & "And Formname=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                ' These parameters are bound by position. The Personcode value must be added
                ' before Formname to match the order of the ? marks in the SQL.
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", mFormname)
                mRec = .ExecuteReader
            End With
            ' If no row exists, nothing is changed and the flags keep their True defaults.
            mRec.Read()
            If mRec.HasRows = True Then
                ' Each column is converted implicitly to Boolean. A null column throws here, the
                ' Catch shows the message, and any flags not yet assigned keep their earlier
                ' values.
                mCanopen = mRec("Canopen")
                mCanprint = mRec("Canprint")
                mCandesign = mRec("Candesign")
                ' Disabling the toolbar items only affects mouse use. The keyboard path is blocked
                ' by the flag tests inside PrintData and DesignReport.
                If mCanprint = False Then ToolStripPrint.Enabled = False
                If mCanopen = False Then
                    myConn.Close()
                End If
                If mCandesign = False Then ToolStripDesign.Enabled = False
            End If
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The connection is closed here too because the Close at the end of the Try is skipped
            ' when an exception occurs.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Date-range mode hides the code box, the seek button and the combo, and blanks Label3. This
    ''' handler does not test Checked, so it also runs when the button is cleared.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = ""
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = False
        BtnSeek1.Visible = False
        ' Resetting the combo in every mode means that switching back to Complementary mode always
        ' starts from the first item.
        ComboComplementary.SelectedIndex = 0
        ComboComplementary.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = False
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้เบิก"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        ' The code is cleared on each mode change, so a person code typed for one mode is never
        ' used as a stock or room code in another.
        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True
        ComboComplementary.SelectedIndex = 0
        ComboComplementary.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสผู้บันทึก"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = True
        BtnSeek1.Visible = True
        ComboComplementary.SelectedIndex = 0
        ComboComplementary.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสสินค้า"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        BtnSeek1.Visible = True
        ComboComplementary.SelectedIndex = 0
        ComboComplementary.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = True
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "รหัสห้องพัก"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        BtnSeek1.Visible = True
        ComboComplementary.SelectedIndex = 0
        ComboComplementary.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = True
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Label1.Text = "ตั้งแต่วันที่"
        Label2.Text = "ถึงวันที่"
        Label3.Text = "Complementary"
        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        TxtCode.Text = ""
        TxtCode.Visible = False
        BtnSeek1.Visible = False
        ComboComplementary.SelectedIndex = 0
        ' Only the Complementary mode shows the combo, and it hides the code box because that
        ' mode's query binds the combo value instead of TxtCode.
        ComboComplementary.Visible = True
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
    End Sub

    ''' <summary>
    ''' Opens the lookup dialog that matches the current mode. Modes 2 and 3 both use the person
    ''' lookup, mode 4 the stock lookup, and mode 5 the room lookup. Modes 1 and 6 open nothing, and
    ''' the button is hidden in them.
    ''' </summary>
    Private Sub BtnSeek1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek1.Click
        If RadioButton2.Checked = True Then
            Dim frm2 As New Frm_seekpersoncode
            frm2.Location = New Point(159, 101)
            frm2.ShowDialog(Me)
            ' The dialog is disposed before the result is read, because the picked code comes back
            ' through the shared myFormParameterStrA rather than through the dialog object.
            ' Whatever that variable holds when the dialog returns is copied into TxtCode.
            frm2.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton3.Checked = True Then
            ' The recorder mode uses the same person lookup form as the requester mode, so its
            ' result is also a Personcode value.
            Dim frm4 As New Frm_seekpersoncode
            frm4.Location = New Point(159, 101)
            frm4.ShowDialog(Me)
            frm4.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton4.Checked = True Then
            Dim frm4 As New Frm_seekstcode
            frm4.Location = New Point(159, 101)
            frm4.ShowDialog(Me)
            frm4.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
        If RadioButton5.Checked = True Then
            Dim frm3 As New Frm_seekroomcode
            frm3.Location = New Point(159, 101)
            frm3.ShowDialog(Me)
            frm3.Dispose()
            TxtCode.Text = myFormParameterStrA
        End If
    End Sub

End Class
