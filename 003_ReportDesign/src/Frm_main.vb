''' <summary>
''' The main window: a menu that opens the database connect, new report, edit report and show
''' report windows inside it, and a status strip with the connection (DataStatus, set by
''' Frm_datalogin).
''' </summary>
Public Class Frm_main

    Private Sub MenuDatalogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDatalogin.Click
        Dim frmDatalogin As New Frm_datalogin
        frmDatalogin.MdiParent = Me
        frmDatalogin.Show()
    End Sub

    Private Sub MenuNewreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNewreport.Click
        Dim frmNewreport As New Frm_newreport
        frmNewreport.MdiParent = Me
        frmNewreport.Show()
    End Sub

    Private Sub MenuEditreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEditreport.Click
        Dim frmEditreport As New Frm_editreport
        frmEditreport.MdiParent = Me
        frmEditreport.Show()
    End Sub

    Private Sub MenuShowreport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuShowreport.Click
        Dim frmShowreport As New Frm_showreport
        frmShowreport.MdiParent = Me
        frmShowreport.Show()
    End Sub

End Class
