' Implements deleting, printing and designing the report for the stock receipt document whose
' number is in TxtDocno. Each routine reopens the shared myConn from myStrConn and closes it in
' its Finally block, so none leaves the connection open. Deleting runs in one transaction that
' removes the header, reverses stock quantities for the detail lines and then removes the detail
' rows. Printing and designing fill the same View_recvst query into a DataSet and hand it to a
' Stimulsoft report template, along with company details held in shared fields.
Imports System.Data.OleDb
Partial Public Class Frm_recvst
    Inherits System.Windows.Forms.Form

#Region "DeleteData"
    ''' <summary>
    ''' Removes the receipt from Recvsthead and Recvstdetail and takes each detail line's Addquan
    ''' back out of stock, all inside mTrans. The permission flag, the empty document number and the
    ''' user's No answer each return before any connection is opened.
    ''' </summary>
    Private Sub DeleteData()
        Dim cmd As New OleDbCommand
        Dim totquan, totst, quan, upquan, newquan As Decimal
        Dim stcode, sqlstr As String
        Dim mTrans As OleDbTransaction
        Dim dr As OleDbDataReader
        Dim cmd1 As New OleDbCommand
        Dim sqlstr1 As String
        Dim dr1 As OleDbDataReader
        If mCandelete = False Then Exit Sub
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                ' Closing first lets the ConnectionString be reassigned, since that property
                ' cannot be changed while the connection is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Every command below is bound to this transaction, so the header delete, the stock
            ' updates and the detail delete commit together or roll back together.
            mTrans = myConn.BeginTransaction(Data.IsolationLevel.ReadCommitted)
            sqlstr = "Select * From Recvsthead Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                dr = .ExecuteReader
            End With
            dr.Read()
            ' This return happens inside Try, so Finally still resets the cursor and closes the
            ' connection; nothing has been written yet at this point.
            If dr.HasRows = False Then
                MessageBox.Show("ไม่พบข้อมูลโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' The reader must be closed before the same command runs the delete on this
            ' connection.
            dr.Close()

            sqlstr = "Delete From  Recvsthead "
            sqlstr = sqlstr + "Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            'Add Stcode
            sqlstr = "Select * From Recvstdetail Where Docno =? Order By Stcode"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                dr = .ExecuteReader
            End With
            ' Detail rows are buffered into these arrays so dr can be closed before the per-item
            ' stock queries use the same connection. Both start with 501 slots, indexes 0 to 500.
            Dim stcode_arr(500) As String
            Dim quan_arr(500) As Decimal
            Dim i, count As Object
            i = 0
            count = 0
            While dr.Read()
                ' Growth happens only when the index passes the upper bound. At i = 501 both
                ' arrays are resized to upper bound 1002, and existing items are kept by Preserve.
                If CInt(i) > UBound(stcode_arr) Then
                    ReDim Preserve stcode_arr(CInt(i) * 2)
                    ReDim Preserve quan_arr(CInt(i) * 2)
                End If
                stcode_arr(i) = dr.Item("Stcode")
                quan_arr(i) = dr.Item("Addquan")
                i = i + 1
                count = count + 1
            End While
            dr.Close()

            ' count equals the number of buffered rows. When it is zero, no stock record is
            ' touched, but the detail delete still runs.
            If count > 0 Then
                For i = 0 To count - 1 Step 1
                    stcode = stcode_arr(i)
                    quan = quan_arr(i)
                    sqlstr1 = "Select * From View_stcode Where Stcode=?"
                    With cmd1
                        .CommandType = CommandType.Text
                        .CommandText = sqlstr1
                        .Connection = myConn
                        .Transaction = mTrans
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Stcode", stcode)
                        dr1 = .ExecuteReader
                    End With
                    dr1.Read()
                    ' Stock is adjusted only for items that exist in View_stcode and whose Cuttype
                    ' is "Y". Other items are skipped and their quantities stay as they are.
                    If dr1.HasRows = True Then
                        If dr1.Item("Cuttype") = "Y" Then
                            totst = dr1.Item("Stquan")
                            totquan = dr1.Item("Totalstquan")
                            ' Reverses the receipt by subtracting the received quantity from both
                            ' totals. For example, Stquan 100, Totalstquan 150 and Addquan 20 give
                            ' 80 and 130.
                            newquan = totst - quan
                            upquan = totquan - quan
                            ' The lookup reader must be closed before cmd1 runs the update on the
                            ' same connection.
                            dr1.Close()
                            sqlstr1 = "Update Stcodehead Set Stquan=" & newquan & _
                                        ",Totalstquan=" & upquan & _
                                        " Where Stcode=?"
                            With cmd1
                                .CommandType = CommandType.Text
                                .CommandText = sqlstr1
                                .Connection = myConn
                                .Transaction = mTrans
                                .Parameters.Clear()
                                .Parameters.AddWithValue("@Stcode", stcode)
                                .ExecuteNonQuery()
                            End With
                        End If
                    End If
                    ' Reached whether or not an update ran. Calling Close on a reader that is
                    ' already closed does nothing.
                    dr1.Close()
                Next
            End If
            dr.Close()

            sqlstr = "Delete From Recvstdetail "
            sqlstr = sqlstr + "Where Docno=?"
            With cmd
                .CommandType = CommandType.Text
                .CommandText = sqlstr
                .Connection = myConn
                .Transaction = mTrans
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' Commits only after all three steps succeed. ClearText then resets the form for the
            ' next entry.
            mTrans.Commit()
            Call ClearText()
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' Rollback errors are swallowed, so the message about the original error is the only
            ' one the user sees.
            Try
                mTrans.Rollback()
            Catch
            End Try
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

#End Region

#Region "Print"
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData()
    End Sub
    ''' <summary>
    ''' Loads the receipt rows from View_recvst and shows them in the Rep_recvst.mrt report. Nothing
    ''' is shown if the user lacks print permission or the document has no rows.
    ''' </summary>
    Private Sub PrintData()
        If mCanprint = False Then Exit Sub
        Dim A_cmd As New OleDbCommand
        Dim sqlstr As String, ds As DataSet, da As OleDbDataAdapter
        Dim reportPath As String
        Dim tot As Decimal = 0
        Dim wd_report As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlstr = "Select * From View_recvst Where Docno=?"
            da = New OleDbDataAdapter(sqlstr, myConn)
            da.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            ds = New DataSet
            da.Fill(ds, "View_recvst")
            ' An empty result stops here, so the Rows(0) read below always has a row to read.
            If ds.Tables("View_recvst").Rows.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                myConn.Close()
                Exit Sub
            End If
            ' Totalall is read from the first row only, because the view repeats it on every row
            ' of the document. ThaiBaht turns it into the amount text placed in the Thaibaht
            ' variable.
            tot = ds.Tables("View_recvst").Rows(0).Item("Totalall")
            'Report name here
            reportPath = myReportPath & "\Rep_recvst.mrt"

            With wd_report
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(reportPath)
                ' The template is compiled before variables are set, because Item assigns into the
                ' compiled report's variables.
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                .Item("CompanyTel") = myCompanyTel
                .Item("CompanyFax") = myCompanyFax
                .Item("CompanyMail") = myCompanyEmail
                .Item("CompanyWeb") = myCompanyWeb
                .Item("Thaibaht") = ThaiBaht(tot)
                .Item("Printname") = myUserName
                ' Registers the DataSet, whose table is named View_recvst, as the report's data
                ' source before Show renders it.
                .RegData(ds)
                .Show()
            End With

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Design"
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call DesignReport()
    End Sub
    ''' <summary>
    ''' Prepares the same data and template as PrintData but opens the report designer instead of
    ''' the viewer. It is gated by mCandesign.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then Exit Sub
        Dim A_cmd As New OleDbCommand
        Dim sqlstr As String, ds As DataSet, da As OleDbDataAdapter
        Dim reportPath As String
        Dim tot As Decimal = 0
        Dim wd_report As New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            sqlstr = "Select * From View_recvst Where Docno=?"
            da = New OleDbDataAdapter(sqlstr, myConn)
            da.SelectCommand.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            ds = New DataSet
            ' There is no empty-result check here, so the designer can be opened even for a
            ' document number with no rows.
            da.Fill(ds, "View_recvst")
            'Report name here
            reportPath = myReportPath & "\Rep_recvst.mrt"
            With wd_report
                .ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                .Load(reportPath)
                .Compile()
                .Item("Companyname") = myCompanyName
                .Item("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
                .Item("CompanyTel") = myCompanyTel
                .Item("CompanyFax") = myCompanyFax
                .Item("CompanyMail") = myCompanyEmail
                .Item("CompanyWeb") = myCompanyWeb
                ' tot is never read from the data in this routine, so the Thaibaht variable always
                ' gets ThaiBaht(0).
                .Item("Thaibaht") = ThaiBaht(tot)
                .Item("Printname") = myUserName
                .RegData(ds)
                .Design()
            End With

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

End Class
