' Deletes an open-stock-room document inside one database transaction, after first reversing the
' stock quantities each of its detail lines changed. It also previews or designs the document's
' report, maps grid function keys to these actions, and fills room type cells after a room lookup.
' Every database method reopens the shared myConn with myStrConn and closes it again in its
' Finally or Catch path. Deleting is gated by mCandelete and reporting by mCanprint. The room
' lookup form hands back its choice through the shared myFormParameterStrA.
Imports System.Data.OleDb

Partial Public Class Frm_openstroom
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The toolbar button and the F3 key in GridView_KeyDown both run the same DeleteData routine.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        Call DeleteData()
    End Sub
    'Call from delete button 
    Private Sub DeleteData()
        ' Order of work: check permission, document number and user confirmation, then open a
        ' ReadCommitted transaction. Next, confirm the header exists and delete it, then read the
        ' detail lines, put their stock quantities back, delete the details and commit. Any
        ' exception shows the message and rolls the whole transaction back.
        Dim mySql As String
        Dim mrd As OleDbDataReader
        Dim mtr As OleDbTransaction
        Dim mCommand As New OleDbCommand
        Dim mck As OleDbDataReader
        Dim mckcommand As New OleDbCommand
        ' These parallel arrays share one index per detail row and have slots 0 to 500, so they
        ' hold at most 501 rows of a document.
        Dim StCodes(500) As String
        Dim Quan(500) As Decimal
        Dim Room(500) As String
        Dim Complete(500) As String
        Dim Stresult As String
        Dim Qvalue As Decimal
        Dim Totalstquan As Decimal
        Dim StQuantity As Decimal
        Dim Stockquan As Decimal
        Dim Stockcode As String
        Dim mComplete As String
        Dim Rw As Integer
        Dim RwCount As Integer
        Dim RstQuantity As Decimal
        Dim Rstockquan As Decimal
        Dim mckStr As String

        ' Delete permission is checked before any prompt or connection work.
        If mCandelete = False Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Open connection.
            With myConn
                ' The connection is closed first because ConnectionString can only be reassigned
                ' while it is closed.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            'Delete data
            mtr = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'ck dirty
            mySql = "Select * From Openstroomhead Where Docno=?"
            ' Every command here sets Transaction to mtr, because OleDb refuses to run a command
            ' on a connection with a pending transaction unless it is enlisted.
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .Connection = myConn
                .Transaction = mtr
                mrd = .ExecuteReader
            End With
            mrd.Read()
            ' HasRows is tested after Read, and when no header matches, the sub exits early; the
            ' Finally block still restores the cursor and closes the connection.
            If mrd.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader must be closed before mCommand runs again on the same connection.
            mrd.Close()
            ' The header is removed before the details are read, but nothing is final until
            ' Commit, so a later failure restores it.
            mySql = "Delete From  Openstroomhead "
            mySql &= "Where Docno=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .Connection = myConn
                .Transaction = mtr
                .ExecuteNonQuery()
            End With

            ' Delete detail document

            mySql = "Select * From Openstroomdetail Where Docno =? Order By Stcode"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .Connection = myConn
                .Transaction = mtr
                mrd = .ExecuteReader
            End With

            ' Save data in array
            Rw = 0
            RwCount = 0
            ' Detail rows are copied into the arrays so this reader can be closed before the
            ' per-row stock commands run on the same connection; Rw and RwCount always advance
            ' together.
            While mrd.Read
                StCodes(Rw) = mrd.Item("Stcode")
                Quan(Rw) = mrd.Item("Cutquan")
                Room(Rw) = mrd.Item("Roomcode")
                Complete(Rw) = mrd.Item("Complementary")
                Rw += 1
                RwCount += 1
            End While
            mrd.Close()
            '-------------------------

            If RwCount > 0 Then
                For Rw = 0 To RwCount - 1
                    Stockcode = StCodes(Rw)
                    Qvalue = Quan(Rw)
                    Stresult = Room(Rw)
                    mComplete = Complete(Rw)
                    ' The first lookup is by stock code only and yields Cuttype plus the
                    ' item-level Stquan and Totalstquan; items whose Cuttype is not "Y" get no
                    ' stock change.
                    mckStr = "Select * From View_stcoderoom " _
                    & "Where Stcode=? "
                    With mckcommand
                        .CommandType = CommandType.Text
                        .CommandText = mckStr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("?", Stockcode)
                        .Connection = myConn
                        .Transaction = mtr
                        mck = .ExecuteReader
                    End With
                    mck.Read()
                    If mck.HasRows Then
                        If mck.Item("Cuttype") = "Y" Then
                            StQuantity = mck.Item("Stquan")
                            Totalstquan = mck.Item("Totalstquan")
                            ' Deleting the line returns its Cutquan to the item totals, e.g.
                            ' Stquan 10, Totalstquan 50 and Cutquan 3 give Stockquan 13 and
                            ' Totalstquan 53.
                            Stockquan = StQuantity + Qvalue
                            Totalstquan = Totalstquan + Qvalue         'Add บวก Stock กลับ

                            mck.Close()
                            ' The second lookup narrows to the line's room. For example,
                            ' Roomstquan 8 with Cutquan 3 gives Rstockquan 5; with no room row,
                            ' both values are set to 0.
                            mckStr = "Select * From View_stcoderoom " _
                            & "Where Stcode=? And Roomcode=? "
                            With mckcommand
                                .CommandType = CommandType.Text
                                .CommandText = mckStr
                                .Parameters.Clear()
                                .Parameters.AddWithValue("?", Stockcode)
                                .Parameters.AddWithValue("?", Stresult)
                                .Connection = myConn
                                .Transaction = mtr
                                mck = .ExecuteReader
                            End With
                            mck.Read()
                            If mck.HasRows Then
                                RstQuantity = mck.Item("Roomstquan")
                                Rstockquan = RstQuantity - Qvalue      'Sub ลบ Stock Room
                            Else
                                RstQuantity = 0
                                Rstockquan = 0
                            End If
                            ' Complementary lines ("Y") update Stquan and Totalstquan on
                            ' Stcodehead and leave the room quantity alone. Other lines update
                            ' only Stquan and then write the reduced room quantity. The quantities
                            ' are concatenated into the SQL text, while the keys are passed as
                            ' parameters.
                            If mComplete = "Y" Then
                                mck.Close()
                                mckStr = "Update Stcodehead Set Stquan=" & Stockquan & ",Totalstquan=" & Totalstquan & " Where Stcode=?"
                                With mckcommand
                                    .CommandType = CommandType.Text
                                    .CommandText = mckStr
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("?", Stockcode)
                                    .Connection = myConn
                                    .Transaction = mtr
                                    .ExecuteNonQuery()
                                End With
                            Else
                                mck.Close()
                                mckStr = "Update Stcodehead Set Stquan=" & Stockquan & " Where Stcode=?"
                                With mckcommand
                                    .CommandType = CommandType.Text
                                    .CommandText = mckStr
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("?", Stockcode)
                                    .Connection = myConn
                                    .Transaction = mtr
                                    .ExecuteNonQuery()
                                End With

                                ' When the room lookup found no row, this update matches nothing,
                                ' so the 0 assigned earlier is never stored.
                                mckStr = "Update Stcoderoom Set Roomstquan=" & Rstockquan & " Where Roomcode=?"
                                mckStr &= " And Stcode=?"
                                With mckcommand
                                    .CommandType = CommandType.Text
                                    .CommandText = mckStr
                                    .Parameters.Clear()
                                    .Parameters.AddWithValue("?", Stresult)
                                    .Parameters.AddWithValue("?", Stockcode)
                                    .Connection = myConn
                                    .Transaction = mtr
                                    .ExecuteNonQuery()
                                End With
                            End If 'mComplete
                        End If 'mCuttype
                    End If '!!readHasrows
                    ' Both readers are closed every iteration; mrd was already closed after the
                    ' array fill, and closing again has no effect.
                    mck.Close()
                    mrd.Close()
                Next '!!Stockcode
            End If 'rwCount
            ' mck stays Nothing when the document has no detail rows, because the loop never ran.
            If mck IsNot Nothing Then mck.Close()
            mrd.Close()

            ' Detail rows are deleted only after every line's stock has been reversed, all in the
            ' same transaction.
            mySql = "Delete From Openstroomdetail "
            mySql &= "Where Docno=?"
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Parameters.Clear()
                .Parameters.AddWithValue("?", TxtDocno.Text)
                .Connection = myConn
                .Transaction = mtr
                .ExecuteNonQuery()
            End With
            ' Commit makes the header delete, the stock updates and the detail delete visible
            ' together.
            mtr.Commit()

            ' The form is cleared only after a successful commit; on failure the entered data
            ' stays on screen.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' The rollback has its own empty Catch because mtr is Nothing if the failure came
            ' before BeginTransaction, or the transaction may already be unusable.
            Try
                mtr.Rollback()
            Catch

            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub

    'Create Command from print button 
    Private Sub PrintData()
        ' PrintData loads the View_openstroom rows for the document and stops with a message if
        ' there are none. It takes Totalall from the first row, converts it with ThaiBaht into a
        ' report variable, loads and compiles Rep_openstroom.mrt from myReportPath, sets the
        ' company and user variables, registers the data set and shows the preview.
        If mCanprint = False Then Exit Sub
        Dim mCommand As New OleDbCommand
        Dim mDa As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mySql As String
        Dim Report As New Stimulsoft.Report.StiReport()
        Dim TotalNetSalesValue As Decimal
        TotalNetSalesValue = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Open connection.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From View_openstroom Where Docno=?"
            mDa = New OleDbDataAdapter(mySql, myConn)
            mDa.SelectCommand.Parameters.AddWithValue("?", TxtDocno.Text)
            mDs = New DataSet
            ' The table name "View_openstroom" given to Fill is the name the report's data source
            ' is registered under through RegData.
            mDa.Fill(mDs, "View_openstroom")
            If mDs.Tables("View_openstroom").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' Only the first row's Totalall feeds the Thaibaht text, whatever the other rows
            ' contain.
            TotalNetSalesValue = mDs.Tables("View_openstroom").Rows(0).Item("Totalall")
            Dim ReportName As String
            ReportName = myReportPath & "\Rep_openstroom.mrt"
            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Report.Load(ReportName)
            ' The variables are assigned after Compile, so they are set on the compiled report
            ' that Show renders.
            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            Report("CompanyTel") = myCompanyTel
            Report("CompanyFax") = myCompanyFax
            Report("CompanyMail") = myCompanyEmail
            Report("CompanyWeb") = myCompanyWeb
            Report("Thaibaht") = ThaiBaht(TotalNetSalesValue)
            Report("Printname") = myUserName
            Report.RegData(mDs)
            Report.Show()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub


    Private Sub DesignReport()
        ' DesignReport builds the same data set and variables as PrintData but opens the designer
        ' instead. It has no empty-result check, and because TotalNetSalesValue is never read from
        ' the data, Thaibaht always receives ThaiBaht(0).
        If mCanprint = False Then Exit Sub
        Dim mCommand As New OleDbCommand
        Dim mDa As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mySql As String
        Dim Report As New Stimulsoft.Report.StiReport()
        Dim TotalNetSalesValue As Decimal
        TotalNetSalesValue = 0
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Open connection.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            mySql = "Select * From View_openstroom Where Docno=?"
            mDa = New OleDbDataAdapter(mySql, myConn)
            mDa.SelectCommand.Parameters.AddWithValue("?", TxtDocno.Text)
            mDs = New DataSet
            mDa.Fill(mDs, "View_openstroom")
            Dim ReportName As String
            ReportName = myReportPath & "\Rep_openstroom.mrt"
            Report.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            Report.Load(ReportName)
            Report.Compile()
            Report("Companyname") = myCompanyName
            Report("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            Report("CompanyTel") = myCompanyTel
            Report("CompanyFax") = myCompanyFax
            Report("CompanyMail") = myCompanyEmail
            Report("CompanyWeb") = myCompanyWeb
            Report("Thaibaht") = ThaiBaht(TotalNetSalesValue)
            Report("Printname") = myUserName
            Report.RegData(mDs)
            Report.Design()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Grid shortcuts: F2 saves, F3 deletes, F4 clears, F5 previews, F6 designs the report, F9
    ''' closes the form and F12 replaces the title with SwitchMode's result. Each key is tested
    ''' separately, and a single KeyCode matches at most one branch.
    ''' </summary>
    Private Sub GridView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Call SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            Call DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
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
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The room lookup dialog is modal at a fixed screen position and returns its choice in
    ''' myFormParameterStrA. ShowRoomcode then fills the room type cells of the focused row, and the
    ''' Roomcode cell is set only when a code came back.
    ''' </summary>
    Private Sub RepositoryItemButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit6.ButtonClick
        Dim f As New Frm_seekroomcode
        f.Location = New Point(159, 101)
        f.ShowDialog(Me)
        Call ShowRoomcode(myFormParameterStrA)
        If myFormParameterStrA.Length > 0 Then      'Data from seekform
            GridView.SetFocusedRowCellValue(GridView.Columns("Roomcode"), myFormParameterStrA)
        End If
        ' KeyPreview is switched off after the lookup, so form-level key handling does not see
        ' later keys first.
        Me.KeyPreview = False

    End Sub
    Private Sub ShowRoomcode(ByVal SeekCode As String)
        Dim mCommand As New OleDbCommand
        Dim RoomStr As String
        Dim mrd As OleDbDataReader
        Try
            ' An empty code returns before the connection is touched, so an empty return from the
            ' lookup form changes nothing.
            If SeekCode.Length = 0 Then
                Exit Sub
            End If
            ' Open connection.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            RoomStr = "Select * From Roomcode "
            RoomStr &= "Where Roomcode=? "
            With mCommand
                .CommandType = CommandType.Text
                .CommandText = RoomStr
                ' mCommand is new in this call, so there are no earlier parameters to clear.
                .Parameters.AddWithValue("?", SeekCode)
                .Connection = myConn
                mrd = .ExecuteReader
            End With
            mrd.Read()
            ' The room type code and description are copied only when the room exists; otherwise
            ' the cells keep their previous values.
            If mrd.HasRows Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypecode"), mrd!Roomtypecode)
                GridView.SetFocusedRowCellValue(GridView.Columns("Roomtypedes"), mrd!Roomtypedes)
            End If
            mrd.Close()
            myConn.Close()
        Catch ex As Exception
            ' On any error the message is shown and the connection is closed here, since this
            ' method has no Finally block.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub
End Class
