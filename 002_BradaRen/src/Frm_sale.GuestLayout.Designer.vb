Partial Class Frm_sale
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_sale))
        '
        'Label45
        '
        Me.Label45.Size = New System.Drawing.Size(96, 13)
        Me.Label45.TabIndex = 210
        Me.Label45.Text = "เลขที่บัตรประชาชน"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtIDCard
        '
        Me.TxtIDCard.Location = New System.Drawing.Point(637, 113)
        Me.TxtIDCard.MaxLength = 20
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(188, 20)
        Me.TxtIDCard.TabIndex = 11
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.Location = New System.Drawing.Point(13, 116)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(76, 13)
        Me.Label46.TabIndex = 209
        Me.Label46.Text = "รหัสสัญชาติ"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNationcode
        '
        Me.TxtNationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtNationcode.Location = New System.Drawing.Point(113, 113)
        Me.TxtNationcode.MaxLength = 15
        Me.TxtNationcode.Name = "TxtNationcode"
        Me.TxtNationcode.Size = New System.Drawing.Size(130, 20)
        Me.TxtNationcode.TabIndex = 9
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.Location = New System.Drawing.Point(282, 118)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(65, 13)
        Me.Label47.TabIndex = 207
        Me.Label47.Text = "รหัสอาชีพ"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOcccode
        '
        Me.TxtOcccode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOcccode.Location = New System.Drawing.Point(353, 113)
        Me.TxtOcccode.MaxLength = 15
        Me.TxtOcccode.Name = "TxtOcccode"
        Me.TxtOcccode.Size = New System.Drawing.Size(140, 20)
        Me.TxtOcccode.TabIndex = 10
        '
        'TxtGuestemail
        '
        Me.TxtGuestemail.Location = New System.Drawing.Point(537, 87)
        Me.TxtGuestemail.MaxLength = 100
        Me.TxtGuestemail.Name = "TxtGuestemail"
        Me.TxtGuestemail.Size = New System.Drawing.Size(288, 20)
        Me.TxtGuestemail.TabIndex = 8
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label56.Location = New System.Drawing.Point(495, 90)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(36, 13)
        Me.Label56.TabIndex = 197
        Me.Label56.Text = "E-Mail"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtGuestaddr2
        '
        Me.TxtGuestaddr2.Location = New System.Drawing.Point(425, 61)
        Me.TxtGuestaddr2.MaxLength = 100
        Me.TxtGuestaddr2.Name = "TxtGuestaddr2"
        Me.TxtGuestaddr2.Size = New System.Drawing.Size(400, 20)
        Me.TxtGuestaddr2.TabIndex = 5
        '
        'TxtGuestaddr1
        '
        Me.TxtGuestaddr1.Location = New System.Drawing.Point(113, 61)
        Me.TxtGuestaddr1.MaxLength = 100
        Me.TxtGuestaddr1.Name = "TxtGuestaddr1"
        Me.TxtGuestaddr1.Size = New System.Drawing.Size(306, 20)
        Me.TxtGuestaddr1.TabIndex = 4
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label59.Location = New System.Drawing.Point(13, 64)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 13)
        Me.Label59.TabIndex = 192
        Me.Label59.Text = "ที่อยู่ที่ติดต่อได้"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtGuestname
        '
        Me.TxtGuestname.Location = New System.Drawing.Point(537, 35)
        Me.TxtGuestname.MaxLength = 100
        Me.TxtGuestname.Name = "TxtGuestname"
        Me.TxtGuestname.Size = New System.Drawing.Size(288, 20)
        Me.TxtGuestname.TabIndex = 3
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label62.Location = New System.Drawing.Point(499, 39)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 13)
        Me.Label62.TabIndex = 188
        Me.Label62.Text = "ชื่อ"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSeekItemAr
        '
        Me.BtnSeekItemAr.Image = CType(resources.GetObject("BtnSeekItemAr.Image"), System.Drawing.Image)
        Me.BtnSeekItemAr.Location = New System.Drawing.Point(249, 33)
        Me.BtnSeekItemAr.Name = "BtnSeekItemAr"
        Me.BtnSeekItemAr.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekItemAr.TabIndex = 2
        Me.BtnSeekItemAr.TabStop = False
        Me.BtnSeekItemAr.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label63.Location = New System.Drawing.Point(13, 39)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(64, 13)
        Me.Label63.TabIndex = 186
        Me.Label63.Text = "รหัสผู้เข้าพัก"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label64.Location = New System.Drawing.Point(282, 39)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(65, 13)
        Me.Label64.TabIndex = 187
        Me.Label64.Text = "คำนำหน้าชื่อ"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtGuestcode
        '
        Me.TxtGuestcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtGuestcode.Location = New System.Drawing.Point(113, 35)
        Me.TxtGuestcode.MaxLength = 15
        Me.TxtGuestcode.Name = "TxtGuestcode"
        Me.TxtGuestcode.Size = New System.Drawing.Size(130, 20)
        Me.TxtGuestcode.TabIndex = 1
        '
        'TxtGuesttitle
        '
        Me.TxtGuesttitle.Location = New System.Drawing.Point(353, 35)
        Me.TxtGuesttitle.MaxLength = 30
        Me.TxtGuesttitle.Name = "TxtGuesttitle"
        Me.TxtGuesttitle.Size = New System.Drawing.Size(140, 20)
        Me.TxtGuesttitle.TabIndex = 2
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label43.Location = New System.Drawing.Point(13, 12)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(83, 13)
        Me.Label43.TabIndex = 161
        Me.Label43.Text = "เลือกรหัสห้องพัก"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboRoomcodeGuest
        '
        Me.ComboRoomcodeGuest.FormattingEnabled = True
        Me.ComboRoomcodeGuest.Location = New System.Drawing.Point(113, 8)
        Me.ComboRoomcodeGuest.Name = "ComboRoomcodeGuest"
        Me.ComboRoomcodeGuest.Size = New System.Drawing.Size(130, 21)
        Me.ComboRoomcodeGuest.TabIndex = 0
        '
        'BtnRemoveGuest
        '
        Me.BtnRemoveGuest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveGuest.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveGuest.Location = New System.Drawing.Point(8, 480)
        Me.BtnRemoveGuest.Name = "BtnRemoveGuest"
        Me.BtnRemoveGuest.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveGuest.TabIndex = 153
        Me.BtnRemoveGuest.TabStop = False
        Me.BtnRemoveGuest.Text = "-"
        Me.BtnRemoveGuest.UseVisualStyleBackColor = True
        '
        'GridControlGuest.EmbeddedNavigator
        '
        Me.GridControlGuest.EmbeddedNavigator.Name = ""
        Me.GridControlGuest.Location = New System.Drawing.Point(9, 269)
        Me.GridControlGuest.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlGuest.MainView = Me.GridViewGuest
        Me.GridControlGuest.Name = "GridControlGuest"
        Me.GridControlGuest.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox10, Me.RepositoryItemButtonEdit6, Me.RepositoryItemComboBox9})
        Me.GridControlGuest.Size = New System.Drawing.Size(818, 203)
        Me.GridControlGuest.TabIndex = 22
        Me.GridControlGuest.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewGuest})
        '
        'GridViewGuest
        '
        Me.GridViewGuest.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewGuest.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewGuest.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewGuest.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewGuest.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewGuest.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewGuest.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewGuest.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewGuest.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewGuest.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewGuest.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewGuest.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewGuest.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewGuest.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewGuest.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewGuest.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewGuest.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewGuest.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewGuest.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewGuest.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewGuest.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewGuest.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewGuest.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewGuest.Appearance.Row.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.Row.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewGuest.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewGuest.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewGuest.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewGuest.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewGuest.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewGuest.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GuestRoomcode, Me.Guestitem, Me.Guestcode, Me.Guesttitle, Me.Guestname, Me.Guestaddr1, Me.Guestaddr2, Me.Guestfax, Me.Guesttel, Me.Guestemail, Me.Nationcode, Me.Occcode, Me.IDCard, Me.PassportNo, Me.VisaNo, Me.Carregno, Me.Guestbirthday, Me.Arr, Me.Dep, Me.Bytrans, Me.Guestcomment})
        Me.GridViewGuest.GridControl = Me.GridControlGuest
        Me.GridViewGuest.Name = "GridViewGuest"
        Me.GridViewGuest.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewGuest.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewGuest.OptionsCustomization.AllowGroup = False
        Me.GridViewGuest.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewGuest.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewGuest.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewGuest.OptionsView.ShowGroupPanel = False
        Me.GridViewGuest.OptionsView.ShowIndicator = False
        Me.GridViewGuest.PaintStyleName = "Office2003"
        '
        'GuestRoomcode
        '
        Me.GuestRoomcode.Caption = "รหัสห้อง"
        Me.GuestRoomcode.FieldName = "Roomcode"
        Me.GuestRoomcode.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.GuestRoomcode.Name = "GuestRoomcode"
        Me.GuestRoomcode.OptionsColumn.AllowEdit = False
        Me.GuestRoomcode.OptionsColumn.AllowFocus = False
        Me.GuestRoomcode.OptionsFilter.AllowAutoFilter = False
        Me.GuestRoomcode.OptionsFilter.AllowFilter = False
        Me.GuestRoomcode.Width = 64
        '
        'Guestitem
        '
        Me.Guestitem.Caption = "ลำดับ"
        Me.Guestitem.FieldName = "Item"
        Me.Guestitem.Name = "Guestitem"
        Me.Guestitem.OptionsColumn.AllowEdit = False
        Me.Guestitem.OptionsColumn.AllowFocus = False
        Me.Guestitem.OptionsFilter.AllowAutoFilter = False
        Me.Guestitem.OptionsFilter.AllowFilter = False
        Me.Guestitem.Width = 85
        '
        'Guestcode
        '
        Me.Guestcode.Caption = "รหัสผู้เข้าพัก"
        Me.Guestcode.FieldName = "Guestcode"
        Me.Guestcode.Name = "Guestcode"
        Me.Guestcode.OptionsColumn.AllowEdit = False
        Me.Guestcode.OptionsColumn.AllowFocus = False
        Me.Guestcode.OptionsFilter.AllowAutoFilter = False
        Me.Guestcode.OptionsFilter.AllowFilter = False
        Me.Guestcode.Visible = True
        Me.Guestcode.VisibleIndex = 0
        Me.Guestcode.Width = 106
        '
        'Guesttitle
        '
        Me.Guesttitle.Caption = "คำนำหน้าชื่อ"
        Me.Guesttitle.FieldName = "Guesttitle"
        Me.Guesttitle.Name = "Guesttitle"
        Me.Guesttitle.OptionsColumn.AllowEdit = False
        Me.Guesttitle.OptionsColumn.AllowFocus = False
        Me.Guesttitle.OptionsFilter.AllowAutoFilter = False
        Me.Guesttitle.OptionsFilter.AllowFilter = False
        Me.Guesttitle.Visible = True
        Me.Guesttitle.VisibleIndex = 1
        Me.Guesttitle.Width = 80
        '
        'Guestname
        '
        Me.Guestname.Caption = "ชื่อ"
        Me.Guestname.FieldName = "Guestname"
        Me.Guestname.Name = "Guestname"
        Me.Guestname.OptionsColumn.AllowEdit = False
        Me.Guestname.OptionsColumn.AllowFocus = False
        Me.Guestname.OptionsFilter.AllowAutoFilter = False
        Me.Guestname.OptionsFilter.AllowFilter = False
        Me.Guestname.Visible = True
        Me.Guestname.VisibleIndex = 2
        Me.Guestname.Width = 181
        '
        'Guestaddr1
        '
        Me.Guestaddr1.Caption = "ที่อยู่"
        Me.Guestaddr1.FieldName = "Guestaddr1"
        Me.Guestaddr1.Name = "Guestaddr1"
        Me.Guestaddr1.OptionsColumn.AllowEdit = False
        Me.Guestaddr1.OptionsColumn.AllowFocus = False
        Me.Guestaddr1.OptionsFilter.AllowAutoFilter = False
        Me.Guestaddr1.OptionsFilter.AllowFilter = False
        Me.Guestaddr1.Width = 80
        '
        'Guestaddr2
        '
        Me.Guestaddr2.Caption = "ที่อยู่2"
        Me.Guestaddr2.FieldName = "Guestaddr2"
        Me.Guestaddr2.Name = "Guestaddr2"
        Me.Guestaddr2.OptionsColumn.AllowEdit = False
        Me.Guestaddr2.OptionsColumn.AllowFocus = False
        Me.Guestaddr2.OptionsFilter.AllowAutoFilter = False
        Me.Guestaddr2.OptionsFilter.AllowFilter = False
        Me.Guestaddr2.Width = 39
        '
        'Guestfax
        '
        Me.Guestfax.Caption = "แฟกซ์"
        Me.Guestfax.FieldName = "Guestfax"
        Me.Guestfax.Name = "Guestfax"
        Me.Guestfax.OptionsColumn.AllowEdit = False
        Me.Guestfax.OptionsColumn.AllowFocus = False
        Me.Guestfax.OptionsFilter.AllowAutoFilter = False
        Me.Guestfax.OptionsFilter.AllowFilter = False
        Me.Guestfax.Width = 29
        '
        'Guesttel
        '
        Me.Guesttel.Caption = "โทรศัพท์"
        Me.Guesttel.FieldName = "Guesttel"
        Me.Guesttel.Name = "Guesttel"
        '
        'Guestemail
        '
        Me.Guestemail.Caption = "E-mail"
        Me.Guestemail.DisplayFormat.FormatString = "n2"
        Me.Guestemail.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Guestemail.FieldName = "Guestemail"
        Me.Guestemail.Name = "Guestemail"
        Me.Guestemail.OptionsColumn.AllowEdit = False
        Me.Guestemail.OptionsColumn.AllowFocus = False
        Me.Guestemail.OptionsFilter.AllowAutoFilter = False
        Me.Guestemail.OptionsFilter.AllowFilter = False
        Me.Guestemail.Width = 34
        '
        'Nationcode
        '
        Me.Nationcode.Caption = "รหัสสัญชาติ"
        Me.Nationcode.FieldName = "Nationcode"
        Me.Nationcode.Name = "Nationcode"
        Me.Nationcode.OptionsColumn.AllowEdit = False
        Me.Nationcode.OptionsColumn.AllowFocus = False
        Me.Nationcode.OptionsFilter.AllowAutoFilter = False
        Me.Nationcode.OptionsFilter.AllowFilter = False
        Me.Nationcode.Visible = True
        Me.Nationcode.VisibleIndex = 3
        Me.Nationcode.Width = 94
        '
        'Occcode
        '
        Me.Occcode.Caption = "รหัสอาชีพ"
        Me.Occcode.FieldName = "Occcode"
        Me.Occcode.Name = "Occcode"
        Me.Occcode.OptionsColumn.AllowEdit = False
        Me.Occcode.OptionsColumn.AllowFocus = False
        Me.Occcode.OptionsFilter.AllowAutoFilter = False
        Me.Occcode.OptionsFilter.AllowFilter = False
        Me.Occcode.Width = 71
        '
        'IDCard
        '
        Me.IDCard.Caption = "เลขที่บัตรประชาชน"
        Me.IDCard.DisplayFormat.FormatString = "d"
        Me.IDCard.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.IDCard.FieldName = "IDCard"
        Me.IDCard.Name = "IDCard"
        Me.IDCard.OptionsColumn.AllowEdit = False
        Me.IDCard.OptionsColumn.AllowFocus = False
        Me.IDCard.OptionsFilter.AllowAutoFilter = False
        Me.IDCard.OptionsFilter.AllowFilter = False
        Me.IDCard.Visible = True
        Me.IDCard.VisibleIndex = 4
        Me.IDCard.Width = 119
        '
        'PassportNo
        '
        Me.PassportNo.Caption = "เลขที่ Passport"
        Me.PassportNo.FieldName = "PassportNo"
        Me.PassportNo.Name = "PassportNo"
        Me.PassportNo.OptionsColumn.AllowEdit = False
        Me.PassportNo.OptionsColumn.AllowFocus = False
        Me.PassportNo.OptionsFilter.AllowAutoFilter = False
        Me.PassportNo.OptionsFilter.AllowFilter = False
        Me.PassportNo.Visible = True
        Me.PassportNo.VisibleIndex = 6
        Me.PassportNo.Width = 118
        '
        'VisaNo
        '
        Me.VisaNo.Caption = "เลขที่ Visa"
        Me.VisaNo.FieldName = "VisaNo"
        Me.VisaNo.Name = "VisaNo"
        Me.VisaNo.OptionsColumn.AllowEdit = False
        Me.VisaNo.OptionsColumn.AllowFocus = False
        Me.VisaNo.OptionsFilter.AllowAutoFilter = False
        Me.VisaNo.OptionsFilter.AllowFilter = False
        Me.VisaNo.Visible = True
        Me.VisaNo.VisibleIndex = 5
        Me.VisaNo.Width = 118
        '
        'Carregno
        '
        Me.Carregno.Caption = "ทะเบียนรถ"
        Me.Carregno.FieldName = "Carregno"
        Me.Carregno.Name = "Carregno"
        Me.Carregno.OptionsColumn.AllowEdit = False
        Me.Carregno.OptionsColumn.AllowFocus = False
        Me.Carregno.OptionsFilter.AllowAutoFilter = False
        Me.Carregno.OptionsFilter.AllowFilter = False
        Me.Carregno.Width = 51
        '
        'Guestbirthday
        '
        Me.Guestbirthday.Caption = "วันเกิด"
        Me.Guestbirthday.FieldName = "Guestbirthday"
        Me.Guestbirthday.Name = "Guestbirthday"
        '
        'Arr
        '
        Me.Arr.Caption = "มาจาก"
        Me.Arr.FieldName = "Arr"
        Me.Arr.Name = "Arr"
        '
        'Dep
        '
        Me.Dep.Caption = "กำลังไป"
        Me.Dep.FieldName = "Dep"
        Me.Dep.Name = "Dep"
        '
        'Bytrans
        '
        Me.Bytrans.Caption = "เดินทางโดย"
        Me.Bytrans.FieldName = "Bytrans"
        Me.Bytrans.Name = "Bytrans"
        '
        'Guestcomment
        '
        Me.Guestcomment.Caption = "หมายเหตุ"
        Me.Guestcomment.FieldName = "Guestcomment"
        Me.Guestcomment.Name = "Guestcomment"
        '
        'RepositoryItemComboBox10
        '
        Me.RepositoryItemComboBox10.AutoHeight = False
        Me.RepositoryItemComboBox10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox10.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่น ๆ"})
        Me.RepositoryItemComboBox10.Name = "RepositoryItemComboBox10"
        '
        'RepositoryItemButtonEdit6
        '
        Me.RepositoryItemButtonEdit6.AutoHeight = False
        Me.RepositoryItemButtonEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit6.Name = "RepositoryItemButtonEdit6"
        '
        'RepositoryItemComboBox9
        '
        Me.RepositoryItemComboBox9.AutoHeight = False
        Me.RepositoryItemComboBox9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox9.Items.AddRange(New Object() {"1 = เงินจอง (Reservation)", "2 = เงินประกัน (Chk In)", "3 = เงินคงค้าง (Chk Out)"})
        Me.RepositoryItemComboBox9.Name = "RepositoryItemComboBox9"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TxtSaleday)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.TxtItem)
        Me.TabPage4.Controls.Add(Me.Label42)
        Me.TabPage4.Controls.Add(Me.ComboCutlocation)
        Me.TabPage4.Controls.Add(Me.TxtStitem)
        Me.TabPage4.Controls.Add(Me.TxtIncomecode)
        Me.TabPage4.Controls.Add(Me.TxtSumstcost)
        Me.TabPage4.Controls.Add(Me.TxtStcost)
        Me.TabPage4.Controls.Add(Me.TxtCutquan)
        Me.TabPage4.Controls.Add(Me.TxtCosttype)
        Me.TabPage4.Controls.Add(Me.TxtCuttype)
        Me.TabPage4.Controls.Add(Me.TxtStcut)
        Me.TabPage4.Controls.Add(Me.TxtSumstprice)
        Me.TabPage4.Controls.Add(Me.Label67)
        Me.TabPage4.Controls.Add(Me.TxtStprice)
        Me.TabPage4.Controls.Add(Me.Label66)
        Me.TabPage4.Controls.Add(Me.ComboStpricetype)
        Me.TabPage4.Controls.Add(Me.Label65)
        Me.TabPage4.Controls.Add(Me.TxtStcount)
        Me.TabPage4.Controls.Add(Me.Label60)
        Me.TabPage4.Controls.Add(Me.Label61)
        Me.TabPage4.Controls.Add(Me.BtnSeekStcount)
        Me.TabPage4.Controls.Add(Me.BtnRemoveSale)
        Me.TabPage4.Controls.Add(Me.TxtStquan)
        Me.TabPage4.Controls.Add(Me.Label53)
        Me.TabPage4.Controls.Add(Me.TxtStdes)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.BtnSeekStcode)
        Me.TabPage4.Controls.Add(Me.TxtStcode)
        Me.TabPage4.Controls.Add(Me.BtnRemoveSaleitem)
        Me.TabPage4.Controls.Add(Me.BtnAddSaleitem)
        Me.TabPage4.Controls.Add(Me.GridControlSt)
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.TabPage4.Controls.Add(Me.ComboRoomcodest)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(834, 514)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " รายละเอียดสินค้าและบริการ "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TxtSaleday
        '
        Me.TxtSaleday.EditValue = New Date(2007, 3, 26, 0, 0, 0, 0)
        Me.TxtSaleday.Location = New System.Drawing.Point(368, 10)
        Me.TxtSaleday.Name = "TxtSaleday"
        Me.TxtSaleday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSaleday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtSaleday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtSaleday.Size = New System.Drawing.Size(124, 20)
        Me.TxtSaleday.TabIndex = 1
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(302, 13)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(28, 13)
        Me.Label71.TabIndex = 337
        Me.Label71.Text = "วันที่"
        '
        'TxtItem
        '
        Me.TxtItem.Location = New System.Drawing.Point(215, 135)
        Me.TxtItem.Name = "TxtItem"
        Me.TxtItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtItem.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtItem.Properties.NullText = "0"
        Me.TxtItem.Size = New System.Drawing.Size(40, 20)
        Me.TxtItem.TabIndex = 336
        Me.TxtItem.Visible = False
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.Location = New System.Drawing.Point(514, 88)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(76, 13)
        Me.Label42.TabIndex = 335
        Me.Label42.Text = "คลังที่ตัดสต็อก"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboCutlocation
        '
        Me.ComboCutlocation.FormattingEnabled = True
        Me.ComboCutlocation.Items.AddRange(New Object() {"M=Mainstock", "R=Roomstock"})
        Me.ComboCutlocation.Location = New System.Drawing.Point(592, 84)
        Me.ComboCutlocation.Name = "ComboCutlocation"
        Me.ComboCutlocation.Size = New System.Drawing.Size(141, 21)
        Me.ComboCutlocation.TabIndex = 8
        '
        'TxtStitem
        '
        Me.TxtStitem.Location = New System.Drawing.Point(105, 59)
        Me.TxtStitem.Name = "TxtStitem"
        Me.TxtStitem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStitem.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStitem.Properties.NullText = "0"
        Me.TxtStitem.Size = New System.Drawing.Size(140, 20)
        Me.TxtStitem.TabIndex = 4
        '
        'TxtIncomecode
        '
        Me.TxtIncomecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIncomecode.Location = New System.Drawing.Point(560, 109)
        Me.TxtIncomecode.MaxLength = 15
        Me.TxtIncomecode.Name = "TxtIncomecode"
        Me.TxtIncomecode.Size = New System.Drawing.Size(36, 20)
        Me.TxtIncomecode.TabIndex = 333
        Me.TxtIncomecode.Visible = False
        '
        'TxtSumstcost
        '
        Me.TxtSumstcost.Location = New System.Drawing.Point(512, 109)
        Me.TxtSumstcost.Name = "TxtSumstcost"
        Me.TxtSumstcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSumstcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtSumstcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtSumstcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtSumstcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtSumstcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtSumstcost.Properties.NullText = "0.00"
        Me.TxtSumstcost.Size = New System.Drawing.Size(44, 20)
        Me.TxtSumstcost.TabIndex = 332
        Me.TxtSumstcost.Visible = False
        '
        'TxtStcost
        '
        Me.TxtStcost.Location = New System.Drawing.Point(252, 109)
        Me.TxtStcost.Name = "TxtStcost"
        Me.TxtStcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtStcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcost.Properties.NullText = "0.00"
        Me.TxtStcost.Size = New System.Drawing.Size(44, 20)
        Me.TxtStcost.TabIndex = 331
        Me.TxtStcost.Visible = False
        '
        'TxtCutquan
        '
        Me.TxtCutquan.Location = New System.Drawing.Point(252, 84)
        Me.TxtCutquan.Name = "TxtCutquan"
        Me.TxtCutquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCutquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCutquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCutquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCutquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtCutquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCutquan.Properties.NullText = "0.00"
        Me.TxtCutquan.Size = New System.Drawing.Size(44, 20)
        Me.TxtCutquan.TabIndex = 330
        Me.TxtCutquan.Visible = False
        '
        'TxtCosttype
        '
        Me.TxtCosttype.Location = New System.Drawing.Point(185, 135)
        Me.TxtCosttype.MaxLength = 100
        Me.TxtCosttype.Name = "TxtCosttype"
        Me.TxtCosttype.Size = New System.Drawing.Size(24, 20)
        Me.TxtCosttype.TabIndex = 329
        Me.TxtCosttype.Visible = False
        '
        'TxtCuttype
        '
        Me.TxtCuttype.Location = New System.Drawing.Point(155, 135)
        Me.TxtCuttype.MaxLength = 100
        Me.TxtCuttype.Name = "TxtCuttype"
        Me.TxtCuttype.Size = New System.Drawing.Size(24, 20)
        Me.TxtCuttype.TabIndex = 328
        Me.TxtCuttype.Visible = False
        '
        'TxtStcut
        '
        Me.TxtStcut.Location = New System.Drawing.Point(105, 135)
        Me.TxtStcut.Name = "TxtStcut"
        Me.TxtStcut.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStcut.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStcut.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStcut.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcut.Properties.EditFormat.FormatString = "n2"
        Me.TxtStcut.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcut.Properties.NullText = "0.00"
        Me.TxtStcut.Size = New System.Drawing.Size(44, 20)
        Me.TxtStcut.TabIndex = 325
        Me.TxtStcut.Visible = False
        '
        'TxtSumstprice
        '
        Me.TxtSumstprice.Location = New System.Drawing.Point(368, 109)
        Me.TxtSumstprice.Name = "TxtSumstprice"
        Me.TxtSumstprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtSumstprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtSumstprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtSumstprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtSumstprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtSumstprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtSumstprice.Properties.NullText = "0.00"
        Me.TxtSumstprice.Size = New System.Drawing.Size(140, 20)
        Me.TxtSumstprice.TabIndex = 10
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(302, 113)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(44, 13)
        Me.Label67.TabIndex = 324
        Me.Label67.Text = "รวมเงิน"
        '
        'TxtStprice
        '
        Me.TxtStprice.Location = New System.Drawing.Point(105, 109)
        Me.TxtStprice.Name = "TxtStprice"
        Me.TxtStprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtStprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStprice.Properties.NullText = "0.00"
        Me.TxtStprice.Size = New System.Drawing.Size(140, 20)
        Me.TxtStprice.TabIndex = 9
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(16, 113)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(46, 13)
        Me.Label66.TabIndex = 322
        Me.Label66.Text = "ราคา/@"
        '
        'ComboStpricetype
        '
        Me.ComboStpricetype.FormattingEnabled = True
        Me.ComboStpricetype.Items.AddRange(New Object() {"A", "B", "C", "D", "E"})
        Me.ComboStpricetype.Location = New System.Drawing.Point(368, 84)
        Me.ComboStpricetype.Name = "ComboStpricetype"
        Me.ComboStpricetype.Size = New System.Drawing.Size(140, 21)
        Me.ComboStpricetype.TabIndex = 7
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label65.Location = New System.Drawing.Point(302, 88)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(61, 13)
        Me.Label65.TabIndex = 320
        Me.Label65.Text = "ชนิดราคา"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtStcount
        '
        Me.TxtStcount.Location = New System.Drawing.Point(368, 59)
        Me.TxtStcount.MaxLength = 100
        Me.TxtStcount.Name = "TxtStcount"
        Me.TxtStcount.Size = New System.Drawing.Size(364, 20)
        Me.TxtStcount.TabIndex = 5
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(302, 63)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(50, 13)
        Me.Label60.TabIndex = 318
        Me.Label60.Text = "หน่วยนับ"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(16, 63)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(69, 13)
        Me.Label61.TabIndex = 317
        Me.Label61.Text = "รหัสหน่วยนับ"
        '
        'BtnSeekStcount
        '
        Me.BtnSeekStcount.Image = CType(resources.GetObject("BtnSeekStcount.Image"), System.Drawing.Image)
        Me.BtnSeekStcount.Location = New System.Drawing.Point(251, 58)
        Me.BtnSeekStcount.Name = "BtnSeekStcount"
        Me.BtnSeekStcount.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekStcount.TabIndex = 316
        Me.BtnSeekStcount.TabStop = False
        Me.BtnSeekStcount.UseVisualStyleBackColor = True
        '
        'BtnRemoveSale
        '
        Me.BtnRemoveSale.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveSale.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveSale.Location = New System.Drawing.Point(8, 480)
        Me.BtnRemoveSale.Name = "BtnRemoveSale"
        Me.BtnRemoveSale.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveSale.TabIndex = 313
        Me.BtnRemoveSale.TabStop = False
        Me.BtnRemoveSale.Text = "-"
        Me.BtnRemoveSale.UseVisualStyleBackColor = True
        '
        'TxtStquan
        '
        Me.TxtStquan.Location = New System.Drawing.Point(105, 84)
        Me.TxtStquan.Name = "TxtStquan"
    End Sub

End Class
