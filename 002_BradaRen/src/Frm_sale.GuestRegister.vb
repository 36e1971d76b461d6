' Builds a guest register report for the sale document and room chosen on the form.
' PrintGuestregis reopens the shared connection and fills a DataSet from View_saleguest for that
' document and room. It then loads a Stimulsoft template, sets company and user variables,
' registers the data, and either previews the report or opens the designer. Finally always closes
' the connection. The reservation button passes its number through a shared field and starts a
' timer on the main form.
Imports Stimulsoft.Report
Imports System.Data.OleDb

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

#Region "PrintGuestregis"
    Private Sub PrintGuestregis(ByVal mChkprint As String) '= Print, "V" = View
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim rpt As StiReport = New StiReport
            Dim Reportfile As String
            Dim ReportSource As String
            Dim mySlipDesign As String = "Rep_guestregis.mrt"
            Dim sql As String
            Dim tb As String
            Dim dadapter As OleDbDataAdapter
            Dim dset As DataSet
            Dim myCmd As New OleDbCommand

            ' The connection is closed first because OleDbConnection does not allow its
            ' ConnectionString to be reassigned while it is open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            Reportfile = myReportPath & "\" & mySlipDesign
            ReportSource = " "

            sql = "Select * From View_saleguest Where Docno=? And " & _
                    " Roomcode=? Order by Guestcode"
            tb = "View_saleguest"
            myCmd.CommandText = sql
            myCmd.Connection = myConn
            ' OleDb binds "?" markers by position, not by name, so Docno must be added before
            ' Roomcode.
            myCmd.Parameters.AddWithValue("@Docno", TxtDocno.Text)
            myCmd.Parameters.AddWithValue("@Roomcode", ComboRoomcodeGuest.Text)
            dadapter = New OleDbDataAdapter(myCmd)
            dset = New DataSet
            dadapter.Fill(dset, tb)

            If mChkprint = "P" Then
                ' Only preview mode stops on an empty result; any other mode opens the designer
                ' even with no rows. Exit Try still runs Finally.
                If dset.Tables(tb).Rows.Count = 0 Then
                    MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    myConn.Close()
                    Exit Try
                End If
            End If

            rpt.ScriptLanguage = StiReportLanguageType.VB
            rpt.Load(Reportfile)
            rpt.Compile()
            rpt("CompanyName") = myCompanyName
            rpt("CompanySName") = myCompanySName
            rpt("CompanyAddr") = myCompanyAddr1 & " " & myCompanyAddr2
            'rpt --> nedd from dictinery
            rpt("CompanyTel") = myCompanyTel
            rpt("CompanyMail") = myCompanyEmail
            rpt("CompanyWeb") = myCompanyWeb
            rpt("Printname") = myUserName

            rpt.RegData(dset)
            ' "P" previews; any other value, including "V", opens the designer.
            If mChkprint = "P" Then
                rpt.Show()
            Else
                rpt.Design()
            End If

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub
#End Region

    Private Sub BtnViewRSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewRSV.Click
        If Trim(TxtRsvdocno.Text).Length > 0 Then
            ' The timer fires after 500 ms.
            myFormParameterStrD = TxtRsvdocno.Text
            Frm_main.TimerRSV.Interval = 500
            Frm_main.TimerRSV.Enabled = True
        End If
    End Sub
End Class
