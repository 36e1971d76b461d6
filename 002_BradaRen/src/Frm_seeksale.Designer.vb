<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seeksale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seeksale))
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Rsvname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Beginday = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Salestatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.TxtSeek = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit()
        Me.LabelBegin = New System.Windows.Forms.Label()
        Me.LabelEnd = New System.Windows.Forms.Label()
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GridControlRoom = New DevExpress.XtraGrid.GridControl()
        Me.GridViewRoom = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.RoomDocno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Roomcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Roomtypedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Night = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Totalpax = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridControlGuest = New DevExpress.XtraGrid.GridControl()
        Me.GridViewGuest = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DocnoGuest = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GuestRoomcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Guestcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Guesttitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Guestname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboSalestatus = New System.Windows.Forms.ComboBox()
        Me.TxtEndday2 = New DevExpress.XtraEditors.DateEdit()
        Me.LabelEnd2 = New System.Windows.Forms.Label()
        Me.LabelBegin2 = New System.Windows.Forms.Label()
        Me.TxtBeginday2 = New DevExpress.XtraEditors.DateEdit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlGuest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewGuest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(16, 63)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "ค้นจากรหัสห้องพัก"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(16, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(108, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "ค้นจากวันที่บันทึก"
        Me.RadioButton2.UseVisualStyleBackColor = True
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
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F6)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(16, 17)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ค้นจากวันที่เข้าพัก"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Days
        '
        Me.Days.Caption = "วันที่บันทึก"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.OptionsFilter.AllowAutoFilter = False
        Me.Days.OptionsFilter.AllowFilter = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 0
        Me.Days.Width = 117
        '
        'Docno
        '
        Me.Docno.Caption = "Folio No."
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = False
        Me.Docno.OptionsColumn.AllowFocus = False
        Me.Docno.OptionsFilter.AllowAutoFilter = False
        Me.Docno.OptionsFilter.AllowFilter = False
        Me.Docno.Visible = True
        Me.Docno.VisibleIndex = 1
        Me.Docno.Width = 130
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView.Appearance.Empty.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupRow.Options.UseFont = True
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.Preview.Options.UseBackColor = True
        Me.GridView.Appearance.Preview.Options.UseForeColor = True
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = True
        Me.GridView.Appearance.Row.Options.UseForeColor = True
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Days, Me.Docno, Me.Rsvname, Me.Beginday, Me.Salestatus})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Rsvname
        '
        Me.Rsvname.Caption = "ชื่อลูกค้า"
        Me.Rsvname.FieldName = "Arname"
        Me.Rsvname.Name = "Rsvname"
        Me.Rsvname.OptionsColumn.AllowEdit = False
        Me.Rsvname.OptionsColumn.AllowFocus = False
        Me.Rsvname.OptionsFilter.AllowAutoFilter = False
        Me.Rsvname.OptionsFilter.AllowFilter = False
        Me.Rsvname.Visible = True
        Me.Rsvname.VisibleIndex = 3
        Me.Rsvname.Width = 452
        '
        'Beginday
        '
        Me.Beginday.Caption = "วันที่เข้าพัก"
        Me.Beginday.FieldName = "Beginday"
        Me.Beginday.Name = "Beginday"
        Me.Beginday.OptionsColumn.AllowEdit = False
        Me.Beginday.OptionsColumn.AllowFocus = False
        Me.Beginday.OptionsFilter.AllowAutoFilter = False
        Me.Beginday.OptionsFilter.AllowFilter = False
        Me.Beginday.Visible = True
        Me.Beginday.VisibleIndex = 2
        Me.Beginday.Width = 103
        '
        'Salestatus
        '
        Me.Salestatus.Caption = "สถานะ"
        Me.Salestatus.FieldName = "Salestatus"
        Me.Salestatus.Name = "Salestatus"
        Me.Salestatus.OptionsColumn.AllowEdit = False
        Me.Salestatus.OptionsColumn.AllowFocus = False
        Me.Salestatus.OptionsFilter.AllowAutoFilter = False
        Me.Salestatus.OptionsFilter.AllowFilter = False
        Me.Salestatus.Visible = True
        Me.Salestatus.VisibleIndex = 4
        '
        'GridControl
        '
        '
        '
        '
        Me.GridControl.EmbeddedNavigator.Name = ""
        Me.GridControl.Location = New System.Drawing.Point(11, 126)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(819, 154)
        Me.GridControl.TabIndex = 18
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 13
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'TxtSeek
        '
        Me.TxtSeek.Location = New System.Drawing.Point(289, 94)
        Me.TxtSeek.Name = "TxtSeek"
        Me.TxtSeek.Size = New System.Drawing.Size(308, 20)
        Me.TxtSeek.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(286, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "รายละเอียดที่ต้องการค้นหา"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(12, 33)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(268, 87)
        Me.GroupBox.TabIndex = 14
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เงื่อนไข"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(145, 63)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(103, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "ค้นจาก Folio No."
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(145, 40)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(115, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "ค้นจากรหัสผู้เข้าพัก"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(145, 17)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(109, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "ค้นจากชื่อผู้เข้าพัก"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeek.Location = New System.Drawing.Point(755, 83)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(75, 35)
        Me.BtnSeek.TabIndex = 17
        Me.BtnSeek.Text = "ค้น (F7)"
        Me.BtnSeek.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(347, 94)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday.Size = New System.Drawing.Size(99, 20)
        Me.TxtBeginday.TabIndex = 19
        '
        'LabelBegin
        '
        Me.LabelBegin.AutoSize = True
        Me.LabelBegin.Location = New System.Drawing.Point(286, 98)
        Me.LabelBegin.Name = "LabelBegin"
        Me.LabelBegin.Size = New System.Drawing.Size(55, 13)
        Me.LabelBegin.TabIndex = 20
        Me.LabelBegin.Text = "ตั้งแต่วันที่"
        '
        'LabelEnd
        '
        Me.LabelEnd.AutoSize = True
        Me.LabelEnd.Location = New System.Drawing.Point(452, 98)
        Me.LabelEnd.Name = "LabelEnd"
        Me.LabelEnd.Size = New System.Drawing.Size(40, 13)
        Me.LabelEnd.TabIndex = 21
        Me.LabelEnd.Text = "ถึงวันที่"
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(498, 94)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday.Size = New System.Drawing.Size(99, 20)
        Me.TxtEndday.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 430)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "ข้อมูลรายชื่อผู้เข้าพัก"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 287)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 26
        Me.Label3.Text = "ข้อมูลห้องพัก"
        '
        'GridControlRoom
        '
        '
        '
        '
        Me.GridControlRoom.EmbeddedNavigator.Name = ""
        Me.GridControlRoom.Location = New System.Drawing.Point(11, 306)
        Me.GridControlRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoom.MainView = Me.GridViewRoom
        Me.GridControlRoom.Name = "GridControlRoom"
        Me.GridControlRoom.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit10, Me.RepositoryItemCalcEdit15})
        Me.GridControlRoom.Size = New System.Drawing.Size(819, 116)
        Me.GridControlRoom.TabIndex = 27
        Me.GridControlRoom.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRoom})
        '
        'GridViewRoom
        '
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
        Me.GridViewRoom.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.RoomDocno, Me.Roomcode, Me.Roomtypedes, Me.Night, Me.Totalpax})
        Me.GridViewRoom.GridControl = Me.GridControlRoom
        Me.GridViewRoom.Name = "GridViewRoom"
        Me.GridViewRoom.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRoom.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRoom.OptionsCustomization.AllowGroup = False
        Me.GridViewRoom.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewRoom.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRoom.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRoom.OptionsView.ShowGroupPanel = False
        Me.GridViewRoom.PaintStyleName = "Office2003"
        '
        'RoomDocno
        '
        Me.RoomDocno.Caption = "Folio No."
        Me.RoomDocno.FieldName = "Docno"
        Me.RoomDocno.Name = "RoomDocno"
        Me.RoomDocno.OptionsColumn.AllowEdit = False
        Me.RoomDocno.OptionsColumn.AllowFocus = False
        Me.RoomDocno.OptionsFilter.AllowAutoFilter = False
        Me.RoomDocno.OptionsFilter.AllowFilter = False
        Me.RoomDocno.Visible = True
        Me.RoomDocno.VisibleIndex = 0
        Me.RoomDocno.Width = 116
        '
        'Roomcode
        '
        Me.Roomcode.Caption = "รหัสห้องพัก"
        Me.Roomcode.FieldName = "Roomcode"
        Me.Roomcode.Name = "Roomcode"
        Me.Roomcode.OptionsColumn.AllowEdit = False
        Me.Roomcode.OptionsColumn.AllowFocus = False
        Me.Roomcode.OptionsFilter.AllowAutoFilter = False
        Me.Roomcode.OptionsFilter.AllowFilter = False
        Me.Roomcode.Visible = True
        Me.Roomcode.VisibleIndex = 1
        Me.Roomcode.Width = 131
        '
        'Roomtypedes
        '
        Me.Roomtypedes.Caption = "รายละเอียด"
        Me.Roomtypedes.FieldName = "Roomtypedes"
        Me.Roomtypedes.Name = "Roomtypedes"
        Me.Roomtypedes.OptionsColumn.AllowEdit = False
        Me.Roomtypedes.OptionsColumn.AllowFocus = False
        Me.Roomtypedes.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypedes.OptionsFilter.AllowFilter = False
        Me.Roomtypedes.Visible = True
        Me.Roomtypedes.VisibleIndex = 2
        Me.Roomtypedes.Width = 317
        '
        'Night
        '
        Me.Night.Caption = "จำนวนคืน"
        Me.Night.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.Night.DisplayFormat.FormatString = "n2"
        Me.Night.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Night.FieldName = "Night"
        Me.Night.Name = "Night"
        Me.Night.OptionsColumn.AllowEdit = False
        Me.Night.OptionsColumn.AllowFocus = False
        Me.Night.OptionsFilter.AllowAutoFilter = False
        Me.Night.OptionsFilter.AllowFilter = False
        Me.Night.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Night.Visible = True
        Me.Night.VisibleIndex = 4
        Me.Night.Width = 122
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
        'Totalpax
        '
        Me.Totalpax.Caption = "จน.ผู้เข้าพัก"
        Me.Totalpax.ColumnEdit = Me.RepositoryItemCalcEdit15
        Me.Totalpax.FieldName = "Totalpax"
        Me.Totalpax.Name = "Totalpax"
        Me.Totalpax.OptionsColumn.AllowEdit = False
        Me.Totalpax.OptionsColumn.AllowFocus = False
        Me.Totalpax.OptionsFilter.AllowAutoFilter = False
        Me.Totalpax.OptionsFilter.AllowFilter = False
        Me.Totalpax.Visible = True
        Me.Totalpax.VisibleIndex = 3
        Me.Totalpax.Width = 116
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'GridControlGuest
        '
        '
        '
        '
        Me.GridControlGuest.EmbeddedNavigator.Name = ""
        Me.GridControlGuest.Location = New System.Drawing.Point(11, 450)
        Me.GridControlGuest.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlGuest.MainView = Me.GridViewGuest
        Me.GridControlGuest.Name = "GridControlGuest"
        Me.GridControlGuest.Size = New System.Drawing.Size(819, 110)
        Me.GridControlGuest.TabIndex = 28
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
        Me.GridViewGuest.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.DocnoGuest, Me.GuestRoomcode, Me.Guestcode, Me.Guesttitle, Me.Guestname})
        Me.GridViewGuest.GridControl = Me.GridControlGuest
        Me.GridViewGuest.Name = "GridViewGuest"
        Me.GridViewGuest.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewGuest.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewGuest.OptionsCustomization.AllowGroup = False
        Me.GridViewGuest.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewGuest.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewGuest.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewGuest.OptionsView.ShowGroupPanel = False
        Me.GridViewGuest.PaintStyleName = "Office2003"
        '
        'DocnoGuest
        '
        Me.DocnoGuest.Caption = "Folio No."
        Me.DocnoGuest.FieldName = "Docno"
        Me.DocnoGuest.Name = "DocnoGuest"
        Me.DocnoGuest.OptionsColumn.AllowEdit = False
        Me.DocnoGuest.OptionsColumn.AllowFocus = False
        Me.DocnoGuest.OptionsFilter.AllowAutoFilter = False
        Me.DocnoGuest.OptionsFilter.AllowFilter = False
        Me.DocnoGuest.Visible = True
        Me.DocnoGuest.VisibleIndex = 0
        Me.DocnoGuest.Width = 120
        '
        'GuestRoomcode
        '
        Me.GuestRoomcode.Caption = "รหัสห้องพัก"
        Me.GuestRoomcode.FieldName = "Roomcode"
        Me.GuestRoomcode.FilterMode = DevExpress.XtraGrid.ColumnFilterMode.DisplayText
        Me.GuestRoomcode.Name = "GuestRoomcode"
        Me.GuestRoomcode.OptionsColumn.AllowEdit = False
        Me.GuestRoomcode.OptionsColumn.AllowFocus = False
        Me.GuestRoomcode.OptionsFilter.AllowAutoFilter = False
        Me.GuestRoomcode.OptionsFilter.AllowFilter = False
        Me.GuestRoomcode.Visible = True
        Me.GuestRoomcode.VisibleIndex = 1
        Me.GuestRoomcode.Width = 100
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
        Me.Guestcode.VisibleIndex = 2
        Me.Guestcode.Width = 114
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
        Me.Guesttitle.VisibleIndex = 3
        Me.Guesttitle.Width = 125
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
        Me.Guestname.VisibleIndex = 4
        Me.Guestname.Width = 343
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(603, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "สถานะ"
        '
        'ComboSalestatus
        '
        Me.ComboSalestatus.FormattingEnabled = True
        Me.ComboSalestatus.Items.AddRange(New Object() {"A = All Status", "I = Check IN", "O = Check OUT", "C = Cancel"})
        Me.ComboSalestatus.Location = New System.Drawing.Point(648, 94)
        Me.ComboSalestatus.Name = "ComboSalestatus"
        Me.ComboSalestatus.Size = New System.Drawing.Size(99, 21)
        Me.ComboSalestatus.TabIndex = 30
        '
        'TxtEndday2
        '
        Me.TxtEndday2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday2.Location = New System.Drawing.Point(648, 68)
        Me.TxtEndday2.Name = "TxtEndday2"
        Me.TxtEndday2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday2.Size = New System.Drawing.Size(99, 20)
        Me.TxtEndday2.TabIndex = 34
        '
        'LabelEnd2
        '
        Me.LabelEnd2.AutoSize = True
        Me.LabelEnd2.Location = New System.Drawing.Point(602, 72)
        Me.LabelEnd2.Name = "LabelEnd2"
        Me.LabelEnd2.Size = New System.Drawing.Size(40, 13)
        Me.LabelEnd2.TabIndex = 33
        Me.LabelEnd2.Text = "ถึงวันที่"
        '
        'LabelBegin2
        '
        Me.LabelBegin2.AutoSize = True
        Me.LabelBegin2.Location = New System.Drawing.Point(436, 72)
        Me.LabelBegin2.Name = "LabelBegin2"
        Me.LabelBegin2.Size = New System.Drawing.Size(55, 13)
        Me.LabelBegin2.TabIndex = 32
        Me.LabelBegin2.Text = "ตั้งแต่วันที่"
        '
        'TxtBeginday2
        '
        Me.TxtBeginday2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday2.Location = New System.Drawing.Point(498, 68)
        Me.TxtBeginday2.Name = "TxtBeginday2"
        Me.TxtBeginday2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday2.Size = New System.Drawing.Size(99, 20)
        Me.TxtBeginday2.TabIndex = 31
        '
        'Frm_seeksale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TxtEndday2)
        Me.Controls.Add(Me.LabelEnd2)
        Me.Controls.Add(Me.LabelBegin2)
        Me.Controls.Add(Me.TxtBeginday2)
        Me.Controls.Add(Me.ComboSalestatus)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GridControlGuest)
        Me.Controls.Add(Me.GridControlRoom)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtEndday)
        Me.Controls.Add(Me.LabelEnd)
        Me.Controls.Add(Me.LabelBegin)
        Me.Controls.Add(Me.TxtBeginday)
        Me.Controls.Add(Me.GridControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.TxtSeek)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.BtnSeek)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(139, 77)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_seeksale"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหาการขายห้องพัก"
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlGuest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewGuest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Rsvname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TxtSeek As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelBegin As System.Windows.Forms.Label
    Friend WithEvents LabelEnd As System.Windows.Forms.Label
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Beginday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GridControlRoom As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRoom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Roomcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Night As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Totalpax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridControlGuest As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewGuest As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GuestRoomcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Guestcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Guesttitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Guestname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RoomDocno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DocnoGuest As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Salestatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboSalestatus As System.Windows.Forms.ComboBox
    Friend WithEvents TxtEndday2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelEnd2 As System.Windows.Forms.Label
    Friend WithEvents LabelBegin2 As System.Windows.Forms.Label
    Friend WithEvents TxtBeginday2 As DevExpress.XtraEditors.DateEdit
End Class
