' Sets up and resets the room sale form, and maps keyboard shortcuts to its actions. On load it
' attaches tooltips, reads the user's permission row for this form to disable toolbar buttons, and
' calls ClearText. It then uses mySaleMode ("I" check-in, "O" check-out, "A" adjustment, "C"
' cancellation) to set the title and, when myFormParameterStrC carries a value, preloads a room or
' document. ClearText is the shared reset used by load, the Clear button and F4. It shows the
' toolbar buttons for the current mode, restores default dates and tax settings, and zeroes the
' module-level totals.
Imports System.Data.OleDb
Imports DevExpress.XtraEditors
Imports infragistics.win.UltraWinEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Frm_sale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the tooltips first, then the permission check, and only after that clears the form and
    ''' loads any passed value.
    ''' </summary>
    Private Sub Frm_sale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnSeekDoc, "ค้นหาข้อมูลการขายห้องพัก")
        ToolTip.SetToolTip(BtnAutorun, "Running")
        ToolTip.SetToolTip(BtnSeekSale, "ค้นหาข้อมูลพนักงาน")
        ToolTip.SetToolTip(BtnSeekRsvdoc, "ค้นหาข้อมูลการจองห้องพัก")
        ToolTip.SetToolTip(BtnRunBill, "Running Bill")
        ToolTip.SetToolTip(BtnSeekAr, "ค้นหาข้อมูลลูกค้า")
        ToolTip.SetToolTip(BtnAddRoom, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveRoom, "ลบรายการ")
        ToolTip.SetToolTip(BtnAdddipsit, "เพิ่มเงินประกัน")
        ToolTip.SetToolTip(BtnAddPay, "เพิ่มเงินชำระ")
        ToolTip.SetToolTip(BtnAddItemDiposit, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveItemDiposit, "ลบรายการ")
        ToolTip.SetToolTip(BtnAddItemremain, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveItemremain, "ลบรายการ")
        ToolTip.SetToolTip(BtnSeekItemAr, "ค้าหาข้อมูลลูกค้า")
        ToolTip.SetToolTip(BtnSeekNation, "ค้าหาข้อมูลสัญชาติ")
        ToolTip.SetToolTip(BtnSeekOcc, "ค้าหาข้อมูลอาชีพ")
        ToolTip.SetToolTip(BtnSeekStcode, "ค้าหาข้อมูลสินค้า")
        ToolTip.SetToolTip(BtnSeekStcode, "ค้าหาข้อมูลหน่วยนับ")

        ToolTip.SetToolTip(BtnRemoveGuest, "ลบรายการ")
        ToolTip.SetToolTip(BtnRemoveSale, "ลบรายการ")
        ToolTip.SetToolTip(BtnAddGuestitem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveGuestitem, "คืนรายการ")
        ToolTip.SetToolTip(BtnAddSaleitem, "เพิ่มรายการ")
        ToolTip.SetToolTip(BtnRemoveSaleitem, "คืนรายการ")
        ToolTip.SetToolTip(Btncopy, "Copy ชื่อผู้เข้าพัก")
        ToolTip.SetToolTip(BtnViewRSV, "ดูข้อมูลการจอง")
        ' CleckPermission sets Enabled on the toolbar items, and ClearText later sets only
        ' Visible. A button the user may not use can therefore be visible but still disabled.
        Call CleckPermission()
        Call ClearText()
        ' In mode "I" a non-blank parameter other than "XXX" is treated as a room code. For
        ' example, "XXX" or an all-space value leaves the form empty.
        If mySaleMode = "I" Then
            Me.Text = "บันทึกการขายห้องพัก ( Check IN )"
            If Trim(myFormParameterStrC).Length > 0 Then
                If myFormParameterStrC <> "XXX" Then
                    Call ShowRoomcode(myFormParameterStrC)
                    ' KeyPreview routes keystrokes from child controls to Frm_sale_KeyDown and
                    ' Frm_sale_KeyPress. Load turns it on only after loading a passed room or
                    ' document.
                    Me.KeyPreview = True
                End If
            End If
        End If
        ' Modes "O" and "A" share the loading path and differ only in title. Their sentinel is
        ' "XXXXX", not the "XXX" used by mode "I".
        If mySaleMode = "O" Or mySaleMode = "A" Then
            If mySaleMode = "O" Then
                Me.Text = "บันทึกการขายห้องพัก ( Check OUT )"
            End If
            If mySaleMode = "A" Then
                Me.Text = "บันทึกการปรับปรุงการขายห้องพัก"
            End If
            If Trim(myFormParameterStrC).Length > 0 Then
                If myFormParameterStrC <> "XXXXX" Then
                    Call ShowDocno(myFormParameterStrC)
                    Me.KeyPreview = True
                End If

            End If
        End If
        ' Cancellation mode only sets the title; nothing is preloaded.
        If mySaleMode = "C" Then
            Me.Text = "ยกเลิกการขายห้องพัก"

        End If

    End Sub

    ''' <summary>
    ''' Looks up the Permission row matching the logged-in user code and this form's Name, then
    ''' disables the toolbar items the row forbids.
    ''' </summary>
    Private Sub CleckPermission()
        Dim sCommand As OleDbCommand = New OleDbCommand
        Dim myReader As OleDbDataReader
        Dim strsql As String
        Dim strformname As String = Me.Name
        Try
            ' The shared connection is closed first because an OleDb connection's ConnectionString
            ' cannot be changed while it is open.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            myConn.ConnectionString = myStrConn
            myConn.Open()
            ' OleDb uses positional "?" markers, so the two AddWithValue calls must stay in this
            ' order; the parameter names are not used for matching.
            strsql = "Select * From Permission Where Personcode=? "
            strsql = strsql & "And Formname=?"
            With sCommand
                .CommandType = CommandType.Text
                .CommandText = strsql
                .Connection = myConn
                .Parameters.AddWithValue("@Personcode", myUserCode)
                .Parameters.AddWithValue("@Formname", strformname)
            End With
            myReader = sCommand.ExecuteReader
            ' Read moves to the first row, so only the first matching row is used. If there is no
            ' row, the m* permission fields keep their earlier values and no toolbar item is
            ' disabled.
            myReader.Read()

            If myReader.HasRows Then
                mCanopen = myReader.Item("Canopen")
                mCanadd = myReader.Item("Canadd")
                mCanedit = myReader.Item("Canedit")
                mCandelete = myReader.Item("Candelete")
                mCanprint = myReader.Item("Canprint")
                mCandesign = myReader.Item("Candesign")

                ' Lacking add rights disables both Add (check-in) and OUT (check-out).
                If Not mCanadd Then
                    Me.ToolStripAdd.Enabled = False
                    Me.ToolStripOUT.Enabled = False
                End If

                If Not mCanedit Then
                    Me.ToolStripEdit.Enabled = False
                End If
                If Not mCandelete Then
                    Me.ToolStripCancel.Enabled = False
                End If
                If Not mCanprint Then
                    Me.ToolStripPrint.Enabled = False

                End If
                If Not mCanopen Then
                    myConn.Close()

                End If

            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure, such as a missing column or a connection error, is shown to the user,
            ' and the form stays open with its toolbar unchanged.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' KeyCode 13 (Enter) and Down move focus forward with a simulated Tab, and Up moves it back
    ''' with Shift+Tab. F2 saves according to the mode, F4 clears, F5 prints and F9 closes.
    ''' </summary>
    Private Sub Frm_sale_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = 13 Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}") 'Go to next control
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}") ' Go to previous control
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F2 Then
            ' F2 calls the save action for the current mode: add for "I", edit for "O" and "A",
            ' cancel for "C".
            If mySaleMode = "I" Then
                AddData()
            ElseIf mySaleMode = "O" Then
                EditData()
            ElseIf mySaleMode = "A" Then
                EditData()
            ElseIf mySaleMode = "C" Then
                Cancelsale()
            End If

        ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F5 Then
            PrintData()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F9 Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_sale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Marks the Enter character as handled so it is not passed on to the focused control after
        ' KeyDown has already turned Enter into a Tab.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
        End If

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()

    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()

    End Sub

    ''' <summary>
    ''' mChkLoop is False for the whole reset and set True only on the last line.
    ''' </summary>
    Private Sub ClearText()
        mChkLoop = False
        ' Each mode shows one action button: Cancel for "C", Add for "I", Edit for "A" and OUT for
        ' "O". Room code and type columns stay editable in "I" and "C" and are locked in "A" and
        ' "O".
        If mySaleMode = "C" Then
            Me.ToolStripAdd.Visible = False
            Me.ToolStripOUT.Visible = False
            Me.ToolStripEdit.Visible = False
            Me.ToolStripDel.Visible = False
            Me.ToolStripCancel.Visible = True
            ' BtnSeekDoc is moved to the same point in modes "C", "A" and "O", where BtnAutorun is
            ' hidden.
            Me.BtnSeekDoc.Location = New Point(239, 8)
            Me.BtnAutorun.Visible = False
            Me.Roomcode.OptionsColumn.AllowEdit = True
            Me.Roomcode.OptionsColumn.AllowFocus = True
            Me.Roomtypedes.OptionsColumn.AllowEdit = True
            Me.Roomtypedes.OptionsColumn.AllowFocus = True

        End If
        If mySaleMode = "I" Then
            Me.ToolStripAdd.Visible = True
            Me.ToolStripOUT.Visible = False
            Me.ToolStripEdit.Visible = False
            Me.ToolStripDel.Visible = False
            Me.ToolStripCancel.Visible = False
            Me.BtnSeekDoc.Visible = False
            Me.Roomcode.OptionsColumn.AllowEdit = True
            Me.Roomcode.OptionsColumn.AllowFocus = True
            Me.Roomtypedes.OptionsColumn.AllowEdit = True
            Me.Roomtypedes.OptionsColumn.AllowFocus = True

        End If
        If mySaleMode = "A" Then
            Me.ToolStripAdd.Visible = False
            Me.ToolStripEdit.Visible = True
            Me.ToolStripOUT.Visible = False
            Me.ToolStripDel.Visible = False
            Me.ToolStripCancel.Visible = False
            Me.BtnSeekDoc.Visible = True
            Me.BtnSeekDoc.Location = New Point(239, 8)
            Me.BtnAutorun.Visible = False
            Me.Roomcode.OptionsColumn.AllowEdit = False
            Me.Roomcode.OptionsColumn.AllowFocus = False
            Me.Roomcode.OptionsColumn.ReadOnly = True

            Me.Roomtypedes.OptionsColumn.AllowEdit = False
            Me.Roomtypedes.OptionsColumn.AllowFocus = False
            Me.Roomtypedes.OptionsColumn.ReadOnly = True
        End If
        If mySaleMode = "O" Then
            Me.ToolStripAdd.Visible = False
            Me.ToolStripEdit.Visible = False
            Me.ToolStripOUT.Visible = True
            Me.ToolStripDel.Visible = False
            Me.ToolStripCancel.Visible = False
            Me.BtnSeekDoc.Visible = True
            Me.BtnSeekDoc.Location = New Point(239, 8)
            Me.BtnAutorun.Visible = False
            Me.Roomcode.OptionsColumn.AllowEdit = False
            Me.Roomcode.OptionsColumn.AllowFocus = False
            Me.Roomcode.OptionsColumn.ReadOnly = False
            Me.Roomtypedes.OptionsColumn.AllowEdit = False
            Me.Roomtypedes.OptionsColumn.AllowFocus = False
            Me.Roomtypedes.OptionsColumn.ReadOnly = False
        End If
        ' The guest and stock sub-sections are cleared before the header fields and totals.
        ClearsubGuest()
        ClearsubSt()

        Me.TxtDocno.Text = ""
        Me.TxtDays.DateTime = Date.Now
        Me.TxtSaleday.DateTime = Date.Now
        Me.TxtTimes.Text = Timenow()
        Me.TxtSalecode.Text = ""
        Me.TxtRsvdocno.Text = ""
        Me.ComboChktype.SelectedIndex = 0
        Me.TxtBeginday.DateTime = Date.Now
        Me.TxtBegintime.Text = Timenow()
        Me.TxtEndtime.Text = myTimechkout
        Me.TxtTotalnight.Value = 1
        ' Chooses the default end day by comparing now with the check-in time myTimechkin. For
        ' example, if myTimechkin were 14:00 and the form opened at 15:30, the end day is
        ' tomorrow. At 10:00 it stays today. Either way one night is set.
        If CDate(Me.TxtBeginday.Text + " " + Me.TxtBegintime.Text) > CDate(Me.TxtBeginday.Text + " " + myTimechkin) Then
            Me.TxtTotalnight.Value = 1
            Me.TxtEndday.DateTime = DateAdd(DateInterval.Day, 1, Me.TxtBeginday.DateTime)
        Else
            Me.TxtTotalnight.Value = 1
            Me.TxtEndday.DateTime = Me.TxtBeginday.DateTime
        End If


        Me.ComboSaletype.SelectedIndex = 0
        Me.TxtDateline.DateTime = Date.Now
        ' mySetTax is treated as a 1-based number, so "1" selects the first tax type (index 0).
        Me.ComboTaxtype.SelectedIndex = CInt(mySetTax) - 1
        Me.TxtTaxrate.Value = myTaxrate
        Me.TxtTaxdoc.Text = ""
        Me.TxtArcode.Text = ""
        Me.TxtArtitle.Text = ""
        Me.TxtArname.Text = ""
        Me.TxtAraddr1.Text = ""
        Me.TxtAraddr2.Text = ""
        Me.TxtArtel.Text = ""
        Me.TxtArfax.Text = ""
        Me.TxtAremail.Text = ""
        Me.ComboArpricetype.SelectedIndex = 0
        Me.TxtComments.Text = ""
        mTotalroomprice = 0
        mTotalbfprice = 0
        Me.TxtTotalroomamount.Value = 0.0
        Me.TxtTotalstamount.Value = 0.0
        Me.TxtTotalsaleamount.Value = 0.0

        Me.TxtServicechartpercent.Value = 0.0
        Me.TxtServicechartmoney.Value = 0.0
        mTotalamount = 0
        Me.TxtTotalreducepercent.Value = 0.0
        Me.TxtTotalreduce.Value = 0.0
        Me.TxtTotalall.Value = 0.0
        Me.TxtTotaltrade.Value = 0.0
        Me.TxtTotaltax.Value = 0.0
        Me.TxtTotalrsv.Value = 0.0
        Me.TxtTotaldiposit.Value = 0.0
        Me.TxtTotalpay.Value = 0.0
        Me.TxtTotalremain.Value = 0.0


        ' The summary labels copy the formatted text of the editors just zeroed, so labels and
        ' editors show the same value.
        Me.LabelTotalall.Text = Me.TxtTotalall.Text
        Me.LabelTotalrsv.Text = Me.TxtTotalrsv.Text
        Me.LabelTotaldiposit.Text = Me.TxtTotaldiposit.Text
        Me.LabelTotalpay.Text = Me.TxtTotalpay.Text
        Me.LabelTotalremain.Text = Me.TxtTotalremain.Text


        ' Cost accumulators are zeroed along with the price totals so a new entry starts from
        ' nothing.
        mTotalroomcost = 0
        mTotalbfcost = 0
        mTotalstcost = 0
        mTotalcost = 0

        ' Default statuses for a fresh entry: sale status "I", customer status "N", and both
        ' running-number flags "N".
        mSalestatus = "I"
        mArstatus = "N"
        SetTemp()
        ' Returns to the first tab and puts the cursor in the document number field.
        Me.TabControl.SelectedTab = Me.TabPage1
        mChkrundoc = "N"
        mChkrunbill = "N"
        Me.TxtDocno.Focus()

        mChkLoop = True
    End Sub

End Class
