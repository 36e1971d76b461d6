' Routes the main window's menu clicks and timer ticks to child screens, each opened inside this
' form as an MDI child. Every screen-opening handler uses the same gate: if DataStatus's text
' starts with "N" it shows a warning and stops; otherwise it calls OpenPermission with the
' screen's name and creates and shows a fresh instance only when that returns True and CheckForm
' with the same name returns False. The remaining handlers move the window to and from the
' notification area, toggle the embedded web browser and call ShowLang on each TimerShowLang tick.
Imports System.Data.SqlClient

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Opens the same kind of screen a menu handler would, but is driven by TimerRSV rather than a
    ''' click.
    ''' </summary>
    Private Sub TimerRSV_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerRSV.Tick
        ' Disabling first makes this a one-shot. The Windows Forms timer ticks on the UI thread
        ' and MessageBox.Show keeps pumping messages, so a still-enabled timer could raise more
        ' ticks while the warning is open and stack further dialogs or open attempts. It stays off
        ' until something re-enables it.
        TimerRSV.Enabled = False
        ' Mid(text, 1, 1) looks only at the first character. "N" followed by anything blocks; "Y"
        ' passes, and an empty status text yields "" and also lets the open proceed.
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' The same literal is the key for both OpenPermission and CheckForm, so renaming the
            ' screen means changing both strings together. No message is shown here when
            ' permission is refused.
            If OpenPermission("Frm_rsv") = True Then
                If CheckForm("Frm_rsv") = False Then
                    ' A new instance is built each time the gate passes, and the local variable
                    ' shadows the class name. The form is not stored in any field of this class.
                    Dim Frm_rsv As New Frm_rsv
                    ' Assigning MdiParent throws if this form is not an MDI container, so
                    ' IsMdiContainer must be set before any child opens.
                    Frm_rsv.MdiParent = Me
                    Frm_rsv.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gate as the timer path, keyed "Frm_simplan". Nothing is disabled here because a click
    ''' fires once.
    ''' </summary>
    Private Sub mnuSimplan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSimplan.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_simplan") = True Then
                If CheckForm("Frm_simplan") = False Then
                    Dim Frm_simplan As New Frm_simplan
                    Frm_simplan.MdiParent = Me
                    Frm_simplan.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs ShowLang on every tick. The timer is never disabled in this file, so it repeats for as
    ''' long as it stays enabled.
    ''' </summary>
    Private Sub TimerShowLang_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShowLang.Tick
        ShowLang()
    End Sub

    ''' <summary>
    ''' Sends the main window to the notification area. The form is hidden first, then the tray icon
    ''' takes the form's own icon and caption so it can be recognised, and a balloon repeats the
    ''' caption.
    ''' </summary>
    Private Sub ControlBtnHide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControlBtnHide.Click
        Me.Hide()
        Me.NotifyIcon.Icon = Me.Icon
        Me.NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        Me.NotifyIcon.Visible = True
        Me.NotifyIcon.Text = Me.Text
        Me.NotifyIcon.BalloonTipTitle = "Message"
        Me.NotifyIcon.BalloonTipText = Me.Text
        ' The argument is a timeout in milliseconds. The shell enforces its own minimum display
        ' time, so the balloon stays up longer than 20 ms.
        Me.NotifyIcon.ShowBalloonTip(20)
    End Sub

    ''' <summary>
    ''' Reverses ControlBtnHide_Click by showing the form again and removing the tray icon, so only
    ''' one of the two is visible at a time. A single click is enough.
    ''' </summary>
    Private Sub NotifyIcon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click
        Me.Show()
        Me.NotifyIcon.Visible = False
    End Sub

    ''' <summary>
    ''' Clicking the status bar toggles the web browser between hidden and filling its container.
    ''' </summary>
    Private Sub MainStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainStatus.Click
        If Me.WebBrowser.Visible = True Then
            ' Dock is cleared while the browser is hidden and set back to Fill when it is shown.
            ' The toggle is decided by Visible alone, so the two properties must always change as
            ' a pair.
            Me.WebBrowser.Dock = DockStyle.None
            Me.WebBrowser.Visible = False
        Else
            Me.WebBrowser.Dock = DockStyle.Fill
            Me.WebBrowser.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Opens the screen keyed "Frm_argroupcode" through the shared database, permission and
    ''' duplicate gate. A blocked status shows the warning and opens nothing.
    ''' </summary>
    Private Sub mnuArgroupcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArgroupcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_argroupcode") = True Then
                If CheckForm("Frm_argroupcode") = False Then
                    Dim Frm_argroupcode As New Frm_argroupcode
                    Frm_argroupcode.MdiParent = Me
                    Frm_argroupcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_nationcode". A typo in either literal would check permission for one name and
    ''' duplicates for another.
    ''' </summary>
    Private Sub mnuNationcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNationcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_nationcode") = True Then
                If CheckForm("Frm_nationcode") = False Then
                    Dim Frm_nationcode As New Frm_nationcode
                    Frm_nationcode.MdiParent = Me
                    Frm_nationcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_occcode". When CheckForm returns True, no instance is created and nothing is
    ''' shown.
    ''' </summary>
    Private Sub mnuOcccode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOcccode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_occcode") = True Then
                If CheckForm("Frm_occcode") = False Then
                    Dim Frm_occcode As New Frm_occcode
                    Frm_occcode.MdiParent = Me
                    Frm_occcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_arcode". If OpenPermission returns False, this handler neither warns nor opens
    ''' anything.
    ''' </summary>
    Private Sub mnuArcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuArcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_arcode") = True Then
                If CheckForm("Frm_arcode") = False Then
                    Dim Frm_arcode As New Frm_arcode
                    Frm_arcode.MdiParent = Me
                    Frm_arcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_apgroupcode". Each click that passes the gate creates a separate object, so no
    ''' state from an earlier, closed instance is reused.
    ''' </summary>
    Private Sub mnuApgroupcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuApgroupcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_apgroupcode") = True Then
                If CheckForm("Frm_apgroupcode") = False Then
                    Dim Frm_apgroupcode As New Frm_apgroupcode
                    Frm_apgroupcode.MdiParent = Me
                    Frm_apgroupcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_apcode". Show is modeless, so this handler returns at once and the main window
    ''' stays usable.
    ''' </summary>
    Private Sub mnuApcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuApcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_apcode") = True Then
                If CheckForm("Frm_apcode") = False Then
                    Dim Frm_apcode As New Frm_apcode
                    Frm_apcode.MdiParent = Me
                    Frm_apcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_stgroupcode". DataStatus is read at click time, so a change to its text takes
    ''' effect on the next click with no other refresh.
    ''' </summary>
    Private Sub mnuStgroupcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStgroupcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_stgroupcode") = True Then
                If CheckForm("Frm_stgroupcode") = False Then
                    Dim Frm_stgroupcode As New Frm_stgroupcode
                    Frm_stgroupcode.MdiParent = Me
                    Frm_stgroupcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_stcode". Under the default Option Compare Binary the "N" test is case-sensitive,
    ''' so a lowercase "n" does not block.
    ''' </summary>
    Private Sub mnuStcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_stcode") = True Then
                If CheckForm("Frm_stcode") = False Then
                    Dim Frm_stcode As New Frm_stcode
                    Frm_stcode.MdiParent = Me
                    Frm_stcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_opencode", following the same order of steps: status check, then permission, then
    ''' the duplicate check, then creation.
    ''' </summary>
    Private Sub mnuOpencode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpencode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_opencode") = True Then
                If CheckForm("Frm_opencode") = False Then
                    Dim Frm_opencode As New Frm_opencode
                    Frm_opencode.MdiParent = Me
                    Frm_opencode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_personcode". The Exclamation warning is the only feedback when the status starts
    ''' with "N".
    ''' </summary>
    Private Sub mnuPersoncode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPersoncode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_personcode") = True Then
                If CheckForm("Frm_personcode") = False Then
                    Dim Frm_personcode As New Frm_personcode
                    Frm_personcode.MdiParent = Me
                    Frm_personcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_roundcode". Swapping the permission and duplicate checks would change which of
    ''' the two is asked about a screen that is already refused.
    ''' </summary>
    Private Sub mnuRoundcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRoundcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_roundcode") = True Then
                If CheckForm("Frm_roundcode") = False Then
                    Dim Frm_roundcode As New Frm_roundcode
                    Frm_roundcode.MdiParent = Me
                    Frm_roundcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_incomecode". The child's lifetime after Show is governed by the MDI parent and
    ''' the child's own closing.
    ''' </summary>
    Private Sub mnuIncomecode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuIncomecode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_incomecode") = True Then
                If CheckForm("Frm_incomecode") = False Then
                    Dim Frm_incomecode As New Frm_incomecode
                    Frm_incomecode.MdiParent = Me
                    Frm_incomecode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_reparcode" for the report screen. The report form is opened through the same gate
    ''' as the code screens.
    ''' </summary>
    Private Sub mnuRepArcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepArcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_reparcode") = True Then
                If CheckForm("Frm_reparcode") = False Then
                    Dim Frm_reparcode As New Frm_reparcode
                    Frm_reparcode.MdiParent = Me
                    Frm_reparcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_repapcode". The gate and the creation steps match every other menu handler in
    ''' this file.
    ''' </summary>
    Private Sub mnuRepApcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepApcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repapcode") = True Then
                If CheckForm("Frm_repapcode") = False Then
                    Dim Frm_repapcode As New Frm_repapcode
                    Frm_repapcode.MdiParent = Me
                    Frm_repapcode.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_repguestinhouse". As in every handler here, the warning check comes first, so
    ''' OpenPermission is never called while the status starts with "N".
    ''' </summary>
    Private Sub mnuRepGuestinhouse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepGuestinhouse.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repguestinhouse") = True Then
                If CheckForm("Frm_repguestinhouse") = False Then
                    Dim Frm_repguestinhouse As New Frm_repguestinhouse
                    Frm_repguestinhouse.MdiParent = Me
                    Frm_repguestinhouse.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyed "Frm_repanalysis", the last screen routed through the shared gate. Adding a new menu
    ''' entry means repeating this block with its own literal in both calls.
    ''' </summary>
    Private Sub mnuRepAnalysis_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepAnalysis.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If OpenPermission("Frm_repanalysis") = True Then
                If CheckForm("Frm_repanalysis") = False Then
                    Dim Frm_repanalysis As New Frm_repanalysis
                    Frm_repanalysis.MdiParent = Me
                    Frm_repanalysis.Show()
                End If
            End If
        End If
    End Sub

End Class
