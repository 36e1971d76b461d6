Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "Menu Process"
    ''' <summary>
    ''' All handlers below follow this pattern. The connection check comes first, so OpenPermission
    ''' is not called while the flag reads "N". A screen opens only when OpenPermission grants its
    ''' key and CheckForm reports no open copy. A second click on an open screen creates no new
    ''' window.
    ''' </summary>
    Private Sub mnuBuildcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBuildcode.Click
        ' Mid(…, 1, 1) reads only the first character of the status text, so "N" or any longer
        ' text starting with "N" stops the handler here. An empty status text gives "" from Mid
        ' and is not treated as "N", so the handler carries on.
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            ' The warning box is modal and has only an OK button. The Exit Sub after it skips
            ' every later step, so no permission lookup and no form creation take place.
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' OpenPermission gets a key string, not a form. When it does not return True, this handler
        ' ends with nothing more done and no form object created.
        If OpenPermission("Frm_buildcode") = True Then
            ' The name passed here is the same text as the class created on the next line. Keep
            ' the two in step if a screen is renamed, or the open-copy check will look for a name
            ' other than the window actually created.
            If CheckForm("Frm_buildcode") = False Then
                ' New_Form is local and goes out of scope when the handler returns. The window
                ' stays open anyway, because WinForms keeps track of shown forms, so no field is
                ' needed to hold it.
                Dim New_Form As New Frm_buildcode
                ' MdiParent makes the screen a child held inside this window, and it closes
                ' together with this window.
                New_Form.MdiParent = Me
                ' Show is not modal, so the handler returns at once and the main window stays
                ' usable. ButtonItemLogin_Click differs because it waits on ShowDialog.
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as mnuBuildcode_Click, with Frm_roomcode as both the permission key
    ''' and the form name.
    ''' </summary>
    Private Sub mnuRoomcode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRoomcode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_roomcode") = True Then
            If CheckForm("Frm_roomcode") = False Then
                Dim New_Form As New Frm_roomcode
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The menu name and the key differ here (mnuRepstock against Frm_repstinfo). Search by the key
    ''' string, not the menu name, to find which screen a menu item opens.
    ''' </summary>
    Private Sub mnuRepstock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepstock.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Here the permission key and the form name are the same string. For the sale modes
        ' further down they differ, so each must be edited on its own.
        If OpenPermission("Frm_repstinfo") = True Then
            If CheckForm("Frm_repstinfo") = False Then
                Dim New_Form As New Frm_repstinfo
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_reprecvst is both key and form name, and it is checked on its own, separate from every
    ''' other key in this file.
    ''' </summary>
    Private Sub mnuReprecv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReprecv.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_reprecvst") = True Then
            If CheckForm("Frm_reprecvst") = False Then
                Dim New_Form As New Frm_reprecvst
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the handlers above. Frm_repopenst is its own key, so a grant for a
    ''' similar-looking key such as Frm_repopenstroom does not apply here.
    ''' </summary>
    Private Sub mnuRepopen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepopen.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_repopenst") = True Then
            If CheckForm("Frm_repopenst") = False Then
                Dim New_Form As New Frm_repopenst
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub
#End Region

