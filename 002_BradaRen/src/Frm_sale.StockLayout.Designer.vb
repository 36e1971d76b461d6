Partial Class Frm_sale
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_sale))
        Me.TxtStquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtStquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStquan.Properties.NullText = "0.00"
        Me.TxtStquan.Size = New System.Drawing.Size(140, 20)
        Me.TxtStquan.TabIndex = 6
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(16, 88)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(40, 13)
        Me.Label53.TabIndex = 312
        Me.Label53.Text = "จำนวน"
        '
        'TxtStdes
        '
        Me.TxtStdes.Location = New System.Drawing.Point(368, 34)
        Me.TxtStdes.MaxLength = 100
        Me.TxtStdes.Name = "TxtStdes"
        Me.TxtStdes.Size = New System.Drawing.Size(364, 20)
        Me.TxtStdes.TabIndex = 3
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(302, 38)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(61, 13)
        Me.Label54.TabIndex = 311
        Me.Label54.Text = "รายละเอียด"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(16, 38)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(52, 13)
        Me.Label55.TabIndex = 310
        Me.Label55.Text = "รหัสสินค้า"
        '
        'BtnSeekStcode
        '
        Me.BtnSeekStcode.Image = CType(resources.GetObject("BtnSeekStcode.Image"), System.Drawing.Image)
        Me.BtnSeekStcode.Location = New System.Drawing.Point(252, 33)
        Me.BtnSeekStcode.Name = "BtnSeekStcode"
        Me.BtnSeekStcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekStcode.TabIndex = 308
        Me.BtnSeekStcode.TabStop = False
        Me.BtnSeekStcode.UseVisualStyleBackColor = True
        '
        'TxtStcode
        '
        Me.TxtStcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStcode.Location = New System.Drawing.Point(105, 34)
        Me.TxtStcode.MaxLength = 15
        Me.TxtStcode.Name = "TxtStcode"
        Me.TxtStcode.Size = New System.Drawing.Size(140, 20)
        Me.TxtStcode.TabIndex = 2
        '
        'BtnRemoveSaleitem
        '
        Me.BtnRemoveSaleitem.BackColor = System.Drawing.Color.White
        Me.BtnRemoveSaleitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveSaleitem.ForeColor = System.Drawing.Color.Black
        Me.BtnRemoveSaleitem.Image = CType(resources.GetObject("BtnRemoveSaleitem.Image"), System.Drawing.Image)
        Me.BtnRemoveSaleitem.Location = New System.Drawing.Point(723, 127)
        Me.BtnRemoveSaleitem.Name = "BtnRemoveSaleitem"
        Me.BtnRemoveSaleitem.Size = New System.Drawing.Size(103, 49)
        Me.BtnRemoveSaleitem.TabIndex = 12
        Me.BtnRemoveSaleitem.TabStop = False
        Me.BtnRemoveSaleitem.Text = "คืนรายการ"
        Me.BtnRemoveSaleitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnRemoveSaleitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnRemoveSaleitem.UseVisualStyleBackColor = False
        '
        'BtnAddSaleitem
        '
        Me.BtnAddSaleitem.BackColor = System.Drawing.Color.White
        Me.BtnAddSaleitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddSaleitem.ForeColor = System.Drawing.Color.Black
        Me.BtnAddSaleitem.Image = CType(resources.GetObject("BtnAddSaleitem.Image"), System.Drawing.Image)
        Me.BtnAddSaleitem.Location = New System.Drawing.Point(614, 127)
        Me.BtnAddSaleitem.Name = "BtnAddSaleitem"
        Me.BtnAddSaleitem.Size = New System.Drawing.Size(103, 49)
        Me.BtnAddSaleitem.TabIndex = 11
        Me.BtnAddSaleitem.TabStop = False
        Me.BtnAddSaleitem.Text = "เพิ่มรายการ"
        Me.BtnAddSaleitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnAddSaleitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnAddSaleitem.UseVisualStyleBackColor = False
        '
        'GridControlSt
        '
        '
        'GridControlSt.EmbeddedNavigator
        '
        Me.GridControlSt.EmbeddedNavigator.Name = ""
        Me.GridControlSt.Location = New System.Drawing.Point(8, 182)
        Me.GridControlSt.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSt.MainView = Me.GridViewSt
        Me.GridControlSt.Name = "GridControlSt"
        Me.GridControlSt.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit18, Me.RepositoryItemCalcEdit19, Me.RepositoryItemCalcEdit20, Me.RepositoryItemButtonEdit9, Me.RepositoryItemComboBox14, Me.RepositoryItemTextEdit4, Me.RepositoryItemComboBox13, Me.RepositoryItemButtonEdit8, Me.RepositoryItemComboBox12, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemTextEdit1, Me.RepositoryItemCalcEdit17, Me.RepositoryItemCalcEdit21})
        Me.GridControlSt.Size = New System.Drawing.Size(818, 290)
        Me.GridControlSt.TabIndex = 13
        Me.GridControlSt.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSt})
        '
        'GridViewSt
        '
        Me.GridViewSt.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSt.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSt.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSt.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSt.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSt.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSt.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSt.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSt.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSt.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSt.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSt.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSt.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewSt.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSt.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSt.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSt.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewSt.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSt.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewSt.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewSt.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewSt.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSt.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSt.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSt.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSt.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSt.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewSt.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSt.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSt.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSt.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSt.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSt.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSt.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSt.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSt.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSt.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSt.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSt.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSt.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSt.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSt.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSt.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSt.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSt.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSt.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSt.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSt.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSt.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSt.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSt.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSt.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSt.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSt.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSt.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSt.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSt.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSt.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSt.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSt.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSt.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSt.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSt.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSt.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSt.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSt.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewSt.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSt.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSt.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSt.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSt.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSt.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.StRoomecode, Me.Itemst, Me.Stcode, Me.Stdes, Me.Stitem, Me.Stcount, Me.Cutlocation, Me.Stcut, Me.Cuttype, Me.Costtype, Me.Stquan, Me.Cutquan, Me.Stcost, Me.Stpricetype, Me.Stprice, Me.Sumstcost, Me.Sumstprice, Me.Incomecode, Me.Saleday})
        Me.GridViewSt.GridControl = Me.GridControlSt
        Me.GridViewSt.Name = "GridViewSt"
        Me.GridViewSt.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSt.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSt.OptionsCustomization.AllowGroup = False
        Me.GridViewSt.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewSt.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSt.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSt.OptionsView.ShowGroupPanel = False
        Me.GridViewSt.OptionsView.ShowIndicator = False
        Me.GridViewSt.PaintStyleName = "Office2003"
        '
        'StRoomecode
        '
        Me.StRoomecode.Caption = "รหัสห้องพัก"
        Me.StRoomecode.FieldName = "Roomecode"
        Me.StRoomecode.Name = "StRoomecode"
        Me.StRoomecode.OptionsColumn.AllowEdit = False
        Me.StRoomecode.OptionsColumn.AllowFocus = False
        Me.StRoomecode.OptionsFilter.AllowAutoFilter = False
        Me.StRoomecode.OptionsFilter.AllowFilter = False
        Me.StRoomecode.Width = 89
        '
        'Itemst
        '
        Me.Itemst.Caption = "ลำดับ"
        Me.Itemst.FieldName = "Item"
        Me.Itemst.Name = "Itemst"
        Me.Itemst.OptionsColumn.AllowEdit = False
        Me.Itemst.OptionsColumn.AllowFocus = False
        Me.Itemst.OptionsFilter.AllowAutoFilter = False
        Me.Itemst.OptionsFilter.AllowFilter = False
        Me.Itemst.Width = 85
        '
        'Stcode
        '
        Me.Stcode.Caption = "รหัสสินค้า"
        Me.Stcode.FieldName = "Stcode"
        Me.Stcode.Name = "Stcode"
        Me.Stcode.OptionsColumn.AllowEdit = False
        Me.Stcode.OptionsColumn.AllowFocus = False
        Me.Stcode.OptionsFilter.AllowAutoFilter = False
        Me.Stcode.OptionsFilter.AllowFilter = False
        Me.Stcode.Visible = True
        Me.Stcode.VisibleIndex = 0
        Me.Stcode.Width = 119
        '
        'Stdes
        '
        Me.Stdes.Caption = "รายละเอียด"
        Me.Stdes.FieldName = "Stdes"
        Me.Stdes.Name = "Stdes"
        Me.Stdes.OptionsColumn.AllowEdit = False
        Me.Stdes.OptionsColumn.AllowFocus = False
        Me.Stdes.OptionsFilter.AllowAutoFilter = False
        Me.Stdes.OptionsFilter.AllowFilter = False
        Me.Stdes.Visible = True
        Me.Stdes.VisibleIndex = 1
        Me.Stdes.Width = 216
        '
        'Stitem
        '
        Me.Stitem.Caption = "รหัสหน่วยนับ"
        Me.Stitem.FieldName = "Stitem"
        Me.Stitem.Name = "Stitem"
        Me.Stitem.OptionsColumn.AllowEdit = False
        Me.Stitem.OptionsColumn.AllowFocus = False
        Me.Stitem.OptionsFilter.AllowAutoFilter = False
        Me.Stitem.OptionsFilter.AllowFilter = False
        Me.Stitem.Width = 79
        '
        'Stcount
        '
        Me.Stcount.Caption = "หน่วยนับ"
        Me.Stcount.FieldName = "Stcount"
        Me.Stcount.Name = "Stcount"
        Me.Stcount.OptionsColumn.AllowEdit = False
        Me.Stcount.OptionsColumn.AllowFocus = False
        Me.Stcount.OptionsFilter.AllowAutoFilter = False
        Me.Stcount.OptionsFilter.AllowFilter = False
        Me.Stcount.Visible = True
        Me.Stcount.VisibleIndex = 2
        Me.Stcount.Width = 121
        '
        'Cutlocation
        '
        Me.Cutlocation.Caption = "การตัดสต็อก"
        Me.Cutlocation.FieldName = "Cutlocation"
        Me.Cutlocation.Name = "Cutlocation"
        Me.Cutlocation.OptionsColumn.AllowEdit = False
        Me.Cutlocation.OptionsColumn.AllowFocus = False
        Me.Cutlocation.OptionsFilter.AllowAutoFilter = False
        Me.Cutlocation.OptionsFilter.AllowFilter = False
        Me.Cutlocation.Width = 135
        '
        'Stcut
        '
        Me.Stcut.Caption = "อัตราส่วนตัดสต็อก"
        Me.Stcut.FieldName = "Stcut"
        Me.Stcut.Name = "Stcut"
        Me.Stcut.OptionsColumn.AllowEdit = False
        Me.Stcut.OptionsColumn.AllowFocus = False
        Me.Stcut.OptionsFilter.AllowAutoFilter = False
        Me.Stcut.OptionsFilter.AllowFilter = False
        Me.Stcut.Width = 73
        '
        'Cuttype
        '
        Me.Cuttype.Caption = "ประเภทการตัดสต็อก"
        Me.Cuttype.DisplayFormat.FormatString = "n2"
        Me.Cuttype.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cuttype.FieldName = "Cuttype"
        Me.Cuttype.Name = "Cuttype"
        Me.Cuttype.OptionsColumn.AllowEdit = False
        Me.Cuttype.OptionsColumn.AllowFocus = False
        Me.Cuttype.OptionsFilter.AllowAutoFilter = False
        Me.Cuttype.OptionsFilter.AllowFilter = False
        Me.Cuttype.Width = 79
        '
        'Costtype
        '
        Me.Costtype.Caption = "ชนิดต้นทุน"
        Me.Costtype.FieldName = "Costtype"
        Me.Costtype.Name = "Costtype"
        Me.Costtype.OptionsColumn.AllowEdit = False
        Me.Costtype.OptionsColumn.AllowFocus = False
        Me.Costtype.OptionsFilter.AllowAutoFilter = False
        Me.Costtype.OptionsFilter.AllowFilter = False
        Me.Costtype.Width = 83
        '
        'Stquan
        '
        Me.Stquan.Caption = "จำนวน"
        Me.Stquan.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Stquan.FieldName = "Stquan"
        Me.Stquan.Name = "Stquan"
        Me.Stquan.OptionsColumn.AllowEdit = False
        Me.Stquan.OptionsColumn.AllowFocus = False
        Me.Stquan.OptionsFilter.AllowAutoFilter = False
        Me.Stquan.OptionsFilter.AllowFilter = False
        Me.Stquan.Visible = True
        Me.Stquan.VisibleIndex = 4
        Me.Stquan.Width = 74
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Cutquan
        '
        Me.Cutquan.Caption = "จำนวนตัดสต็อก"
        Me.Cutquan.DisplayFormat.FormatString = "d"
        Me.Cutquan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Cutquan.FieldName = "Cutquan"
        Me.Cutquan.Name = "Cutquan"
        Me.Cutquan.OptionsColumn.AllowEdit = False
        Me.Cutquan.OptionsColumn.AllowFocus = False
        Me.Cutquan.OptionsFilter.AllowAutoFilter = False
        Me.Cutquan.OptionsFilter.AllowFilter = False
        '
        'Stcost
        '
        Me.Stcost.Caption = "ราคาทุน/@"
        Me.Stcost.ColumnEdit = Me.RepositoryItemCalcEdit17
        Me.Stcost.FieldName = "Stcost"
        Me.Stcost.Name = "Stcost"
        Me.Stcost.OptionsColumn.AllowEdit = False
        Me.Stcost.OptionsColumn.AllowFocus = False
        Me.Stcost.OptionsFilter.AllowAutoFilter = False
        Me.Stcost.OptionsFilter.AllowFilter = False
        '
        'RepositoryItemCalcEdit17
        '
        Me.RepositoryItemCalcEdit17.AutoHeight = False
        Me.RepositoryItemCalcEdit17.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit17.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit17.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit17.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit17.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit17.Name = "RepositoryItemCalcEdit17"
        '
        'Stpricetype
        '
        Me.Stpricetype.Caption = "ชนิดราคา"
        Me.Stpricetype.FieldName = "Stpricetype"
        Me.Stpricetype.Name = "Stpricetype"
        Me.Stpricetype.OptionsColumn.AllowEdit = False
        Me.Stpricetype.OptionsColumn.AllowFocus = False
        Me.Stpricetype.OptionsFilter.AllowAutoFilter = False
        Me.Stpricetype.OptionsFilter.AllowFilter = False
        Me.Stpricetype.Visible = True
        Me.Stpricetype.VisibleIndex = 3
        Me.Stpricetype.Width = 70
        '
        'Stprice
        '
        Me.Stprice.Caption = "ราคา/@"
        Me.Stprice.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Stprice.DisplayFormat.FormatString = "n2"
        Me.Stprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Stprice.FieldName = "Stprice"
        Me.Stprice.Name = "Stprice"
        Me.Stprice.OptionsColumn.AllowEdit = False
        Me.Stprice.OptionsColumn.AllowFocus = False
        Me.Stprice.OptionsFilter.AllowAutoFilter = False
        Me.Stprice.OptionsFilter.AllowFilter = False
        Me.Stprice.Visible = True
        Me.Stprice.VisibleIndex = 5
        Me.Stprice.Width = 107
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'Sumstcost
        '
        Me.Sumstcost.Caption = "รวมทุน"
        Me.Sumstcost.ColumnEdit = Me.RepositoryItemCalcEdit21
        Me.Sumstcost.FieldName = "Sumstcost"
        Me.Sumstcost.Name = "Sumstcost"
        Me.Sumstcost.OptionsColumn.AllowEdit = False
        Me.Sumstcost.OptionsColumn.AllowFocus = False
        Me.Sumstcost.OptionsFilter.AllowAutoFilter = False
        Me.Sumstcost.OptionsFilter.AllowFilter = False
        Me.Sumstcost.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        '
        'RepositoryItemCalcEdit21
        '
        Me.RepositoryItemCalcEdit21.AutoHeight = False
        Me.RepositoryItemCalcEdit21.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit21.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit21.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit21.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit21.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit21.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit21.Name = "RepositoryItemCalcEdit21"
        '
        'Sumstprice
        '
        Me.Sumstprice.Caption = "รวมเงิน"
        Me.Sumstprice.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Sumstprice.DisplayFormat.FormatString = "n2"
        Me.Sumstprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Sumstprice.FieldName = "Sumstprice"
        Me.Sumstprice.Name = "Sumstprice"
        Me.Sumstprice.OptionsColumn.AllowEdit = False
        Me.Sumstprice.OptionsColumn.AllowFocus = False
        Me.Sumstprice.OptionsFilter.AllowAutoFilter = False
        Me.Sumstprice.OptionsFilter.AllowFilter = False
        Me.Sumstprice.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Sumstprice.Visible = True
        Me.Sumstprice.VisibleIndex = 6
        Me.Sumstprice.Width = 109
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Incomecode
        '
        Me.Incomecode.Caption = "รหัสรายได้"
        Me.Incomecode.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.Incomecode.FieldName = "Incomecode"
        Me.Incomecode.Name = "Incomecode"
        Me.Incomecode.OptionsColumn.AllowEdit = False
        Me.Incomecode.OptionsColumn.AllowFocus = False
        Me.Incomecode.OptionsFilter.AllowAutoFilter = False
        Me.Incomecode.OptionsFilter.AllowFilter = False
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'Saleday
        '
        Me.Saleday.Caption = "วันที่"
        Me.Saleday.FieldName = "Saleday"
        Me.Saleday.Name = "Saleday"
        '
        'RepositoryItemCalcEdit18
        '
        Me.RepositoryItemCalcEdit18.AutoHeight = False
        Me.RepositoryItemCalcEdit18.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit18.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit18.Name = "RepositoryItemCalcEdit18"
        '
        'RepositoryItemCalcEdit19
        '
        Me.RepositoryItemCalcEdit19.AutoHeight = False
        Me.RepositoryItemCalcEdit19.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit19.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit19.Name = "RepositoryItemCalcEdit19"
        '
        'RepositoryItemCalcEdit20
        '
        Me.RepositoryItemCalcEdit20.AutoHeight = False
        Me.RepositoryItemCalcEdit20.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit20.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit20.Name = "RepositoryItemCalcEdit20"
        '
        'RepositoryItemButtonEdit9
        '
        Me.RepositoryItemButtonEdit9.AutoHeight = False
        Me.RepositoryItemButtonEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit9.Name = "RepositoryItemButtonEdit9"
        '
        'RepositoryItemComboBox14
        '
        Me.RepositoryItemComboBox14.AutoHeight = False
        Me.RepositoryItemComboBox14.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox14.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox14.Name = "RepositoryItemComboBox14"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.AutoHeight = False
        Me.RepositoryItemTextEdit4.DisplayFormat.FormatString = "99/99/9999"
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemComboBox13
        '
        Me.RepositoryItemComboBox13.AutoHeight = False
        Me.RepositoryItemComboBox13.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox13.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่น ๆ"})
        Me.RepositoryItemComboBox13.Name = "RepositoryItemComboBox13"
        '
        'RepositoryItemButtonEdit8
        '
        Me.RepositoryItemButtonEdit8.AutoHeight = False
        Me.RepositoryItemButtonEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit8.Name = "RepositoryItemButtonEdit8"
        '
        'RepositoryItemComboBox12
        '
        Me.RepositoryItemComboBox12.AutoHeight = False
        Me.RepositoryItemComboBox12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox12.Items.AddRange(New Object() {"1 = เงินจอง (Reservation)", "2 = เงินประกัน (Chk In)", "3 = เงินคงค้าง (Chk Out)"})
        Me.RepositoryItemComboBox12.Name = "RepositoryItemComboBox12"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label76.Location = New System.Drawing.Point(16, 13)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(83, 13)
        Me.Label76.TabIndex = 266
        Me.Label76.Text = "เลือกรหัสห้องพัก"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboRoomcodest
        '
        Me.ComboRoomcodest.FormattingEnabled = True
        Me.ComboRoomcodest.Location = New System.Drawing.Point(105, 9)
        Me.ComboRoomcodest.Name = "ComboRoomcodest"
        Me.ComboRoomcodest.Size = New System.Drawing.Size(140, 21)
        Me.ComboRoomcodest.TabIndex = 0
        '
        'Frm_sale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_sale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการขายห้องพัก"
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtTotalremain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreducepercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalstamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalrsv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaldiposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalroomamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalsaleamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtServicechartmoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtServicechartpercent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalnight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridControlRecvPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRecvPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRecvDiposit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRecvDiposit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.GridControlGuest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewGuest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.TxtSaleday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSaleday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStitem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSumstcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCutquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStcut.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtSumstprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
