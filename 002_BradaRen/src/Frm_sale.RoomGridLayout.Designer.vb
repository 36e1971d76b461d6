Partial Class Frm_sale
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_sale))
        '
        'GridViewRoom
        '
        Me.GridViewRoom.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewRoom.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoom.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRoom.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRoom.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRoom.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoom.Appearance.Row.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.Row.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewRoom.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRoom.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewRoom.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewRoom.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRoom.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewRoom.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Roomcode, Me.Roomtypecode, Me.Roomtypedes, Me.Roompricetype, Me.ABF, Me.Roomprice, Me.Roombfprice, Me.Price, Me.Night, Me.Roomamount, Me.Stamount, Me.Stcostamount, Me.Saleamount, Me.Roomcost, Me.Bfcost, Me.Totalpax})
        Me.GridViewRoom.GridControl = Me.GridControlRoom
        Me.GridViewRoom.Name = "GridViewRoom"
        Me.GridViewRoom.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRoom.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRoom.OptionsCustomization.AllowGroup = False
        Me.GridViewRoom.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewRoom.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRoom.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRoom.OptionsView.ShowGroupPanel = False
        Me.GridViewRoom.OptionsView.ShowIndicator = False
        Me.GridViewRoom.PaintStyleName = "Office2003"
        '
        'Roomcode
        '
        Me.Roomcode.Caption = "รหัสห้อง"
        Me.Roomcode.ColumnEdit = Me.RepositoryItemButtonEdit7
        Me.Roomcode.FieldName = "Roomcode"
        Me.Roomcode.Name = "Roomcode"
        Me.Roomcode.OptionsFilter.AllowAutoFilter = False
        Me.Roomcode.OptionsFilter.AllowFilter = False
        Me.Roomcode.Visible = True
        Me.Roomcode.VisibleIndex = 0
        Me.Roomcode.Width = 92
        '
        'RepositoryItemButtonEdit7
        '
        Me.RepositoryItemButtonEdit7.AutoHeight = False
        Me.RepositoryItemButtonEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit7.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit7.Name = "RepositoryItemButtonEdit7"
        '
        'Roomtypecode
        '
        Me.Roomtypecode.Caption = "รหัสประเภทห้องพัก"
        Me.Roomtypecode.FieldName = "Roomtypecode"
        Me.Roomtypecode.Name = "Roomtypecode"
        Me.Roomtypecode.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypecode.OptionsFilter.AllowFilter = False
        Me.Roomtypecode.Width = 102
        '
        'Roomtypedes
        '
        Me.Roomtypedes.Caption = "รายละเอียด"
        Me.Roomtypedes.FieldName = "Roomtypedes"
        Me.Roomtypedes.Name = "Roomtypedes"
        Me.Roomtypedes.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypedes.OptionsFilter.AllowFilter = False
        Me.Roomtypedes.Visible = True
        Me.Roomtypedes.VisibleIndex = 1
        Me.Roomtypedes.Width = 191
        '
        'Roompricetype
        '
        Me.Roompricetype.Caption = "ราคาที่ใช้"
        Me.Roompricetype.ColumnEdit = Me.RepositoryItemComboBox2
        Me.Roompricetype.FieldName = "Roompricetype"
        Me.Roompricetype.Name = "Roompricetype"
        Me.Roompricetype.OptionsFilter.AllowAutoFilter = False
        Me.Roompricetype.OptionsFilter.AllowFilter = False
        Me.Roompricetype.Visible = True
        Me.Roompricetype.VisibleIndex = 3
        Me.Roompricetype.Width = 52
        '
        'RepositoryItemComboBox2
        '
        Me.RepositoryItemComboBox2.AutoHeight = False
        Me.RepositoryItemComboBox2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox2.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.RepositoryItemComboBox2.Name = "RepositoryItemComboBox2"
        '
        'ABF
        '
        Me.ABF.Caption = "ABF"
        Me.ABF.ColumnEdit = Me.RepositoryItemComboBox5
        Me.ABF.FieldName = "ABF"
        Me.ABF.Name = "ABF"
        Me.ABF.OptionsFilter.AllowAutoFilter = False
        Me.ABF.OptionsFilter.AllowFilter = False
        Me.ABF.Visible = True
        Me.ABF.VisibleIndex = 4
        Me.ABF.Width = 46
        '
        'RepositoryItemComboBox5
        '
        Me.RepositoryItemComboBox5.AutoHeight = False
        Me.RepositoryItemComboBox5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox5.Items.AddRange(New Object() {"N", "Y"})
        Me.RepositoryItemComboBox5.Name = "RepositoryItemComboBox5"
        '
        'Roomprice
        '
        Me.Roomprice.Caption = "ราคาห้อง"
        Me.Roomprice.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Roomprice.DisplayFormat.FormatString = "n2"
        Me.Roomprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Roomprice.FieldName = "Roomprice"
        Me.Roomprice.Name = "Roomprice"
        Me.Roomprice.OptionsFilter.AllowAutoFilter = False
        Me.Roomprice.OptionsFilter.AllowFilter = False
        Me.Roomprice.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Roomprice.Width = 53
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Roombfprice
        '
        Me.Roombfprice.Caption = "ราคาอาหารเช้า"
        Me.Roombfprice.ColumnEdit = Me.RepositoryItemCalcEdit8
        Me.Roombfprice.DisplayFormat.FormatString = "n2"
        Me.Roombfprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Roombfprice.FieldName = "Roombfprice"
        Me.Roombfprice.Name = "Roombfprice"
        Me.Roombfprice.OptionsFilter.AllowAutoFilter = False
        Me.Roombfprice.OptionsFilter.AllowFilter = False
        Me.Roombfprice.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Roombfprice.Width = 62
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'Price
        '
        Me.Price.Caption = "ราคา/@"
        Me.Price.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.Price.DisplayFormat.FormatString = "n2"
        Me.Price.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Price.FieldName = "Price"
        Me.Price.Name = "Price"
        Me.Price.OptionsFilter.AllowAutoFilter = False
        Me.Price.OptionsFilter.AllowFilter = False
        Me.Price.Visible = True
        Me.Price.VisibleIndex = 5
        Me.Price.Width = 70
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'Night
        '
        Me.Night.Caption = "จำนวนคืน"
        Me.Night.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.Night.DisplayFormat.FormatString = "n2"
        Me.Night.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Night.FieldName = "Night"
        Me.Night.Name = "Night"
        Me.Night.OptionsFilter.AllowAutoFilter = False
        Me.Night.OptionsFilter.AllowFilter = False
        Me.Night.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Night.Width = 54
        '
        'RepositoryItemCalcEdit10
        '
        Me.RepositoryItemCalcEdit10.AutoHeight = False
        Me.RepositoryItemCalcEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.Name = "RepositoryItemCalcEdit10"
        '
        'Roomamount
        '
        Me.Roomamount.Caption = "ค่าห้องพัก"
        Me.Roomamount.ColumnEdit = Me.RepositoryItemCalcEdit11
        Me.Roomamount.DisplayFormat.FormatString = "n2"
        Me.Roomamount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Roomamount.FieldName = "Roomamount"
        Me.Roomamount.Name = "Roomamount"
        Me.Roomamount.OptionsFilter.AllowAutoFilter = False
        Me.Roomamount.OptionsFilter.AllowFilter = False
        Me.Roomamount.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Roomamount.Visible = True
        Me.Roomamount.VisibleIndex = 6
        Me.Roomamount.Width = 79
        '
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'Stamount
        '
        Me.Stamount.Caption = "ค่าสินค้า/บริการ"
        Me.Stamount.ColumnEdit = Me.RepositoryItemCalcEdit12
        Me.Stamount.FieldName = "Stamount"
        Me.Stamount.Name = "Stamount"
        Me.Stamount.OptionsFilter.AllowAutoFilter = False
        Me.Stamount.OptionsFilter.AllowFilter = False
        Me.Stamount.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Stamount.Visible = True
        Me.Stamount.VisibleIndex = 7
        Me.Stamount.Width = 85
        '
        'RepositoryItemCalcEdit12
        '
        Me.RepositoryItemCalcEdit12.AutoHeight = False
        Me.RepositoryItemCalcEdit12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.Name = "RepositoryItemCalcEdit12"
        '
        'Stcostamount
        '
        Me.Stcostamount.Caption = "รวมต้นทุนสินค้า"
        Me.Stcostamount.ColumnEdit = Me.RepositoryItemCalcEdit13
        Me.Stcostamount.FieldName = "Stcostamount"
        Me.Stcostamount.Name = "Stcostamount"
        Me.Stcostamount.OptionsFilter.AllowAutoFilter = False
        Me.Stcostamount.OptionsFilter.AllowFilter = False
        Me.Stcostamount.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        '
        'RepositoryItemCalcEdit13
        '
        Me.RepositoryItemCalcEdit13.AutoHeight = False
        Me.RepositoryItemCalcEdit13.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit13.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.Name = "RepositoryItemCalcEdit13"
        '
        'Saleamount
        '
        Me.Saleamount.Caption = "รวมเงิน"
        Me.Saleamount.ColumnEdit = Me.RepositoryItemCalcEdit14
        Me.Saleamount.DisplayFormat.FormatString = "n2"
        Me.Saleamount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Saleamount.FieldName = "Saleamount"
        Me.Saleamount.Name = "Saleamount"
        Me.Saleamount.OptionsFilter.AllowAutoFilter = False
        Me.Saleamount.OptionsFilter.AllowFilter = False
        Me.Saleamount.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Saleamount.Visible = True
        Me.Saleamount.VisibleIndex = 8
        Me.Saleamount.Width = 81
        '
        'RepositoryItemCalcEdit14
        '
        Me.RepositoryItemCalcEdit14.AutoHeight = False
        Me.RepositoryItemCalcEdit14.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit14.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit14.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit14.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit14.Name = "RepositoryItemCalcEdit14"
        '
        'Roomcost
        '
        Me.Roomcost.Caption = "Costห้อง/@"
        Me.Roomcost.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Roomcost.DisplayFormat.FormatString = "n2"
        Me.Roomcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Roomcost.FieldName = "Roomcost"
        Me.Roomcost.Name = "Roomcost"
        Me.Roomcost.OptionsFilter.AllowAutoFilter = False
        Me.Roomcost.OptionsFilter.AllowFilter = False
        Me.Roomcost.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Roomcost.Width = 64
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Bfcost
        '
        Me.Bfcost.Caption = "Costอาหาร/@"
        Me.Bfcost.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.Bfcost.DisplayFormat.FormatString = "n2"
        Me.Bfcost.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Bfcost.FieldName = "Bfcost"
        Me.Bfcost.Name = "Bfcost"
        Me.Bfcost.OptionsFilter.AllowAutoFilter = False
        Me.Bfcost.OptionsFilter.AllowFilter = False
        Me.Bfcost.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Bfcost.Width = 71
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'Totalpax
        '
        Me.Totalpax.Caption = "จน.ผู้เข้าพัก"
        Me.Totalpax.ColumnEdit = Me.RepositoryItemCalcEdit15
        Me.Totalpax.FieldName = "Totalpax"
        Me.Totalpax.Name = "Totalpax"
        Me.Totalpax.OptionsFilter.AllowAutoFilter = False
        Me.Totalpax.OptionsFilter.AllowFilter = False
        Me.Totalpax.Visible = True
        Me.Totalpax.VisibleIndex = 2
        Me.Totalpax.Width = 62
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(92, 226)
        Me.TxtComments.MaxLength = 100
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(480, 20)
        Me.TxtComments.TabIndex = 24
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(15, 230)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(52, 13)
        Me.Label17.TabIndex = 138
        Me.Label17.Text = "หมายเหตุ"
        '
        'ComboArpricetype
        '
        Me.ComboArpricetype.FormattingEnabled = True
        Me.ComboArpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboArpricetype.Location = New System.Drawing.Point(632, 225)
        Me.ComboArpricetype.Name = "ComboArpricetype"
        Me.ComboArpricetype.Size = New System.Drawing.Size(192, 21)
        Me.ComboArpricetype.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(573, 228)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 130
        Me.Label13.Text = "ราคาที่ใช้"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(587, 204)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "E-Mail"
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(400, 177)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(424, 20)
        Me.TxtAraddr2.TabIndex = 20
        '
        'BtnSeekSale
        '
        Me.BtnSeekSale.Image = CType(resources.GetObject("BtnSeekSale.Image"), System.Drawing.Image)
        Me.BtnSeekSale.Location = New System.Drawing.Point(239, 32)
        Me.BtnSeekSale.Name = "BtnSeekSale"
        Me.BtnSeekSale.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekSale.TabIndex = 115
        Me.BtnSeekSale.TabStop = False
        Me.BtnSeekSale.UseVisualStyleBackColor = True
        '
        'TxtSalecode
        '
        Me.TxtSalecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSalecode.Location = New System.Drawing.Point(92, 33)
        Me.TxtSalecode.MaxLength = 15
        Me.TxtSalecode.Name = "TxtSalecode"
        Me.TxtSalecode.Size = New System.Drawing.Size(144, 20)
        Me.TxtSalecode.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 13)
        Me.Label7.TabIndex = 114
        Me.Label7.Text = "รหัสผู้ขาย"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(92, 177)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(300, 20)
        Me.TxtAraddr1.TabIndex = 19
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 180)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtArcode
        '
        Me.TxtArcode.Location = New System.Drawing.Point(400, 129)
        Me.TxtArcode.MaxLength = 15
        Me.TxtArcode.Name = "TxtArcode"
        Me.TxtArcode.Size = New System.Drawing.Size(124, 20)
        Me.TxtArcode.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(297, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "วันที่บันทึก"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(400, 154)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(424, 20)
        Me.TxtArname.TabIndex = 18
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(239, 8)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 110
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(323, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "ชื่อ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSeekDoc
        '
        Me.BtnSeekDoc.Image = CType(resources.GetObject("BtnSeekDoc.Image"), System.Drawing.Image)
        Me.BtnSeekDoc.Location = New System.Drawing.Point(268, 8)
        Me.BtnSeekDoc.Name = "BtnSeekDoc"
        Me.BtnSeekDoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekDoc.TabIndex = 106
        Me.BtnSeekDoc.TabStop = False
        Me.BtnSeekDoc.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "Folio No."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "คำนำหน้าชื่อ"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(92, 9)
        Me.TxtDocno.MaxLength = 15
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(144, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(92, 154)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(144, 20)
        Me.TxtArtitle.TabIndex = 17
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label39.Location = New System.Drawing.Point(622, 485)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(96, 13)
        Me.Label39.TabIndex = 291
        Me.Label39.Text = "ค้างชำระ/ชำระเกิน"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.BtnRemoveItemremain)
        Me.TabPage2.Controls.Add(Me.BtnAddItemremain)
        Me.TabPage2.Controls.Add(Me.GridControlRecvPay)
        Me.TabPage2.Controls.Add(Me.BtnRemoveItemDiposit)
        Me.TabPage2.Controls.Add(Me.BtnAddItemDiposit)
        Me.TabPage2.Controls.Add(Me.GridControlRecvDiposit)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "  รายละเอียดการชำระเงิน   "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelTotalremain)
        Me.GroupBox1.Controls.Add(Me.Label79)
        Me.GroupBox1.Controls.Add(Me.LabelTotalpay)
        Me.GroupBox1.Controls.Add(Me.Label77)
        Me.GroupBox1.Controls.Add(Me.LabelTotaldiposit)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.LabelTotalrsv)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Controls.Add(Me.LabelTotalall)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Location = New System.Drawing.Point(85, 467)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(741, 39)
        Me.GroupBox1.TabIndex = 157
        Me.GroupBox1.TabStop = False
        '
        'LabelTotalremain
        '
        Me.LabelTotalremain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTotalremain.ForeColor = System.Drawing.Color.Red
        Me.LabelTotalremain.Location = New System.Drawing.Point(674, 16)
        Me.LabelTotalremain.Name = "LabelTotalremain"
        Me.LabelTotalremain.Size = New System.Drawing.Size(61, 13)
        Me.LabelTotalremain.TabIndex = 280
        Me.LabelTotalremain.Text = "99,999,999.99"
        Me.LabelTotalremain.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label79.Location = New System.Drawing.Point(570, 16)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(98, 13)
        Me.Label79.TabIndex = 279
        Me.Label79.Text = "ค้างชำระ/ชำระเกิน"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTotalpay
        '
        Me.LabelTotalpay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTotalpay.ForeColor = System.Drawing.Color.Red
        Me.LabelTotalpay.Location = New System.Drawing.Point(494, 16)
        Me.LabelTotalpay.Name = "LabelTotalpay"
        Me.LabelTotalpay.Size = New System.Drawing.Size(61, 13)
        Me.LabelTotalpay.TabIndex = 278
        Me.LabelTotalpay.Text = "99,999,999.99"
        Me.LabelTotalpay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label77.Location = New System.Drawing.Point(427, 16)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(61, 13)
        Me.Label77.TabIndex = 277
        Me.Label77.Text = "รวมชำระ"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTotaldiposit
        '
        Me.LabelTotaldiposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTotaldiposit.ForeColor = System.Drawing.Color.Red
        Me.LabelTotaldiposit.Location = New System.Drawing.Point(349, 16)
        Me.LabelTotaldiposit.Name = "LabelTotaldiposit"
        Me.LabelTotaldiposit.Size = New System.Drawing.Size(61, 13)
        Me.LabelTotaldiposit.TabIndex = 276
        Me.LabelTotaldiposit.Text = "99,999,999.99"
        Me.LabelTotaldiposit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label74.Location = New System.Drawing.Point(282, 16)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(61, 13)
        Me.Label74.TabIndex = 275
        Me.Label74.Text = "เงินประกัน"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTotalrsv
        '
        Me.LabelTotalrsv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTotalrsv.ForeColor = System.Drawing.Color.Red
        Me.LabelTotalrsv.Location = New System.Drawing.Point(205, 16)
        Me.LabelTotalrsv.Name = "LabelTotalrsv"
        Me.LabelTotalrsv.Size = New System.Drawing.Size(61, 13)
        Me.LabelTotalrsv.TabIndex = 274
        Me.LabelTotalrsv.Text = "99,999,999.99"
        Me.LabelTotalrsv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label72.Location = New System.Drawing.Point(152, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(47, 13)
        Me.Label72.TabIndex = 273
        Me.Label72.Text = "เงินจอง"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTotalall
        '
        Me.LabelTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelTotalall.ForeColor = System.Drawing.Color.Red
        Me.LabelTotalall.Location = New System.Drawing.Point(73, 16)
        Me.LabelTotalall.Name = "LabelTotalall"
        Me.LabelTotalall.Size = New System.Drawing.Size(61, 13)
        Me.LabelTotalall.TabIndex = 272
        Me.LabelTotalall.Text = "99,999,999.99"
        Me.LabelTotalall.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 16)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(61, 13)
        Me.Label70.TabIndex = 271
        Me.Label70.Text = "รวมทั้งสิ้น"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label41.Location = New System.Drawing.Point(12, 262)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(87, 13)
        Me.Label41.TabIndex = 155
        Me.Label41.Text = "รับชำระเงินทั้งสิ้น"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 13)
        Me.Label5.TabIndex = 154
        Me.Label5.Text = "รับชำระเงินประกัน"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnRemoveItemremain
        '
        Me.BtnRemoveItemremain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItemremain.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItemremain.Location = New System.Drawing.Point(40, 469)
        Me.BtnRemoveItemremain.Name = "BtnRemoveItemremain"
        Me.BtnRemoveItemremain.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItemremain.TabIndex = 153
        Me.BtnRemoveItemremain.TabStop = False
        Me.BtnRemoveItemremain.Text = "-"
        Me.BtnRemoveItemremain.UseVisualStyleBackColor = True
        '
        'BtnAddItemremain
        '
        Me.BtnAddItemremain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItemremain.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItemremain.Location = New System.Drawing.Point(7, 469)
        Me.BtnAddItemremain.Name = "BtnAddItemremain"
        Me.BtnAddItemremain.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItemremain.TabIndex = 152
        Me.BtnAddItemremain.TabStop = False
        Me.BtnAddItemremain.Text = "+"
        Me.BtnAddItemremain.UseVisualStyleBackColor = True
        '
        'GridControlRecvPay
        '
        '
        'GridControlRecvPay.EmbeddedNavigator
        '
        Me.GridControlRecvPay.EmbeddedNavigator.Name = ""
        Me.GridControlRecvPay.Location = New System.Drawing.Point(8, 280)
        Me.GridControlRecvPay.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRecvPay.MainView = Me.GridViewRecvPay
        Me.GridControlRecvPay.Name = "GridControlRecvPay"
        Me.GridControlRecvPay.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox7, Me.RepositoryItemButtonEdit1, Me.RepositoryItemComboBox6, Me.RepositoryItemCalcEdit4})
        Me.GridControlRecvPay.Size = New System.Drawing.Size(818, 184)
        Me.GridControlRecvPay.TabIndex = 1
        Me.GridControlRecvPay.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRecvPay})
        '
        'GridViewRecvPay
        '
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewRecvPay.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewRecvPay.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvPay.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRecvPay.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRecvPay.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewRecvPay.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewRecvPay.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewRecvPay.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRecvPay.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewRecvPay.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRecvPay.Appearance.GroupRow.Options.UseBackColor = True
    End Sub

End Class