#Region "Tools Button Process"
    ''' <summary>
    ''' ToolsBtnRoomstatus_Click and BtnQ2_Click both reach Frm_roomstatus under one key, so a
    ''' change to the key or form here must be made in both.
    ''' </summary>
    Private Sub ToolsBtnRoomstatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnRoomstatus.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_roomstatus") = True Then
            ' While Frm_roomstatus is open, whichever button opened it, a click here still passes
            ' the permission check but this handler creates nothing.
            If CheckForm("Frm_roomstatus") = False Then
                Dim New_Form As New Frm_roomstatus
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnReservation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnReservation.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' BtnQ1 opens the same screen under the same key. CheckForm keeps the two entry points
        ' from producing two reservation windows.
        If OpenPermission("Frm_rsv") = True Then
            If CheckForm("Frm_rsv") = False Then
                Dim New_Form As New Frm_rsv
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_reprsv is a separate key from Frm_rsv, so access to the reservation screen and to this
    ''' screen is decided independently.
    ''' </summary>
    Private Sub mnuReprsv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReprsv.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_reprsv") = True Then
            If CheckForm("Frm_reprsv") = False Then
                Dim New_Form As New Frm_reprsv
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Frm_repsale is not the Frm_sale key used by the timer, and it opens its own form class. An
    ''' open Frm_repsale therefore does not block the shared sale window, and the reverse holds too.
    ''' </summary>
    Private Sub mnuRepsale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepsale.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_repsale") = True Then
            If CheckForm("Frm_repsale") = False Then
                Dim New_Form As New Frm_repsale
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_repreceive is the key and the form here, following the pattern described at the top of
    ''' this region.
    ''' </summary>
    Private Sub mnuRepreceive_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepreceive.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_repreceive") = True Then
            If CheckForm("Frm_repreceive") = False Then
                Dim New_Form As New Frm_repreceive
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same screen and permission key as ToolsBtnReservation_Click, so the single-instance rule
    ''' covers both buttons.
    ''' </summary>
    Private Sub BtnQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ1.Click ' From RSV
        ' For example, after ToolsBtnReservation opens Frm_rsv, a click on BtnQ1 asks
        ' OpenPermission("Frm_rsv") again. If that is granted, CheckForm finds the open window and
        ' the click ends without a second reservation screen.
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_rsv") = True Then
            If CheckForm("Frm_rsv") = False Then
                Dim New_Form As New Frm_rsv
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same screen and permission key as ToolsBtnRoomstatus_Click.
    ''' </summary>
    Private Sub BtnQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ2.Click ' To Roomstatus Screen
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_roomstatus") = True Then
            If CheckForm("Frm_roomstatus") = False Then
                Dim New_Form As New Frm_roomstatus
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_arcode under its own key. Only one copy can be open at a time.
    ''' </summary>
    Private Sub BtnQ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ3.Click  'From Arcode
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_arcode is reached only through this button in this file, so its key is checked
        ' nowhere else here.
        If OpenPermission("Frm_arcode") = True Then
            If CheckForm("Frm_arcode") = False Then
                Dim New_Form As New Frm_arcode
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub BtnQ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ4.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Each quick button asks OpenPermission for its own key. Depending on what OpenPermission
        ' returns for each key, a user may be able to use some of BtnQ1 to BtnQ5 and not others.
        If OpenPermission("Frm_stcode") = True Then
            If CheckForm("Frm_stcode") = False Then
                Dim New_Form As New Frm_stcode
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub BtnQ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ5.Click ' To Simplan Screen
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_simplan is the key and the form. Nothing else in this file opens it.
        If OpenPermission("Frm_simplan") = True Then
            If CheckForm("Frm_simplan") = False Then
                Dim New_Form As New Frm_simplan
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnHousekeeping_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnHousekeeping.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_housekeeping is checked as key and form name together, following the pattern at the
        ' top of the menu region.
        If OpenPermission("Frm_housekeeping") = True Then
            If CheckForm("Frm_housekeeping") = False Then
                Dim New_Form As New Frm_housekeeping
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRoomrepair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnRoomrepair.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_roomrepair and its report key Frm_reprepairhouse (used by
        ' mnuRephouseroomrepair_Click) are checked separately, so a user may open one and not the
        ' other.
        If OpenPermission("Frm_roomrepair") = True Then
            If CheckForm("Frm_roomrepair") = False Then
                Dim New_Form As New Frm_roomrepair
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub mnuRephouseroomrepair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRephouseroomrepair.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The report key Frm_reprepairhouse does not follow the menu name mnuRephouseroomrepair.
        ' Trace the key string, not the menu name, when checking grants.
        If OpenPermission("Frm_reprepairhouse") = True Then
            If CheckForm("Frm_reprepairhouse") = False Then
                Dim New_Form As New Frm_reprepairhouse
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnOpenstroom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnOpenstroom.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_openstroom here and Frm_repopenstroom in the next handler are separate keys and
        ' separate windows, so both can be open at once.
        If OpenPermission("Frm_openstroom") = True Then
            If CheckForm("Frm_openstroom") = False Then
                Dim New_Form As New Frm_openstroom
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepopenstroom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepopenstroom.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_repopenstroom has its own permission key, independent of Frm_openstroom and of
        ' Frm_repopenst.
        If OpenPermission("Frm_repopenstroom") = True Then
            If CheckForm("Frm_repopenstroom") = False Then
                Dim New_Form As New Frm_repopenstroom
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnCheckIN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnCheckIN.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The sale mode is stored before the permission and open checks. It stays changed even
        ' when no screen opens, for example when Frm_checkin is refused or a sale screen is
        ' already open.
        mySaleMode = "I"
        ' Permission uses the mode's own key, Frm_checkin, while CheckForm looks for Frm_sale.
        ' Check-in, check-out, adjustment and cancellation all share one Frm_sale window, so only
        ' one of them can be open at a time.
        If OpenPermission("Frm_checkin") = True Then
            ' For example, with check-out already open, a click on check-in sets mySaleMode to "I"
            ' and passes the Frm_checkin grant. CheckForm("Frm_sale") then finds the open window,
            ' so nothing new opens, and the open window is not told about the new mode here.
            If CheckForm("Frm_sale") = False Then
                Dim New_Form As New Frm_sale
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnCheckOUT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnCheckOUT.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' "O" is stored for the shared Frm_sale screen. Access depends on the Frm_checkout key,
        ' not on Frm_sale.
        mySaleMode = "O"
        ' A user granted Frm_checkout but not Frm_checkin still leaves mySaleMode as "O" after a
        ' click. The mode is written above this line whether or not the grant succeeds.
        If OpenPermission("Frm_checkout") = True Then
            ' The existing sale window, whatever mode it opened in, blocks this one. Close it
            ' first to open the screen as check-out.
            If CheckForm("Frm_sale") = False Then
                Dim New_Form As New Frm_sale
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnAdjustsale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnAdjustsale.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' "A" is stored for the shared Frm_sale screen, under the Frm_adjsale key.
        mySaleMode = "A"
        ' Frm_adjsale decides access for adjustment only. Permission on Frm_sale itself is asked
        ' only by TimerSale_Tick.
        If OpenPermission("Frm_adjsale") = True Then
            ' If a sale window is already open, the click has only changed mySaleMode to "A", and
            ' no window shows that mode.
            If CheckForm("Frm_sale") = False Then
                Dim New_Form As New Frm_sale
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnGuestmsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnGuestmsg.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_guestmsg and its report key Frm_repmsg (in the next handler) are separate grants and
        ' separate windows.
        If OpenPermission("Frm_guestmsg") = True Then
            If CheckForm("Frm_guestmsg") = False Then
                Dim New_Form As New Frm_guestmsg
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepguestmsg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRepguestmsg.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The report key is Frm_repmsg, not a name built from the menu name mnuRepguestmsg, so
        ' both strings must be looked up when tracing access.
        If OpenPermission("Frm_repmsg") = True Then
            If CheckForm("Frm_repmsg") = False Then
                Dim New_Form As New Frm_repmsg
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnlogbook_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnlogbook.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_logbook is both key and form name. Only this toolbar button opens it in this file.
        If OpenPermission("Frm_logbook") = True Then
            If CheckForm("Frm_logbook") = False Then
                Dim New_Form As New Frm_logbook
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub mnuReproomstatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReproomstatus.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_reproomstatus is separate from Frm_roomstatus, so the report and the live screen can
        ' be open together.
        If OpenPermission("Frm_reproomstatus") = True Then
            If CheckForm("Frm_reproomstatus") = False Then
                Dim New_Form As New Frm_reproomstatus
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub
    Private Sub ToolsBtnCompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnCompany.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_company is checked like every other screen, so a database marked down blocks it even
        ' though nothing here reads data before the form opens.
        If OpenPermission("Frm_company") = True Then
            If CheckForm("Frm_company") = False Then
                Dim New_Form As New Frm_company
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnDocno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnDocno.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_docno opens only through this button. Its key is independent of the document
        ' counters it may relate to.
        If OpenPermission("Frm_docno") = True Then
            If CheckForm("Frm_docno") = False Then
                Dim New_Form As New Frm_docno
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnLog.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_programlog is key and form name alike, and follows the same connection, permission
        ' and open-copy order.
        If OpenPermission("Frm_programlog") = True Then
            If CheckForm("Frm_programlog") = False Then
                Dim New_Form As New Frm_programlog
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub


#End Region


    ''' <summary>
    ''' Opens Frm_sale under the Frm_sale key, which none of the toolbar sale buttons use. It does
    ''' not set mySaleMode, which keeps whatever value the last sale button stored.
    ''' </summary>
    Private Sub TimerSale_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSale.Tick
        ' New_Form is declared without New. It gets an instance only inside the nested branch, so
        ' on every other path no form is created.
        Dim New_Form As Frm_sale

        ' Disabled first so the handler runs once per enable. The warning box below is modal and
        ' keeps processing messages, so a timer left running would raise more ticks behind it.
        ' Nothing in this handler turns it back on.
        TimerSale.Enabled = False

        ' The timer is already switched off by this point, so after this warning no later tick
        ' tries again to open the sale screen.
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' An open sale screen from any mode counts as already open, so the timer then does
        ' nothing.
        If OpenPermission("Frm_sale") = True Then
            If CheckForm("Frm_sale") = False Then
                ' The window opens with whatever mySaleMode currently holds. Before any sale
                ' button has run, that is the value mySaleMode was initialised to.
                New_Form = New Frm_sale
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Frm_roomtrans is its own key and form, with no link to the sale modes even though it runs
    ''' next to them in the toolbar.
    ''' </summary>
    Private Sub ToolsBtnRoomtrans_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnRoomtrans.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_roomtrans") = True Then
            If CheckForm("Frm_roomtrans") = False Then
                Dim New_Form As New Frm_roomtrans
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_roommove follows the common pattern. Its key is separate from Frm_roomtrans, so each
    ''' needs its own grant.
    ''' </summary>
    Private Sub ToolsBtnRoommove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnRoommove.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_roommove") = True Then
            If CheckForm("Frm_roommove") = False Then
                Dim New_Form As New Frm_roommove
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnSalecancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnSalecancel.Click
        ' As in TimerSale_Tick, the variable is declared here and assigned only when both checks
        ' pass.
        Dim New_Form As Frm_sale

        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' "C" is stored for the shared Frm_sale screen, under the Frm_cancelsale key. As with
        ' check-in, the mode is changed even when no screen opens.
        mySaleMode = "C"
        If OpenPermission("Frm_cancelsale") = True Then
            ' When a sale window is already open in another mode, the click has only changed
            ' mySaleMode to "C", and the open window keeps its own state.
            If CheckForm("Frm_sale") = False Then
                New_Form = New Frm_sale
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub


    Private Sub ToolsBtnPremit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsBtnPremit.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The permission screen is itself behind a permission key, Frm_premission, spelled as it
        ' stands.
        If OpenPermission("Frm_premission") = True Then
            If CheckForm("Frm_premission") = False Then
                ' Like the other screens, the permission window is an MDI child, so it stays
                ' inside and closes with the main window.
                Dim New_Form As New Frm_premission
                New_Form.MdiParent = Me
                New_Form.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Login again from the running main window. The result either changes the user shown or ends
    ''' the session.
    ''' </summary>
    Private Sub ButtonItemLogin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemLogin.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Login needs a reachable database and a grant for the Frm_login key. Otherwise the click
        ' does nothing beyond the warning.
        If OpenPermission("Frm_login") = True Then
            ' Frm_login is used both as the permission key and as the open-copy name. If a login
            ' form is already open, the click neither shows the dialog nor changes UserStatus.
            If CheckForm("Frm_login") = False Then
                Dim New_Form As Frm_login

                New_Form = New Frm_login
                ' The point is in pixels. It only decides where the dialog appears when the form's
                ' StartPosition is Manual, which is standard WinForms behaviour.
                New_Form.Location = New System.Drawing.Point(159, 101)
                ' ShowDialog blocks until the login form closes, so the value below is read only
                ' after that.
                New_Form.ShowDialog(Me)
                ' A form shown with ShowDialog is hidden, not disposed, when it closes, so Dispose
                ' is called here to release it once the dialog returns.
                New_Form.Dispose()

                ' An empty value closes the main window, and every open child screen with it. Any
                ' other value is shown as the current user.
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    ' Example: a value of "admin" shows "[ User Name : admin ]".
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If

            End If
        End If
    End Sub
End Class
