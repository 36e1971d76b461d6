Partial Class Frm_sale
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_sale))
        Me.TxtTotaldiposit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaldiposit.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaldiposit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaldiposit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaldiposit.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaldiposit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaldiposit.Properties.Mask.EditMask = "n2"
        Me.TxtTotaldiposit.Properties.NullText = "0.00"
        Me.TxtTotaldiposit.Properties.ReadOnly = True
        Me.TxtTotaldiposit.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotaldiposit.TabIndex = 38
        Me.TxtTotaldiposit.TabStop = False
        'Label35
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label35.Location = New System.Drawing.Point(195, 485)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(81, 13)
        Me.Label35.TabIndex = 285
        Me.Label35.Text = "รวมเงินประกัน"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label37
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label37.Location = New System.Drawing.Point(10, 485)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(76, 13)
        Me.Label37.TabIndex = 283
        Me.Label37.Text = "เงินจอง"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label40
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label40.Location = New System.Drawing.Point(393, 461)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(89, 13)
        Me.Label40.TabIndex = 277
        Me.Label40.Text = "ภาษี"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtTotalall
        Me.TxtTotalall.Location = New System.Drawing.Point(721, 457)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Properties.NullText = "0.00"
        Me.TxtTotalall.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalall.TabIndex = 36
        'TxtTotalreduce
        Me.TxtTotalreduce.Location = New System.Drawing.Point(88, 457)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduce.Properties.NullText = "0.00"
        Me.TxtTotalreduce.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotalreduce.TabIndex = 33
        'Label23
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(10, 461)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(76, 13)
        Me.Label23.TabIndex = 275
        Me.Label23.Text = "จน.เงินส่วนลด"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label24
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(622, 437)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(96, 13)
        Me.Label24.TabIndex = 273
        Me.Label24.Text = "ส่วนลด%"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtTotaltrade
        Me.TxtTotaltrade.Location = New System.Drawing.Point(279, 457)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltrade.Properties.NullText = "0.00"
        Me.TxtTotaltrade.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotaltrade.TabIndex = 34
        'Label25
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(195, 461)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 13)
        Me.Label25.TabIndex = 271
        Me.Label25.Text = "มูลค่าสินค้า"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label26
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(622, 461)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 13)
        Me.Label26.TabIndex = 270
        Me.Label26.Text = "รวมทั้งสิ้น"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtTotalroomamount
        Me.TxtTotalroomamount.Location = New System.Drawing.Point(279, 408)
        Me.TxtTotalroomamount.Name = "TxtTotalroomamount"
        Me.TxtTotalroomamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalroomamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalroomamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalroomamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalroomamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalroomamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalroomamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalroomamount.Properties.NullText = "0.00"
        Me.TxtTotalroomamount.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotalroomamount.TabIndex = 27
        'TxtTotalsaleamount
        Me.TxtTotalsaleamount.Location = New System.Drawing.Point(721, 408)
        Me.TxtTotalsaleamount.Name = "TxtTotalsaleamount"
        Me.TxtTotalsaleamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalsaleamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalsaleamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalsaleamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalsaleamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalsaleamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalsaleamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalsaleamount.Properties.NullText = "0.00"
        Me.TxtTotalsaleamount.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalsaleamount.TabIndex = 29
        'TxtServicechartmoney
        Me.TxtServicechartmoney.Location = New System.Drawing.Point(487, 433)
        Me.TxtServicechartmoney.Name = "TxtServicechartmoney"
        Me.TxtServicechartmoney.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtServicechartmoney.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtServicechartmoney.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtServicechartmoney.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicechartmoney.Properties.EditFormat.FormatString = "n2"
        Me.TxtServicechartmoney.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicechartmoney.Properties.Mask.EditMask = "n2"
        Me.TxtServicechartmoney.Properties.NullText = "0.00"
        Me.TxtServicechartmoney.Size = New System.Drawing.Size(103, 20)
        Me.TxtServicechartmoney.TabIndex = 31
        'Label36
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label36.Location = New System.Drawing.Point(393, 437)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(89, 13)
        Me.Label36.TabIndex = 264
        Me.Label36.Text = "Service charge"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtArtel
        Me.TxtArtel.Location = New System.Drawing.Point(92, 201)
        Me.TxtArtel.MaxLength = 30
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(144, 20)
        Me.TxtArtel.TabIndex = 21
        'TxtAremail
        Me.TxtAremail.Location = New System.Drawing.Point(632, 201)
        Me.TxtAremail.MaxLength = 100
        Me.TxtAremail.Name = "TxtAremail"
        Me.TxtAremail.Size = New System.Drawing.Size(192, 20)
        Me.TxtAremail.TabIndex = 23
        'BtnRunBill
        Me.BtnRunBill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRunBill.ForeColor = System.Drawing.Color.Blue
        Me.BtnRunBill.Location = New System.Drawing.Point(239, 128)
        Me.BtnRunBill.Name = "BtnRunBill"
        Me.BtnRunBill.Size = New System.Drawing.Size(27, 23)
        Me.BtnRunBill.TabIndex = 258
        Me.BtnRunBill.TabStop = False
        Me.BtnRunBill.Text = "R"
        Me.BtnRunBill.UseVisualStyleBackColor = True
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.Location = New System.Drawing.Point(15, 133)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 13)
        Me.Label34.TabIndex = 257
        Me.Label34.Text = "เลขที่ใบเสร็จ"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtTaxdoc
        Me.TxtTaxdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTaxdoc.Location = New System.Drawing.Point(92, 129)
        Me.TxtTaxdoc.MaxLength = 15
        Me.TxtTaxdoc.Name = "TxtTaxdoc"
        Me.TxtTaxdoc.Size = New System.Drawing.Size(144, 20)
        Me.TxtTaxdoc.TabIndex = 15
        'TxtTaxrate
        Me.TxtTaxrate.Location = New System.Drawing.Point(684, 105)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Properties.NullText = "0.00"
        Me.TxtTaxrate.Size = New System.Drawing.Size(140, 20)
        Me.TxtTaxrate.TabIndex = 14
        'Label33
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(590, 109)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(88, 13)
        Me.Label33.TabIndex = 255
        Me.Label33.Text = "อัตราภาษี"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'ComboTaxtype
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = สินค้ารวมภาษี", "2 = สินค้าแยกภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(400, 105)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(124, 21)
        Me.ComboTaxtype.TabIndex = 13
        'Label32
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(323, 109)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 13)
        Me.Label32.TabIndex = 253
        Me.Label32.Text = "ชนิดภาษี"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label31
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label31.Location = New System.Drawing.Point(15, 109)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(68, 13)
        Me.Label31.TabIndex = 251
        Me.Label31.Text = "กำหนดชำระ"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtDateline
        Me.TxtDateline.EditValue = New Date(2007, 3, 26, 0, 0, 0, 0)
        Me.TxtDateline.Location = New System.Drawing.Point(92, 105)
        Me.TxtDateline.Name = "TxtDateline"
        Me.TxtDateline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDateline.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDateline.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDateline.Size = New System.Drawing.Size(144, 20)
        Me.TxtDateline.TabIndex = 12
        'ComboSaletype
        Me.ComboSaletype.FormattingEnabled = True
        Me.ComboSaletype.Items.AddRange(New Object() {"1=สด", "2=เชื่อ", "3=ฟรี", "4=อื่นๆ"})
        Me.ComboSaletype.Location = New System.Drawing.Point(684, 81)
        Me.ComboSaletype.Name = "ComboSaletype"
        Me.ComboSaletype.Size = New System.Drawing.Size(140, 21)
        Me.ComboSaletype.TabIndex = 11
        'Label30
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(590, 85)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(86, 13)
        Me.Label30.TabIndex = 249
        Me.Label30.Text = "ชนิดการขาย"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label29
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(297, 37)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(97, 13)
        Me.Label29.TabIndex = 247
        Me.Label29.Text = "อ้างถึงเลขที่การจอง"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BtnSeekRsvdoc
        Me.BtnSeekRsvdoc.Image = CType(resources.GetObject("BtnSeekRsvdoc.Image"), System.Drawing.Image)
        Me.BtnSeekRsvdoc.Location = New System.Drawing.Point(529, 31)
        Me.BtnSeekRsvdoc.Name = "BtnSeekRsvdoc"
        Me.BtnSeekRsvdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRsvdoc.TabIndex = 246
        Me.BtnSeekRsvdoc.TabStop = False
        Me.BtnSeekRsvdoc.UseVisualStyleBackColor = True
        'TxtRsvdocno
        Me.TxtRsvdocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRsvdocno.Location = New System.Drawing.Point(400, 33)
        Me.TxtRsvdocno.MaxLength = 15
        Me.TxtRsvdocno.Name = "TxtRsvdocno"
        Me.TxtRsvdocno.Size = New System.Drawing.Size(124, 20)
        Me.TxtRsvdocno.TabIndex = 4
        'TxtEndtime
        Me.TxtEndtime.Location = New System.Drawing.Point(400, 81)
        Me.TxtEndtime.Mask = "00:00"
        Me.TxtEndtime.Name = "TxtEndtime"
        Me.TxtEndtime.Size = New System.Drawing.Size(124, 20)
        Me.TxtEndtime.TabIndex = 10
        Me.TxtEndtime.Text = "0600"
        Me.TxtEndtime.ValidatingType = GetType(Date)
        'TxtBegintime
        Me.TxtBegintime.Location = New System.Drawing.Point(400, 57)
        Me.TxtBegintime.Mask = "00:00"
        Me.TxtBegintime.Name = "TxtBegintime"
        Me.TxtBegintime.Size = New System.Drawing.Size(124, 20)
        Me.TxtBegintime.TabIndex = 7
        Me.TxtBegintime.Text = "0600"
        Me.TxtBegintime.ValidatingType = GetType(Date)
        'TxtTimes
        Me.TxtTimes.Location = New System.Drawing.Point(684, 9)
        Me.TxtTimes.Mask = "00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(140, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        'Label28
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(393, 412)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(89, 13)
        Me.Label28.TabIndex = 241
        Me.Label28.Text = "รวมสินค้า/บริการ"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label27
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(195, 412)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(81, 13)
        Me.Label27.TabIndex = 239
        Me.Label27.Text = "รวมค่าห้องพัก"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtServicechartpercent
        Me.TxtServicechartpercent.Location = New System.Drawing.Point(279, 433)
        Me.TxtServicechartpercent.Name = "TxtServicechartpercent"
        Me.TxtServicechartpercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtServicechartpercent.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtServicechartpercent.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtServicechartpercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicechartpercent.Properties.EditFormat.FormatString = "n2"
        Me.TxtServicechartpercent.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtServicechartpercent.Properties.Mask.EditMask = "n2"
        Me.TxtServicechartpercent.Properties.NullText = "0.00"
        Me.TxtServicechartpercent.Size = New System.Drawing.Size(108, 20)
        Me.TxtServicechartpercent.TabIndex = 30
        'Label22
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(165, 437)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(111, 13)
        Me.Label22.TabIndex = 229
        Me.Label22.Text = "Service charge (%)"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label21
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(622, 412)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 13)
        Me.Label21.TabIndex = 227
        Me.Label21.Text = "รวมเป็นเงิน"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtArfax
        Me.TxtArfax.Location = New System.Drawing.Point(400, 201)
        Me.TxtArfax.MaxLength = 30
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(172, 20)
        Me.TxtArfax.TabIndex = 22
        'Label19
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(338, 206)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(55, 13)
        Me.Label19.TabIndex = 225
        Me.Label19.Text = "แฟกซ์"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 206)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 223
        Me.Label8.Text = "โทรศัพท์"
        'Label18
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(323, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 221
        Me.Label18.Text = "รหัสลูกค้า"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'BtnSeekAr
        Me.BtnSeekAr.Image = CType(resources.GetObject("BtnSeekAr.Image"), System.Drawing.Image)
        Me.BtnSeekAr.Location = New System.Drawing.Point(529, 128)
        Me.BtnSeekAr.Name = "BtnSeekAr"
        Me.BtnSeekAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAr.TabIndex = 220
        Me.BtnSeekAr.TabStop = False
        Me.BtnSeekAr.UseVisualStyleBackColor = True
        'TxtTotalnight
        Me.TxtTotalnight.Location = New System.Drawing.Point(684, 57)
        Me.TxtTotalnight.Name = "TxtTotalnight"
        Me.TxtTotalnight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalnight.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalnight.Properties.NullText = "0"
        Me.TxtTotalnight.Size = New System.Drawing.Size(140, 20)
        Me.TxtTotalnight.TabIndex = 8
        'Label20
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(590, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 13)
        Me.Label20.TabIndex = 219
        Me.Label20.Text = "จำนวนคืน"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label16
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(297, 85)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 13)
        Me.Label16.TabIndex = 170
        Me.Label16.Text = "เวลาออก"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label15
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(297, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 13)
        Me.Label15.TabIndex = 169
        Me.Label15.Text = "เวลาเข้าพัก"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label14
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 85)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(56, 13)
        Me.Label14.TabIndex = 168
        Me.Label14.Text = "ถึงวันที่"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 167
        Me.Label12.Text = "วันที่เข้าพัก"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        'TxtEndday
        Me.TxtEndday.EditValue = New Date(2007, 3, 26, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(92, 81)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday.Size = New System.Drawing.Size(144, 20)
        Me.TxtEndday.TabIndex = 9
        'TxtBeginday
        Me.TxtBeginday.EditValue = New Date(2007, 3, 26, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(92, 57)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday.Size = New System.Drawing.Size(144, 20)
        Me.TxtBeginday.TabIndex = 6
        'ComboChktype
        Me.ComboChktype.FormattingEnabled = True
        Me.ComboChktype.Items.AddRange(New Object() {"I = Individual", "G = Group"})
        Me.ComboChktype.Location = New System.Drawing.Point(684, 33)
        Me.ComboChktype.Name = "ComboChktype"
        Me.ComboChktype.Size = New System.Drawing.Size(140, 21)
        Me.ComboChktype.TabIndex = 5
        'Label11
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(590, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 13)
        Me.Label11.TabIndex = 164
        Me.Label11.Text = "การเข้าพัก"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'Label10
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(590, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 162
        Me.Label10.Text = "เวลา"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        'TxtDays
        Me.TxtDays.EditValue = New Date(2007, 3, 26, 0, 0, 0, 0)
        Me.TxtDays.Location = New System.Drawing.Point(400, 9)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(124, 20)
        Me.TxtDays.TabIndex = 1
        'BtnRemoveRoom
        Me.BtnRemoveRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveRoom.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveRoom.Location = New System.Drawing.Point(40, 406)
        Me.BtnRemoveRoom.Name = "BtnRemoveRoom"
        Me.BtnRemoveRoom.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveRoom.TabIndex = 23
        Me.BtnRemoveRoom.TabStop = False
        Me.BtnRemoveRoom.Text = "-"
        Me.BtnRemoveRoom.UseVisualStyleBackColor = True
        'BtnAddRoom
        Me.BtnAddRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddRoom.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddRoom.Location = New System.Drawing.Point(9, 406)
        Me.BtnAddRoom.Name = "BtnAddRoom"
        Me.BtnAddRoom.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddRoom.TabIndex = 22
        Me.BtnAddRoom.TabStop = False
        Me.BtnAddRoom.Text = "+"
        Me.BtnAddRoom.UseVisualStyleBackColor = True
        'GridControlRoom
        'GridControlRoom.EmbeddedNavigator
        Me.GridControlRoom.EmbeddedNavigator.Name = ""
        Me.GridControlRoom.Location = New System.Drawing.Point(10, 253)
        Me.GridControlRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoom.MainView = Me.GridViewRoom
        Me.GridControlRoom.Name = "GridControlRoom"
        Me.GridControlRoom.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox2, Me.RepositoryItemComboBox5, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10, Me.RepositoryItemCalcEdit11, Me.RepositoryItemCalcEdit12, Me.RepositoryItemCalcEdit13, Me.RepositoryItemCalcEdit14, Me.RepositoryItemButtonEdit7, Me.RepositoryItemCalcEdit15, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit6})
        Me.GridControlRoom.Size = New System.Drawing.Size(814, 148)
        Me.GridControlRoom.TabIndex = 26
        Me.GridControlRoom.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRoom})
        'GridViewRoom
        Me.GridViewRoom.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoom.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoom.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewRoom.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewRoom.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoom.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoom.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRoom.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewRoom.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewRoom.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoom.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoom.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoom.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewRoom.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewRoom.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoom.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoom.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoom.Appearance.HeaderPanel.Options.UseBackColor = True
    End Sub
End Class
