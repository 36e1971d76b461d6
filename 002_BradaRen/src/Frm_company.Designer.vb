<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_company
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_company))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtCompanySname = New System.Windows.Forms.TextBox
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripAdd = New System.Windows.Forms.ToolStripButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCompanyfax = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCompanymail = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCompanyweb = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCompanytax = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtCompanyreg = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboRunningdoc = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboClearText = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtDatebegin = New DevExpress.XtraEditors.DateEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboFormcolor = New System.Windows.Forms.ComboBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ComboRunningdigit = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.ComboDepositpreview = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.BtnOpenfiledeposit = New System.Windows.Forms.Button
        Me.TxtDepositfile = New System.Windows.Forms.TextBox
        Me.TxtLogclear = New DevExpress.XtraEditors.CalcEdit
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtTimechkout = New System.Windows.Forms.MaskedTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtTimechkin = New System.Windows.Forms.MaskedTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ComboFoliopreview = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.BtnOpenfilefolio = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtFoliofile = New System.Windows.Forms.TextBox
        Me.ComboFolioPrinttype = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.ComboBilltmppreview = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnOpenfiletmp = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtBilltmpfile = New System.Windows.Forms.TextBox
        Me.TxtCompanyname = New System.Windows.Forms.TextBox
        Me.ComboBilltaxpreview = New System.Windows.Forms.ComboBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.ComboPrintbilltype = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.BtnOpenfiletax = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtBilltaxfile = New System.Windows.Forms.TextBox
        Me.TxtTransdays = New DevExpress.XtraEditors.DateEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboSettax = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ComboSeekauto = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtCompanytel = New System.Windows.Forms.TextBox
        Me.TxtCompanyaddr2 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtCompanyaddr1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtDatebegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDatebegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTransdays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTransdays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "ชื่อกิจการ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "ชื่อย่อกิจการ"
        '
        'TxtCompanySname
        '
        Me.TxtCompanySname.Location = New System.Drawing.Point(161, 46)
        Me.TxtCompanySname.MaxLength = 100
        Me.TxtCompanySname.Name = "TxtCompanySname"
        Me.TxtCompanySname.Size = New System.Drawing.Size(294, 20)
        Me.TxtCompanySname.TabIndex = 1
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripAdd, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripAdd
        '
        Me.ToolStripAdd.Image = CType(resources.GetObject("ToolStripAdd.Image"), System.Drawing.Image)
        Me.ToolStripAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAdd.Name = "ToolStripAdd"
        Me.ToolStripAdd.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripAdd.Text = "บันทึก (F2)"
        Me.ToolStripAdd.ToolTipText = "บันทึกข้อมูล"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(476, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "แฟกซ์"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCompanyfax
        '
        Me.TxtCompanyfax.Location = New System.Drawing.Point(534, 123)
        Me.TxtCompanyfax.MaxLength = 50
        Me.TxtCompanyfax.Name = "TxtCompanyfax"
        Me.TxtCompanyfax.Size = New System.Drawing.Size(254, 20)
        Me.TxtCompanyfax.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "E-Mail"
        '
        'TxtCompanymail
        '
        Me.TxtCompanymail.Location = New System.Drawing.Point(161, 149)
        Me.TxtCompanymail.MaxLength = 50
        Me.TxtCompanymail.Name = "TxtCompanymail"
        Me.TxtCompanymail.Size = New System.Drawing.Size(294, 20)
        Me.TxtCompanymail.TabIndex = 6
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(476, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Website"
        '
        'TxtCompanyweb
        '
        Me.TxtCompanyweb.Location = New System.Drawing.Point(534, 148)
        Me.TxtCompanyweb.MaxLength = 50
        Me.TxtCompanyweb.Name = "TxtCompanyweb"
        Me.TxtCompanyweb.Size = New System.Drawing.Size(254, 20)
        Me.TxtCompanyweb.TabIndex = 7
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 179)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'TxtCompanytax
        '
        Me.TxtCompanytax.Location = New System.Drawing.Point(161, 175)
        Me.TxtCompanytax.MaxLength = 20
        Me.TxtCompanytax.Name = "TxtCompanytax"
        Me.TxtCompanytax.Size = New System.Drawing.Size(180, 20)
        Me.TxtCompanytax.TabIndex = 8
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(406, 179)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(180, 13)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "เลขทะเบียนนิติบุคคล"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCompanyreg
        '
        Me.TxtCompanyreg.Location = New System.Drawing.Point(597, 176)
        Me.TxtCompanyreg.MaxLength = 20
        Me.TxtCompanyreg.Name = "TxtCompanyreg"
        Me.TxtCompanyreg.Size = New System.Drawing.Size(191, 20)
        Me.TxtCompanyreg.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 492)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "สีของเมนู"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboRunningdoc
        '
        Me.ComboRunningdoc.FormattingEnabled = True
        Me.ComboRunningdoc.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboRunningdoc.Location = New System.Drawing.Point(161, 228)
        Me.ComboRunningdoc.Name = "ComboRunningdoc"
        Me.ComboRunningdoc.Size = New System.Drawing.Size(180, 21)
        Me.ComboRunningdoc.TabIndex = 12
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 13)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "Runing เลขที่เอกสารอัตโนมัติ"
        '
        'ComboClearText
        '
        Me.ComboClearText.FormattingEnabled = True
        Me.ComboClearText.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboClearText.Location = New System.Drawing.Point(596, 462)
        Me.ComboClearText.Name = "ComboClearText"
        Me.ComboClearText.Size = New System.Drawing.Size(191, 21)
        Me.ComboClearText.TabIndex = 29
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(406, 467)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 13)
        Me.Label15.TabIndex = 145
        Me.Label15.Text = "ล้างข้อความหลังจากบันทึกหรือแก้ไข"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDatebegin
        '
        Me.TxtDatebegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDatebegin.Location = New System.Drawing.Point(161, 256)
        Me.TxtDatebegin.Name = "TxtDatebegin"
        Me.TxtDatebegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDatebegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtDatebegin.Size = New System.Drawing.Size(180, 20)
        Me.TxtDatebegin.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 260)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(103, 13)
        Me.Label16.TabIndex = 147
        Me.Label16.Text = "วันที่เริ่มต้นรอบบัญชี"
        '
        'ComboFormcolor
        '
        Me.ComboFormcolor.FormattingEnabled = True
        Me.ComboFormcolor.Items.AddRange(New Object() {"1 = Black", "2 = Silver", "3 = Bule"})
        Me.ComboFormcolor.Location = New System.Drawing.Point(161, 489)
        Me.ComboFormcolor.Name = "ComboFormcolor"
        Me.ComboFormcolor.Size = New System.Drawing.Size(180, 21)
        Me.ComboFormcolor.TabIndex = 30
        '
        'ComboRunningdigit
        '
        Me.ComboRunningdigit.FormattingEnabled = True
        Me.ComboRunningdigit.Items.AddRange(New Object() {"3", "4", "5", "6", "7"})
        Me.ComboRunningdigit.Location = New System.Drawing.Point(597, 228)
        Me.ComboRunningdigit.Name = "ComboRunningdigit"
        Me.ComboRunningdigit.Size = New System.Drawing.Size(191, 21)
        Me.ComboRunningdigit.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(406, 232)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(180, 13)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "จน.หลักในการ Runing เลขที่เอกสาร"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.Label30)
        Me.GroupBox.Controls.Add(Me.ComboDepositpreview)
        Me.GroupBox.Controls.Add(Me.Label29)
        Me.GroupBox.Controls.Add(Me.BtnOpenfiledeposit)
        Me.GroupBox.Controls.Add(Me.TxtDepositfile)
        Me.GroupBox.Controls.Add(Me.TxtLogclear)
        Me.GroupBox.Controls.Add(Me.Label28)
        Me.GroupBox.Controls.Add(Me.TxtTimechkout)
        Me.GroupBox.Controls.Add(Me.Label27)
        Me.GroupBox.Controls.Add(Me.TxtTimechkin)
        Me.GroupBox.Controls.Add(Me.Label19)
        Me.GroupBox.Controls.Add(Me.ComboFoliopreview)
        Me.GroupBox.Controls.Add(Me.Label25)
        Me.GroupBox.Controls.Add(Me.BtnOpenfilefolio)
        Me.GroupBox.Controls.Add(Me.Label26)
        Me.GroupBox.Controls.Add(Me.TxtFoliofile)
        Me.GroupBox.Controls.Add(Me.ComboFolioPrinttype)
        Me.GroupBox.Controls.Add(Me.Label24)
        Me.GroupBox.Controls.Add(Me.ComboBilltmppreview)
        Me.GroupBox.Controls.Add(Me.Label13)
        Me.GroupBox.Controls.Add(Me.BtnOpenfiletmp)
        Me.GroupBox.Controls.Add(Me.Label23)
        Me.GroupBox.Controls.Add(Me.TxtBilltmpfile)
        Me.GroupBox.Controls.Add(Me.TxtCompanyname)
        Me.GroupBox.Controls.Add(Me.ComboBilltaxpreview)
        Me.GroupBox.Controls.Add(Me.Label22)
        Me.GroupBox.Controls.Add(Me.ComboPrintbilltype)
        Me.GroupBox.Controls.Add(Me.Label21)
        Me.GroupBox.Controls.Add(Me.BtnOpenfiletax)
        Me.GroupBox.Controls.Add(Me.Label20)
        Me.GroupBox.Controls.Add(Me.TxtBilltaxfile)
        Me.GroupBox.Controls.Add(Me.TxtTransdays)
        Me.GroupBox.Controls.Add(Me.Label10)
        Me.GroupBox.Controls.Add(Me.TxtTaxrate)
        Me.GroupBox.Controls.Add(Me.Label2)
        Me.GroupBox.Controls.Add(Me.ComboSettax)
        Me.GroupBox.Controls.Add(Me.Label12)
        Me.GroupBox.Controls.Add(Me.ComboSeekauto)
        Me.GroupBox.Controls.Add(Me.Label17)
        Me.GroupBox.Controls.Add(Me.TxtCompanytel)
        Me.GroupBox.Controls.Add(Me.TxtCompanySname)
        Me.GroupBox.Controls.Add(Me.TxtCompanyaddr2)
        Me.GroupBox.Controls.Add(Me.Label32)
        Me.GroupBox.Controls.Add(Me.TxtCompanyaddr1)
        Me.GroupBox.Controls.Add(Me.ComboClearText)
        Me.GroupBox.Controls.Add(Me.ComboFormcolor)
        Me.GroupBox.Controls.Add(Me.Label15)
        Me.GroupBox.Controls.Add(Me.ComboRunningdigit)
        Me.GroupBox.Controls.Add(Me.Label18)
        Me.GroupBox.Controls.Add(Me.TxtDatebegin)
        Me.GroupBox.Controls.Add(Me.Label1)
        Me.GroupBox.Controls.Add(Me.Label3)
        Me.GroupBox.Controls.Add(Me.Label4)
        Me.GroupBox.Controls.Add(Me.Label5)
        Me.GroupBox.Controls.Add(Me.ComboRunningdoc)
        Me.GroupBox.Controls.Add(Me.Label6)
        Me.GroupBox.Controls.Add(Me.Label7)
        Me.GroupBox.Controls.Add(Me.Label16)
        Me.GroupBox.Controls.Add(Me.Label8)
        Me.GroupBox.Controls.Add(Me.Label9)
        Me.GroupBox.Controls.Add(Me.Label11)
        Me.GroupBox.Controls.Add(Me.TxtCompanyreg)
        Me.GroupBox.Controls.Add(Me.Label14)
        Me.GroupBox.Controls.Add(Me.TxtCompanytax)
        Me.GroupBox.Controls.Add(Me.TxtCompanyweb)
        Me.GroupBox.Controls.Add(Me.TxtCompanyfax)
        Me.GroupBox.Controls.Add(Me.TxtCompanymail)
        Me.GroupBox.Location = New System.Drawing.Point(10, 34)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(822, 525)
        Me.GroupBox.TabIndex = 153
        Me.GroupBox.TabStop = False
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(10, 362)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(145, 13)
        Me.Label30.TabIndex = 254
        Me.Label30.Text = "ที่เก็บแฟ้มใบรับเงินค่าประกัน"
        '
        'ComboDepositpreview
        '
        Me.ComboDepositpreview.FormattingEnabled = True
        Me.ComboDepositpreview.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboDepositpreview.Location = New System.Drawing.Point(700, 358)
        Me.ComboDepositpreview.Name = "ComboDepositpreview"
        Me.ComboDepositpreview.Size = New System.Drawing.Size(87, 21)
        Me.ComboDepositpreview.TabIndex = 22
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(597, 362)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 13)
        Me.Label29.TabIndex = 253
        Me.Label29.Text = "แสดงภาพก่อนพิมพ์"
        '
        'BtnOpenfiledeposit
        '
        Me.BtnOpenfiledeposit.Image = CType(resources.GetObject("BtnOpenfiledeposit.Image"), System.Drawing.Image)
        Me.BtnOpenfiledeposit.Location = New System.Drawing.Point(554, 357)
        Me.BtnOpenfiledeposit.Name = "BtnOpenfiledeposit"
        Me.BtnOpenfiledeposit.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenfiledeposit.TabIndex = 251
        Me.BtnOpenfiledeposit.TabStop = False
        Me.BtnOpenfiledeposit.UseVisualStyleBackColor = True
        '
        'TxtDepositfile
        '
        Me.TxtDepositfile.Location = New System.Drawing.Point(161, 359)
        Me.TxtDepositfile.MaxLength = 100
        Me.TxtDepositfile.Name = "TxtDepositfile"
        Me.TxtDepositfile.Size = New System.Drawing.Size(388, 20)
        Me.TxtDepositfile.TabIndex = 21
        '
        'TxtLogclear
        '
        Me.TxtLogclear.Location = New System.Drawing.Point(596, 489)
        Me.TxtLogclear.Name = "TxtLogclear"
        Me.TxtLogclear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLogclear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLogclear.Properties.NullText = "0"
        Me.TxtLogclear.Size = New System.Drawing.Size(191, 20)
        Me.TxtLogclear.TabIndex = 31
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(401, 492)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(180, 13)
        Me.Label28.TabIndex = 249
        Me.Label28.Text = "จำนวนวันที่เก็บ Program Log"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtTimechkout
        '
        Me.TxtTimechkout.Location = New System.Drawing.Point(596, 438)
        Me.TxtTimechkout.Mask = "00:00"
        Me.TxtTimechkout.Name = "TxtTimechkout"
        Me.TxtTimechkout.Size = New System.Drawing.Size(191, 20)
        Me.TxtTimechkout.TabIndex = 27
        Me.TxtTimechkout.ValidatingType = GetType(Date)
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(401, 441)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(180, 13)
        Me.Label27.TabIndex = 247
        Me.Label27.Text = "เวลาสิ้นสุดการเข้าพัก"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtTimechkin
        '
        Me.TxtTimechkin.Location = New System.Drawing.Point(161, 438)
        Me.TxtTimechkin.Mask = "00:00"
        Me.TxtTimechkin.Name = "TxtTimechkin"
        Me.TxtTimechkin.Size = New System.Drawing.Size(180, 20)
        Me.TxtTimechkin.TabIndex = 26
        Me.TxtTimechkin.ValidatingType = GetType(Date)
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 441)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 13)
        Me.Label19.TabIndex = 245
        Me.Label19.Text = "เวลาเริ่มเข้าพัก"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboFoliopreview
        '
        Me.ComboFoliopreview.FormattingEnabled = True
        Me.ComboFoliopreview.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboFoliopreview.Location = New System.Drawing.Point(700, 412)
        Me.ComboFoliopreview.Name = "ComboFoliopreview"
        Me.ComboFoliopreview.Size = New System.Drawing.Size(87, 21)
        Me.ComboFoliopreview.TabIndex = 25
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(597, 415)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(97, 13)
        Me.Label25.TabIndex = 243
        Me.Label25.Text = "แสดงภาพก่อนพิมพ์"
        '
        'BtnOpenfilefolio
        '
        Me.BtnOpenfilefolio.Image = CType(resources.GetObject("BtnOpenfilefolio.Image"), System.Drawing.Image)
        Me.BtnOpenfilefolio.Location = New System.Drawing.Point(554, 410)
        Me.BtnOpenfilefolio.Name = "BtnOpenfilefolio"
        Me.BtnOpenfilefolio.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenfilefolio.TabIndex = 241
        Me.BtnOpenfilefolio.TabStop = False
        Me.BtnOpenfilefolio.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(12, 415)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(94, 13)
        Me.Label26.TabIndex = 240
        Me.Label26.Text = "ที่เก็บแฟ้มใบ Folio"
        '
        'TxtFoliofile
        '
        Me.TxtFoliofile.Location = New System.Drawing.Point(161, 412)
        Me.TxtFoliofile.MaxLength = 100
        Me.TxtFoliofile.Name = "TxtFoliofile"
        Me.TxtFoliofile.Size = New System.Drawing.Size(388, 20)
        Me.TxtFoliofile.TabIndex = 24
        '
        'ComboFolioPrinttype
        '
        Me.ComboFolioPrinttype.FormattingEnabled = True
        Me.ComboFolioPrinttype.Items.AddRange(New Object() {"1 = พิมพ์เอกสารเต็มรูปแบบ", "2 = กำหนดเอง"})
        Me.ComboFolioPrinttype.Location = New System.Drawing.Point(161, 385)
        Me.ComboFolioPrinttype.Name = "ComboFolioPrinttype"
        Me.ComboFolioPrinttype.Size = New System.Drawing.Size(180, 21)
        Me.ComboFolioPrinttype.TabIndex = 23
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(11, 388)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(95, 13)
        Me.Label24.TabIndex = 238
        Me.Label24.Text = "ชนิดการพิมพ์ Folio"
        '
        'ComboBilltmppreview
        '
        Me.ComboBilltmppreview.FormattingEnabled = True
        Me.ComboBilltmppreview.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboBilltmppreview.Location = New System.Drawing.Point(701, 333)
        Me.ComboBilltmppreview.Name = "ComboBilltmppreview"
        Me.ComboBilltmppreview.Size = New System.Drawing.Size(87, 21)
        Me.ComboBilltmppreview.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(597, 337)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 236
        Me.Label13.Text = "แสดงภาพก่อนพิมพ์"
        '
        'BtnOpenfiletmp
        '
        Me.BtnOpenfiletmp.Image = CType(resources.GetObject("BtnOpenfiletmp.Image"), System.Drawing.Image)
        Me.BtnOpenfiletmp.Location = New System.Drawing.Point(554, 332)
        Me.BtnOpenfiletmp.Name = "BtnOpenfiletmp"
        Me.BtnOpenfiletmp.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenfiletmp.TabIndex = 234
        Me.BtnOpenfiletmp.TabStop = False
        Me.BtnOpenfiletmp.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 337)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(129, 13)
        Me.Label23.TabIndex = 233
        Me.Label23.Text = "ที่เก็บแฟ้มใบเสร็จชั่วคราว"
        '
        'TxtBilltmpfile
        '
        Me.TxtBilltmpfile.Location = New System.Drawing.Point(161, 333)
        Me.TxtBilltmpfile.MaxLength = 100
        Me.TxtBilltmpfile.Name = "TxtBilltmpfile"
        Me.TxtBilltmpfile.Size = New System.Drawing.Size(388, 20)
        Me.TxtBilltmpfile.TabIndex = 19
        '
        'TxtCompanyname
        '
        Me.TxtCompanyname.Location = New System.Drawing.Point(161, 19)
        Me.TxtCompanyname.MaxLength = 100
        Me.TxtCompanyname.Name = "TxtCompanyname"
        Me.TxtCompanyname.Size = New System.Drawing.Size(294, 20)
        Me.TxtCompanyname.TabIndex = 0
        '
        'ComboBilltaxpreview
        '
        Me.ComboBilltaxpreview.FormattingEnabled = True
        Me.ComboBilltaxpreview.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboBilltaxpreview.Location = New System.Drawing.Point(701, 308)
        Me.ComboBilltaxpreview.Name = "ComboBilltaxpreview"
        Me.ComboBilltaxpreview.Size = New System.Drawing.Size(87, 21)
        Me.ComboBilltaxpreview.TabIndex = 18
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(597, 312)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 13)
        Me.Label22.TabIndex = 230
        Me.Label22.Text = "แสดงภาพก่อนพิมพ์"
        '
        'ComboPrintbilltype
        '
        Me.ComboPrintbilltype.FormattingEnabled = True
        Me.ComboPrintbilltype.Items.AddRange(New Object() {"1 = พิมพ์ใบเสร็จเต็มรูปแบบ", "2 = กำหนดเอง"})
        Me.ComboPrintbilltype.Location = New System.Drawing.Point(161, 282)
        Me.ComboPrintbilltype.Name = "ComboPrintbilltype"
        Me.ComboPrintbilltype.Size = New System.Drawing.Size(180, 21)
        Me.ComboPrintbilltype.TabIndex = 16
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 286)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(106, 13)
        Me.Label21.TabIndex = 228
        Me.Label21.Text = "ชนิดการพิมพ์ใบเสร็จ"
        '
        'BtnOpenfiletax
        '
        Me.BtnOpenfiletax.Image = CType(resources.GetObject("BtnOpenfiletax.Image"), System.Drawing.Image)
        Me.BtnOpenfiletax.Location = New System.Drawing.Point(554, 307)
        Me.BtnOpenfiletax.Name = "BtnOpenfiletax"
        Me.BtnOpenfiletax.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenfiletax.TabIndex = 226
        Me.BtnOpenfiletax.TabStop = False
        Me.BtnOpenfiletax.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 312)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(115, 13)
        Me.Label20.TabIndex = 225
        Me.Label20.Text = "ที่เก็บแฟ้มใบกำกับภาษี"
        '
        'TxtBilltaxfile
        '
        Me.TxtBilltaxfile.Location = New System.Drawing.Point(161, 308)
        Me.TxtBilltaxfile.MaxLength = 100
        Me.TxtBilltaxfile.Name = "TxtBilltaxfile"
        Me.TxtBilltaxfile.Size = New System.Drawing.Size(388, 20)
        Me.TxtBilltaxfile.TabIndex = 17
        '
        'TxtTransdays
        '
        Me.TxtTransdays.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtTransdays.Location = New System.Drawing.Point(597, 256)
        Me.TxtTransdays.Name = "TxtTransdays"
        Me.TxtTransdays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTransdays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtTransdays.Size = New System.Drawing.Size(191, 20)
        Me.TxtTransdays.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(406, 260)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(180, 13)
        Me.Label10.TabIndex = 223
        Me.Label10.Text = "วันที่ทำการ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(597, 201)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.NullText = "0.00"
        Me.TxtTaxrate.Size = New System.Drawing.Size(191, 20)
        Me.TxtTaxrate.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(406, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 13)
        Me.Label2.TabIndex = 221
        Me.Label2.Text = "อัตราภาษี"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboSettax
        '
        Me.ComboSettax.FormattingEnabled = True
        Me.ComboSettax.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboSettax.Location = New System.Drawing.Point(161, 201)
        Me.ComboSettax.Name = "ComboSettax"
        Me.ComboSettax.Size = New System.Drawing.Size(180, 21)
        Me.ComboSettax.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 205)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 220
        Me.Label12.Text = "ชนิดภาษี"
        '
        'ComboSeekauto
        '
        Me.ComboSeekauto.FormattingEnabled = True
        Me.ComboSeekauto.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboSeekauto.Location = New System.Drawing.Point(161, 462)
        Me.ComboSeekauto.Name = "ComboSeekauto"
        Me.ComboSeekauto.Size = New System.Drawing.Size(180, 21)
        Me.ComboSeekauto.TabIndex = 28
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 467)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(117, 13)
        Me.Label17.TabIndex = 217
        Me.Label17.Text = "การค้นหาข้อมูลอัตโนมัติ"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCompanytel
        '
        Me.TxtCompanytel.Location = New System.Drawing.Point(161, 123)
        Me.TxtCompanytel.MaxLength = 50
        Me.TxtCompanytel.Name = "TxtCompanytel"
        Me.TxtCompanytel.Size = New System.Drawing.Size(294, 20)
        Me.TxtCompanytel.TabIndex = 4
        '
        'TxtCompanyaddr2
        '
        Me.TxtCompanyaddr2.Location = New System.Drawing.Point(161, 98)
        Me.TxtCompanyaddr2.MaxLength = 100
        Me.TxtCompanyaddr2.Name = "TxtCompanyaddr2"
        Me.TxtCompanyaddr2.Size = New System.Drawing.Size(490, 20)
        Me.TxtCompanyaddr2.TabIndex = 3
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(12, 76)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(27, 13)
        Me.Label32.TabIndex = 203
        Me.Label32.Text = "ที่อยู่"
        '
        'TxtCompanyaddr1
        '
        Me.TxtCompanyaddr1.Location = New System.Drawing.Point(161, 72)
        Me.TxtCompanyaddr1.MaxLength = 100
        Me.TxtCompanyaddr1.Name = "TxtCompanyaddr1"
        Me.TxtCompanyaddr1.Size = New System.Drawing.Size(490, 20)
        Me.TxtCompanyaddr1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "โทรศัพท์"
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(795, 525)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(49, 47)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 155
        Me.PictureBoxBg.TabStop = False
        '
        'Frm_company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_company"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเริ่มต้นระบบ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtDatebegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDatebegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTransdays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTransdays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TxtCompanySname As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyfax As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanymail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyweb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanytax As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyreg As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboRunningdoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ComboClearText As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtDatebegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboFormcolor As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ComboRunningdigit As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TxtCompanyaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboSeekauto As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents TxtCompanytel As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboSettax As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtTransdays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenfiletax As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtBilltaxfile As System.Windows.Forms.TextBox
    Friend WithEvents ComboPrintbilltype As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBilltaxpreview As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyname As System.Windows.Forms.TextBox
    Friend WithEvents ComboBilltmppreview As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenfiletmp As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtBilltmpfile As System.Windows.Forms.TextBox
    Friend WithEvents ComboFolioPrinttype As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboFoliopreview As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenfilefolio As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtFoliofile As System.Windows.Forms.TextBox
    Friend WithEvents TxtTimechkin As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtTimechkout As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtLogclear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ComboDepositpreview As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents BtnOpenfiledeposit As System.Windows.Forms.Button
    Friend WithEvents TxtDepositfile As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
End Class
