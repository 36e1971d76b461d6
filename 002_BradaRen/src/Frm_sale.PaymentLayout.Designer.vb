Partial Class Frm_sale
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_sale))
        '
        'GridViewRecvPay
        '
        Me.GridViewRecvPay.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewRecvPay.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvPay.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvPay.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvPay.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRecvPay.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRecvPay.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRecvPay.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.Row.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.Row.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewRecvPay.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRecvPay.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewRecvPay.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.PayReceivetype, Me.PayItem, Me.PayDaypay, Me.PayTimepay, Me.PayPaytype, Me.PayPaypart, Me.PayAccnumber, Me.PayAccday, Me.PayPaymoney, Me.PayUserpay, Me.PayRoundcode, Me.PayTransdays})
        Me.GridViewRecvPay.GridControl = Me.GridControlRecvPay
        Me.GridViewRecvPay.Name = "GridViewRecvPay"
        Me.GridViewRecvPay.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRecvPay.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRecvPay.OptionsCustomization.AllowGroup = False
        Me.GridViewRecvPay.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewRecvPay.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRecvPay.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRecvPay.OptionsView.ShowGroupPanel = False
        Me.GridViewRecvPay.OptionsView.ShowIndicator = False
        Me.GridViewRecvPay.PaintStyleName = "Office2003"
        '
        'PayReceivetype
        '
        Me.PayReceivetype.Caption = "ชนิดเงิน"
        Me.PayReceivetype.ColumnEdit = Me.RepositoryItemComboBox6
        Me.PayReceivetype.FieldName = "Receivetype"
        Me.PayReceivetype.Name = "PayReceivetype"
        Me.PayReceivetype.OptionsFilter.AllowAutoFilter = False
        Me.PayReceivetype.OptionsFilter.AllowFilter = False
        Me.PayReceivetype.Width = 85
        '
        'RepositoryItemComboBox6
        '
        Me.RepositoryItemComboBox6.AutoHeight = False
        Me.RepositoryItemComboBox6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox6.Items.AddRange(New Object() {"1 = เงินจอง (Reservation)", "2 = เงินประกัน (Chk In)", "3 = เงินคงค้าง (Chk Out)"})
        Me.RepositoryItemComboBox6.Name = "RepositoryItemComboBox6"
        '
        'PayItem
        '
        Me.PayItem.FieldName = "Item"
        Me.PayItem.Name = "PayItem"
        Me.PayItem.OptionsFilter.AllowAutoFilter = False
        Me.PayItem.OptionsFilter.AllowFilter = False
        Me.PayItem.Width = 89
        '
        'PayDaypay
        '
        Me.PayDaypay.Caption = "วันที่ชำระ"
        Me.PayDaypay.FieldName = "Daypay"
        Me.PayDaypay.Name = "PayDaypay"
        Me.PayDaypay.OptionsFilter.AllowAutoFilter = False
        Me.PayDaypay.OptionsFilter.AllowFilter = False
        Me.PayDaypay.Visible = True
        Me.PayDaypay.VisibleIndex = 0
        Me.PayDaypay.Width = 73
        '
        'PayTimepay
        '
        Me.PayTimepay.Caption = "เวลา"
        Me.PayTimepay.FieldName = "Timepay"
        Me.PayTimepay.Name = "PayTimepay"
        Me.PayTimepay.OptionsFilter.AllowAutoFilter = False
        Me.PayTimepay.OptionsFilter.AllowFilter = False
        Me.PayTimepay.Visible = True
        Me.PayTimepay.VisibleIndex = 1
        Me.PayTimepay.Width = 62
        '
        'PayPaytype
        '
        Me.PayPaytype.Caption = "ชนิดการชำระ"
        Me.PayPaytype.ColumnEdit = Me.RepositoryItemComboBox7
        Me.PayPaytype.FieldName = "Paytype"
        Me.PayPaytype.Name = "PayPaytype"
        Me.PayPaytype.OptionsFilter.AllowAutoFilter = False
        Me.PayPaytype.OptionsFilter.AllowFilter = False
        Me.PayPaytype.Visible = True
        Me.PayPaytype.VisibleIndex = 2
        Me.PayPaytype.Width = 79
        '
        'RepositoryItemComboBox7
        '
        Me.RepositoryItemComboBox7.AutoHeight = False
        Me.RepositoryItemComboBox7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox7.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่น ๆ"})
        Me.RepositoryItemComboBox7.Name = "RepositoryItemComboBox7"
        '
        'PayPaypart
        '
        Me.PayPaypart.Caption = "รายการ"
        Me.PayPaypart.FieldName = "Paypart"
        Me.PayPaypart.Name = "PayPaypart"
        Me.PayPaypart.OptionsFilter.AllowAutoFilter = False
        Me.PayPaypart.OptionsFilter.AllowFilter = False
        Me.PayPaypart.Visible = True
        Me.PayPaypart.VisibleIndex = 3
        Me.PayPaypart.Width = 147
        '
        'PayAccnumber
        '
        Me.PayAccnumber.Caption = "เลขที่บัตร/เช็ค"
        Me.PayAccnumber.FieldName = "Accnumber"
        Me.PayAccnumber.Name = "PayAccnumber"
        Me.PayAccnumber.OptionsFilter.AllowAutoFilter = False
        Me.PayAccnumber.OptionsFilter.AllowFilter = False
        Me.PayAccnumber.Visible = True
        Me.PayAccnumber.VisibleIndex = 4
        Me.PayAccnumber.Width = 135
        '
        'PayAccday
        '
        Me.PayAccday.Caption = "เช็คลงวันที่"
        Me.PayAccday.FieldName = "Accday"
        Me.PayAccday.Name = "PayAccday"
        Me.PayAccday.OptionsFilter.AllowAutoFilter = False
        Me.PayAccday.OptionsFilter.AllowFilter = False
        Me.PayAccday.Visible = True
        Me.PayAccday.VisibleIndex = 6
        Me.PayAccday.Width = 73
        '
        'PayPaymoney
        '
        Me.PayPaymoney.Caption = "จน.เงิน"
        Me.PayPaymoney.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.PayPaymoney.DisplayFormat.FormatString = "n2"
        Me.PayPaymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PayPaymoney.FieldName = "Paymoney"
        Me.PayPaymoney.Name = "PayPaymoney"
        Me.PayPaymoney.OptionsFilter.AllowAutoFilter = False
        Me.PayPaymoney.OptionsFilter.AllowFilter = False
        Me.PayPaymoney.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.PayPaymoney.Visible = True
        Me.PayPaymoney.VisibleIndex = 5
        Me.PayPaymoney.Width = 79
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'PayUserpay
        '
        Me.PayUserpay.Caption = "รหัสผู้รับเงิน"
        Me.PayUserpay.ColumnEdit = Me.RepositoryItemButtonEdit1
        Me.PayUserpay.FieldName = "Userpay"
        Me.PayUserpay.Name = "PayUserpay"
        Me.PayUserpay.OptionsFilter.AllowAutoFilter = False
        Me.PayUserpay.OptionsFilter.AllowFilter = False
        Me.PayUserpay.Visible = True
        Me.PayUserpay.VisibleIndex = 7
        Me.PayUserpay.Width = 83
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'PayRoundcode
        '
        Me.PayRoundcode.Caption = "รหัสรอบ"
        Me.PayRoundcode.FieldName = "Roundcode"
        Me.PayRoundcode.Name = "PayRoundcode"
        Me.PayRoundcode.OptionsFilter.AllowAutoFilter = False
        Me.PayRoundcode.OptionsFilter.AllowFilter = False
        '
        'PayTransdays
        '
        Me.PayTransdays.Caption = "วันที่ทำการ"
        Me.PayTransdays.DisplayFormat.FormatString = "d"
        Me.PayTransdays.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.PayTransdays.FieldName = "Transdays"
        Me.PayTransdays.Name = "PayTransdays"
        Me.PayTransdays.OptionsFilter.AllowAutoFilter = False
        Me.PayTransdays.OptionsFilter.AllowFilter = False
        '
        'BtnRemoveItemDiposit
        '
        Me.BtnRemoveItemDiposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItemDiposit.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItemDiposit.Location = New System.Drawing.Point(40, 221)
        Me.BtnRemoveItemDiposit.Name = "BtnRemoveItemDiposit"
        Me.BtnRemoveItemDiposit.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItemDiposit.TabIndex = 150
        Me.BtnRemoveItemDiposit.TabStop = False
        Me.BtnRemoveItemDiposit.Text = "-"
        Me.BtnRemoveItemDiposit.UseVisualStyleBackColor = True
        '
        'BtnAddItemDiposit
        '
        Me.BtnAddItemDiposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItemDiposit.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItemDiposit.Location = New System.Drawing.Point(7, 221)
        Me.BtnAddItemDiposit.Name = "BtnAddItemDiposit"
        Me.BtnAddItemDiposit.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItemDiposit.TabIndex = 149
        Me.BtnAddItemDiposit.TabStop = False
        Me.BtnAddItemDiposit.Text = "+"
        Me.BtnAddItemDiposit.UseVisualStyleBackColor = True
        '
        'GridControlRecvDiposit
        '
        Me.GridControlRecvDiposit.EmbeddedNavigator.Name = ""
        Me.GridControlRecvDiposit.Location = New System.Drawing.Point(8, 31)
        Me.GridControlRecvDiposit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRecvDiposit.MainView = Me.GridViewRecvDiposit
        Me.GridControlRecvDiposit.Name = "GridControlRecvDiposit"
        Me.GridControlRecvDiposit.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox3, Me.RepositoryItemButtonEdit3, Me.RepositoryItemComboBox4, Me.RepositoryItemCalcEdit16, Me.RepositoryItemTextEdit5, Me.RepositoryItemTextEdit6, Me.RepositoryItemTextEdit9})
        Me.GridControlRecvDiposit.Size = New System.Drawing.Size(818, 185)
        Me.GridControlRecvDiposit.TabIndex = 0
        Me.GridControlRecvDiposit.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRecvDiposit})
        '
        'GridViewRecvDiposit
        '
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewRecvDiposit.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvDiposit.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewRecvDiposit.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewRecvDiposit.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewRecvDiposit.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvDiposit.Appearance.Row.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.Row.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvDiposit.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewRecvDiposit.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRecvDiposit.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewRecvDiposit.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Receivetype, Me.Daypay, Me.Timepay, Me.Paytype, Me.Paypart, Me.Accnumber, Me.Accday, Me.Paymoney, Me.Userpay, Me.Roundcode, Me.Transdays})
        Me.GridViewRecvDiposit.GridControl = Me.GridControlRecvDiposit
        Me.GridViewRecvDiposit.HorzScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        Me.GridViewRecvDiposit.Name = "GridViewRecvDiposit"
        Me.GridViewRecvDiposit.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRecvDiposit.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRecvDiposit.OptionsCustomization.AllowGroup = False
        Me.GridViewRecvDiposit.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewRecvDiposit.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRecvDiposit.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRecvDiposit.OptionsView.ShowGroupPanel = False
        Me.GridViewRecvDiposit.OptionsView.ShowIndicator = False
        Me.GridViewRecvDiposit.PaintStyleName = "Office2003"
        Me.GridViewRecvDiposit.ScrollStyle = DevExpress.XtraGrid.Views.Grid.ScrollStyleFlags.None
        '
        'Item
        '
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsFilter.AllowAutoFilter = False
        Me.Item.OptionsFilter.AllowFilter = False
        Me.Item.Width = 89
        '
        'Receivetype
        '
        Me.Receivetype.Caption = "ชนิดเงิน"
        Me.Receivetype.ColumnEdit = Me.RepositoryItemComboBox4
        Me.Receivetype.FieldName = "Receivetype"
        Me.Receivetype.Name = "Receivetype"
        Me.Receivetype.OptionsFilter.AllowAutoFilter = False
        Me.Receivetype.OptionsFilter.AllowFilter = False
        Me.Receivetype.Width = 85
        '
        'RepositoryItemComboBox4
        '
        Me.RepositoryItemComboBox4.AutoHeight = False
        Me.RepositoryItemComboBox4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox4.Items.AddRange(New Object() {"1 = เงินจอง (Reservation)", "2 = เงินประกัน (Chk In)", "3 = เงินคงค้าง (Chk Out)"})
        Me.RepositoryItemComboBox4.Name = "RepositoryItemComboBox4"
        '
        'Daypay
        '
        Me.Daypay.Caption = "วันที่ชำระ"
        Me.Daypay.FieldName = "Daypay"
        Me.Daypay.Name = "Daypay"
        Me.Daypay.OptionsFilter.AllowAutoFilter = False
        Me.Daypay.OptionsFilter.AllowFilter = False
        Me.Daypay.Visible = True
        Me.Daypay.VisibleIndex = 0
        Me.Daypay.Width = 73
        '
        'Timepay
        '
        Me.Timepay.Caption = "เวลา"
        Me.Timepay.ColumnEdit = Me.RepositoryItemTextEdit9
        Me.Timepay.FieldName = "Timepay"
        Me.Timepay.Name = "Timepay"
        Me.Timepay.OptionsFilter.AllowAutoFilter = False
        Me.Timepay.OptionsFilter.AllowFilter = False
        Me.Timepay.Visible = True
        Me.Timepay.VisibleIndex = 1
        Me.Timepay.Width = 62
        '
        'RepositoryItemTextEdit9
        '
        Me.RepositoryItemTextEdit9.AutoHeight = False
        Me.RepositoryItemTextEdit9.Mask.EditMask = "90:00"
        Me.RepositoryItemTextEdit9.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit9.Name = "RepositoryItemTextEdit9"
        '
        'Paytype
        '
        Me.Paytype.Caption = "ชนิดการชำระ"
        Me.Paytype.ColumnEdit = Me.RepositoryItemComboBox3
        Me.Paytype.FieldName = "Paytype"
        Me.Paytype.Name = "Paytype"
        Me.Paytype.OptionsFilter.AllowAutoFilter = False
        Me.Paytype.OptionsFilter.AllowFilter = False
        Me.Paytype.Visible = True
        Me.Paytype.VisibleIndex = 2
        Me.Paytype.Width = 79
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่น ๆ"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'Paypart
        '
        Me.Paypart.Caption = "รายการ"
        Me.Paypart.ColumnEdit = Me.RepositoryItemTextEdit5
        Me.Paypart.FieldName = "Paypart"
        Me.Paypart.Name = "Paypart"
        Me.Paypart.OptionsFilter.AllowAutoFilter = False
        Me.Paypart.OptionsFilter.AllowFilter = False
        Me.Paypart.Visible = True
        Me.Paypart.VisibleIndex = 3
        Me.Paypart.Width = 147
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.AutoHeight = False
        Me.RepositoryItemTextEdit5.MaxLength = 100
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'Accnumber
        '
        Me.Accnumber.Caption = "เลขที่บัตร/เช็ค"
        Me.Accnumber.ColumnEdit = Me.RepositoryItemTextEdit6
        Me.Accnumber.FieldName = "Accnumber"
        Me.Accnumber.Name = "Accnumber"
        Me.Accnumber.OptionsFilter.AllowAutoFilter = False
        Me.Accnumber.OptionsFilter.AllowFilter = False
        Me.Accnumber.Visible = True
        Me.Accnumber.VisibleIndex = 4
        Me.Accnumber.Width = 135
        '
        'RepositoryItemTextEdit6
        '
        Me.RepositoryItemTextEdit6.AutoHeight = False
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'Accday
        '
        Me.Accday.Caption = "เช็คลงวันที่"
        Me.Accday.FieldName = "Accday"
        Me.Accday.Name = "Accday"
        Me.Accday.OptionsFilter.AllowAutoFilter = False
        Me.Accday.OptionsFilter.AllowFilter = False
        Me.Accday.Visible = True
        Me.Accday.VisibleIndex = 6
        Me.Accday.Width = 73
        '
        'Paymoney
        '
        Me.Paymoney.Caption = "จน.เงิน"
        Me.Paymoney.ColumnEdit = Me.RepositoryItemCalcEdit16
        Me.Paymoney.DisplayFormat.FormatString = "n2"
        Me.Paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymoney.FieldName = "Paymoney"
        Me.Paymoney.Name = "Paymoney"
        Me.Paymoney.OptionsFilter.AllowAutoFilter = False
        Me.Paymoney.OptionsFilter.AllowFilter = False
        Me.Paymoney.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Paymoney.Visible = True
        Me.Paymoney.VisibleIndex = 5
        Me.Paymoney.Width = 79
        '
        'RepositoryItemCalcEdit16
        '
        Me.RepositoryItemCalcEdit16.AutoHeight = False
        Me.RepositoryItemCalcEdit16.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit16.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit16.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit16.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit16.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit16.Name = "RepositoryItemCalcEdit16"
        Me.RepositoryItemCalcEdit16.NullText = "0.00"
        '
        'Userpay
        '
        Me.Userpay.Caption = "รหัสผู้รับเงิน"
        Me.Userpay.ColumnEdit = Me.RepositoryItemButtonEdit3
        Me.Userpay.FieldName = "Userpay"
        Me.Userpay.Name = "Userpay"
        Me.Userpay.OptionsFilter.AllowAutoFilter = False
        Me.Userpay.OptionsFilter.AllowFilter = False
        Me.Userpay.Visible = True
        Me.Userpay.VisibleIndex = 7
        Me.Userpay.Width = 83
        '
        'RepositoryItemButtonEdit3
        '
        Me.RepositoryItemButtonEdit3.AutoHeight = False
        Me.RepositoryItemButtonEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit3.Name = "RepositoryItemButtonEdit3"
        '
        'Roundcode
        '
        Me.Roundcode.Caption = "รหัสรอบ"
        Me.Roundcode.FieldName = "Roundcode"
        Me.Roundcode.Name = "Roundcode"
        Me.Roundcode.OptionsFilter.AllowAutoFilter = False
        Me.Roundcode.OptionsFilter.AllowFilter = False
        '
        'Transdays
        '
        Me.Transdays.Caption = "วันที่ทำการ"
        Me.Transdays.DisplayFormat.FormatString = "d"
        Me.Transdays.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Transdays.FieldName = "Transdays"
        Me.Transdays.Name = "Transdays"
        Me.Transdays.OptionsFilter.AllowAutoFilter = False
        Me.Transdays.OptionsFilter.AllowFilter = False
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.BtnDesignGuestregis)
        Me.TabPage3.Controls.Add(Me.BtnPrintGuestregis)
        Me.TabPage3.Controls.Add(Me.Btncopy)
        Me.TabPage3.Controls.Add(Me.TxtGuestcomment)
        Me.TabPage3.Controls.Add(Me.Label69)
        Me.TabPage3.Controls.Add(Me.TxtDep)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Controls.Add(Me.TxtArr)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.TxtBytrans)
        Me.TabPage3.Controls.Add(Me.Label51)
        Me.TabPage3.Controls.Add(Me.TxtGuestbirthday)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.BtnRemoveGuestitem)
        Me.TabPage3.Controls.Add(Me.BtnAddGuestitem)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.TxtCarregno)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.TxtGuesttel)
        Me.TabPage3.Controls.Add(Me.TxtGuestfax)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.BtnSeekNation)
        Me.TabPage3.Controls.Add(Me.BtnSeekOcc)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.TxtVisaNo)
        Me.TabPage3.Controls.Add(Me.TxtPassportNo)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.TxtIDCard)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.TxtNationcode)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.TxtOcccode)
        Me.TabPage3.Controls.Add(Me.TxtGuestemail)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.TxtGuestaddr2)
        Me.TabPage3.Controls.Add(Me.TxtGuestaddr1)
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.TxtGuestname)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.BtnSeekItemAr)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.TxtGuestcode)
        Me.TabPage3.Controls.Add(Me.TxtGuesttitle)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.ComboRoomcodeGuest)
        Me.TabPage3.Controls.Add(Me.BtnRemoveGuest)
        Me.TabPage3.Controls.Add(Me.GridControlGuest)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(834, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "  รายละเอียดผู้เข้าพัก  "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'BtnDesignGuestregis
        '
        Me.BtnDesignGuestregis.BackColor = System.Drawing.Color.White
        Me.BtnDesignGuestregis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDesignGuestregis.ForeColor = System.Drawing.Color.Black
        Me.BtnDesignGuestregis.Image = CType(resources.GetObject("BtnDesignGuestregis.Image"), System.Drawing.Image)
        Me.BtnDesignGuestregis.Location = New System.Drawing.Point(754, 205)
        Me.BtnDesignGuestregis.Name = "BtnDesignGuestregis"
        Me.BtnDesignGuestregis.Size = New System.Drawing.Size(71, 58)
        Me.BtnDesignGuestregis.TabIndex = 275
        Me.BtnDesignGuestregis.TabStop = False
        Me.BtnDesignGuestregis.Text = "ออกแบบ"
        Me.BtnDesignGuestregis.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnDesignGuestregis.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnDesignGuestregis.UseVisualStyleBackColor = False
        '
        'BtnPrintGuestregis
        '
        Me.BtnPrintGuestregis.BackColor = System.Drawing.Color.White
        Me.BtnPrintGuestregis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnPrintGuestregis.ForeColor = System.Drawing.Color.Black
        Me.BtnPrintGuestregis.Image = CType(resources.GetObject("BtnPrintGuestregis.Image"), System.Drawing.Image)
        Me.BtnPrintGuestregis.Location = New System.Drawing.Point(677, 205)
        Me.BtnPrintGuestregis.Name = "BtnPrintGuestregis"
        Me.BtnPrintGuestregis.Size = New System.Drawing.Size(71, 58)
        Me.BtnPrintGuestregis.TabIndex = 274
        Me.BtnPrintGuestregis.TabStop = False
        Me.BtnPrintGuestregis.Text = "พิมพ์ "
        Me.BtnPrintGuestregis.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnPrintGuestregis.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnPrintGuestregis.UseVisualStyleBackColor = False
        '
        'Btncopy
        '
        Me.Btncopy.Image = CType(resources.GetObject("Btncopy.Image"), System.Drawing.Image)
        Me.Btncopy.Location = New System.Drawing.Point(798, 7)
        Me.Btncopy.Name = "Btncopy"
        Me.Btncopy.Size = New System.Drawing.Size(27, 23)
        Me.Btncopy.TabIndex = 273
        Me.Btncopy.TabStop = False
        Me.Btncopy.UseVisualStyleBackColor = True
        '
        'TxtGuestcomment
        '
        Me.TxtGuestcomment.Location = New System.Drawing.Point(113, 243)
        Me.TxtGuestcomment.MaxLength = 100
        Me.TxtGuestcomment.Name = "TxtGuestcomment"
        Me.TxtGuestcomment.Size = New System.Drawing.Size(380, 20)
        Me.TxtGuestcomment.TabIndex = 19
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label69.Location = New System.Drawing.Point(13, 246)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(74, 13)
        Me.Label69.TabIndex = 272
        Me.Label69.Text = "หมายเหตุ"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDep
        '
        Me.TxtDep.Location = New System.Drawing.Point(113, 217)
        Me.TxtDep.MaxLength = 80
        Me.TxtDep.Name = "TxtDep"
        Me.TxtDep.Size = New System.Drawing.Size(380, 20)
        Me.TxtDep.TabIndex = 18
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label68.Location = New System.Drawing.Point(11, 220)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(96, 13)
        Me.Label68.TabIndex = 270
        Me.Label68.Text = "กำลังจะไปที่"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArr
        '
        Me.TxtArr.Location = New System.Drawing.Point(113, 191)
        Me.TxtArr.MaxLength = 80
        Me.TxtArr.Name = "TxtArr"
        Me.TxtArr.Size = New System.Drawing.Size(380, 20)
        Me.TxtArr.TabIndex = 17
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(13, 194)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(96, 13)
        Me.Label52.TabIndex = 268
        Me.Label52.Text = "มาจาก"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBytrans
        '
        Me.TxtBytrans.Location = New System.Drawing.Point(113, 165)
        Me.TxtBytrans.MaxLength = 80
        Me.TxtBytrans.Name = "TxtBytrans"
        Me.TxtBytrans.Size = New System.Drawing.Size(380, 20)
        Me.TxtBytrans.TabIndex = 15
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label51.Location = New System.Drawing.Point(11, 168)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(83, 13)
        Me.Label51.TabIndex = 266
        Me.Label51.Text = "เดินทางโดย"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtGuestbirthday
        '
        Me.TxtGuestbirthday.Location = New System.Drawing.Point(637, 139)
        Me.TxtGuestbirthday.Mask = "00/00/0000"
        Me.TxtGuestbirthday.Name = "TxtGuestbirthday"
        Me.TxtGuestbirthday.Size = New System.Drawing.Size(188, 20)
        Me.TxtGuestbirthday.TabIndex = 14
        Me.TxtGuestbirthday.ValidatingType = GetType(Date)
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label50.Location = New System.Drawing.Point(591, 142)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(40, 13)
        Me.Label50.TabIndex = 264
        Me.Label50.Text = "วันเกิด"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRemoveGuestitem
        '
        Me.BtnRemoveGuestitem.BackColor = System.Drawing.Color.White
        Me.BtnRemoveGuestitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveGuestitem.ForeColor = System.Drawing.Color.Black
        Me.BtnRemoveGuestitem.Image = CType(resources.GetObject("BtnRemoveGuestitem.Image"), System.Drawing.Image)
        Me.BtnRemoveGuestitem.Location = New System.Drawing.Point(600, 205)
        Me.BtnRemoveGuestitem.Name = "BtnRemoveGuestitem"
        Me.BtnRemoveGuestitem.Size = New System.Drawing.Size(71, 58)
        Me.BtnRemoveGuestitem.TabIndex = 21
        Me.BtnRemoveGuestitem.TabStop = False
        Me.BtnRemoveGuestitem.Text = "คืนรายการ"
        Me.BtnRemoveGuestitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRemoveGuestitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnRemoveGuestitem.UseVisualStyleBackColor = False
        '
        'BtnAddGuestitem
        '
        Me.BtnAddGuestitem.BackColor = System.Drawing.Color.White
        Me.BtnAddGuestitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddGuestitem.ForeColor = System.Drawing.Color.Black
        Me.BtnAddGuestitem.Image = CType(resources.GetObject("BtnAddGuestitem.Image"), System.Drawing.Image)
        Me.BtnAddGuestitem.Location = New System.Drawing.Point(523, 205)
        Me.BtnAddGuestitem.Name = "BtnAddGuestitem"
        Me.BtnAddGuestitem.Size = New System.Drawing.Size(71, 58)
        Me.BtnAddGuestitem.TabIndex = 20
        Me.BtnAddGuestitem.TabStop = False
        Me.BtnAddGuestitem.Text = "เพิ่มรายการ"
        Me.BtnAddGuestitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddGuestitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAddGuestitem.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label49.Location = New System.Drawing.Point(555, 168)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(76, 13)
        Me.Label49.TabIndex = 232
        Me.Label49.Text = "เลขทะเบียนรถ"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCarregno
        '
        Me.TxtCarregno.Location = New System.Drawing.Point(637, 165)
        Me.TxtCarregno.MaxLength = 20
        Me.TxtCarregno.Name = "TxtCarregno"
        Me.TxtCarregno.Size = New System.Drawing.Size(188, 20)
        Me.TxtCarregno.TabIndex = 16
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.Location = New System.Drawing.Point(13, 142)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(95, 13)
        Me.Label48.TabIndex = 230
        Me.Label48.Text = "เลขที่บัตร Passport"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtGuesttel
        '
        Me.TxtGuesttel.Location = New System.Drawing.Point(113, 87)
        Me.TxtGuesttel.MaxLength = 30
        Me.TxtGuesttel.Name = "TxtGuesttel"
        Me.TxtGuesttel.Size = New System.Drawing.Size(163, 20)
        Me.TxtGuesttel.TabIndex = 6
        '
        'TxtGuestfax
        '
        Me.TxtGuestfax.Location = New System.Drawing.Point(353, 87)
        Me.TxtGuestfax.MaxLength = 30
        Me.TxtGuestfax.Name = "TxtGuestfax"
        Me.TxtGuestfax.Size = New System.Drawing.Size(140, 20)
        Me.TxtGuestfax.TabIndex = 7
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(307, 90)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(40, 13)
        Me.Label57.TabIndex = 229
        Me.Label57.Text = "แฟกซ์"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label58.Location = New System.Drawing.Point(13, 90)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(48, 13)
        Me.Label58.TabIndex = 228
        Me.Label58.Text = "โทรศัพท์"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSeekNation
        '
        Me.BtnSeekNation.Image = CType(resources.GetObject("BtnSeekNation.Image"), System.Drawing.Image)
        Me.BtnSeekNation.Location = New System.Drawing.Point(249, 111)
        Me.BtnSeekNation.Name = "BtnSeekNation"
        Me.BtnSeekNation.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekNation.TabIndex = 11
        Me.BtnSeekNation.TabStop = False
        Me.BtnSeekNation.UseVisualStyleBackColor = True
        '
        'BtnSeekOcc
        '
        Me.BtnSeekOcc.Image = CType(resources.GetObject("BtnSeekOcc.Image"), System.Drawing.Image)
        Me.BtnSeekOcc.Location = New System.Drawing.Point(499, 111)
        Me.BtnSeekOcc.Name = "BtnSeekOcc"
        Me.BtnSeekOcc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekOcc.TabIndex = 13
        Me.BtnSeekOcc.TabStop = False
        Me.BtnSeekOcc.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label44.Location = New System.Drawing.Point(285, 142)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(57, 13)
        Me.Label44.TabIndex = 211
        Me.Label44.Text = "เลขที่ Visa"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVisaNo
        '
        Me.TxtVisaNo.Location = New System.Drawing.Point(353, 139)
        Me.TxtVisaNo.MaxLength = 20
        Me.TxtVisaNo.Name = "TxtVisaNo"
        Me.TxtVisaNo.Size = New System.Drawing.Size(140, 20)
        Me.TxtVisaNo.TabIndex = 13
        '
        'TxtPassportNo
        '
        Me.TxtPassportNo.Location = New System.Drawing.Point(113, 139)
        Me.TxtPassportNo.MaxLength = 20
        Me.TxtPassportNo.Name = "TxtPassportNo"
        Me.TxtPassportNo.Size = New System.Drawing.Size(163, 20)
        Me.TxtPassportNo.TabIndex = 12
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label45.Location = New System.Drawing.Point(535, 116)
        Me.Label45.Name = "Label45"
    End Sub

End Class
