<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seekroomrsv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seekroomrsv))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.GridControlAVGRoom = New DevExpress.XtraGrid.GridControl()
        Me.GridViewAVGRoom = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AVGtypecode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AVGtypedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AVGAll = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AVGRSV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.AVGIN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.AVGNouse = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.AVGremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit13 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit14 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.ComboRoomtypecode = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GridControlPlan = New DevExpress.XtraGrid.GridControl()
        Me.GridViewPlan = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Allroom = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.AllRSV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.AllIN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.AllNouse = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Allremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridControlRoom = New DevExpress.XtraGrid.GridControl()
        Me.GridViewRoom = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Gtypecode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gtypedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GAll = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GRSV = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GIN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GNouse = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Gremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemDateEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControlAVGRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAVGRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(75, 28)
        Me.ToolStripClear.Text = "ล้าง (F6)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(79, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'GridControlAVGRoom
        '
        Me.GridControlAVGRoom.EmbeddedNavigator.Name = ""
        Me.GridControlAVGRoom.Location = New System.Drawing.Point(12, 116)
        Me.GridControlAVGRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlAVGRoom.MainView = Me.GridViewAVGRoom
        Me.GridControlAVGRoom.Name = "GridControlAVGRoom"
        Me.GridControlAVGRoom.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit14, Me.RepositoryItemDateEdit4, Me.RepositoryItemDateEdit3, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit11, Me.RepositoryItemCalcEdit12, Me.RepositoryItemCalcEdit13})
        Me.GridControlAVGRoom.Size = New System.Drawing.Size(818, 200)
        Me.GridControlAVGRoom.TabIndex = 213
        Me.GridControlAVGRoom.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAVGRoom})
        '
        'GridViewAVGRoom
        '
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewAVGRoom.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAVGRoom.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewAVGRoom.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewAVGRoom.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewAVGRoom.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewAVGRoom.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewAVGRoom.Appearance.Row.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.Row.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewAVGRoom.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewAVGRoom.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewAVGRoom.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewAVGRoom.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewAVGRoom.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.AVGtypecode, Me.AVGtypedes, Me.AVGAll, Me.AVGRSV, Me.AVGIN, Me.AVGNouse, Me.AVGremain})
        Me.GridViewAVGRoom.GridControl = Me.GridControlAVGRoom
        Me.GridViewAVGRoom.Name = "GridViewAVGRoom"
        Me.GridViewAVGRoom.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewAVGRoom.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewAVGRoom.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewAVGRoom.OptionsCustomization.AllowGroup = False
        Me.GridViewAVGRoom.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewAVGRoom.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewAVGRoom.OptionsView.ShowGroupPanel = False
        Me.GridViewAVGRoom.PaintStyleName = "Office2003"
        '
        'AVGtypecode
        '
        Me.AVGtypecode.Caption = "รหัสประเภทห้อง"
        Me.AVGtypecode.FieldName = "Roomtypecode"
        Me.AVGtypecode.Name = "AVGtypecode"
        Me.AVGtypecode.OptionsColumn.AllowEdit = False
        Me.AVGtypecode.OptionsColumn.AllowFocus = False
        Me.AVGtypecode.OptionsFilter.AllowAutoFilter = False
        Me.AVGtypecode.OptionsFilter.AllowFilter = False
        Me.AVGtypecode.Visible = True
        Me.AVGtypecode.VisibleIndex = 0
        Me.AVGtypecode.Width = 90
        '
        'AVGtypedes
        '
        Me.AVGtypedes.Caption = "ประเภทห้องพัก"
        Me.AVGtypedes.FieldName = "Roomtypedes"
        Me.AVGtypedes.Name = "AVGtypedes"
        Me.AVGtypedes.OptionsColumn.AllowEdit = False
        Me.AVGtypedes.OptionsColumn.AllowFocus = False
        Me.AVGtypedes.OptionsFilter.AllowAutoFilter = False
        Me.AVGtypedes.OptionsFilter.AllowFilter = False
        Me.AVGtypedes.Visible = True
        Me.AVGtypedes.VisibleIndex = 1
        Me.AVGtypedes.Width = 250
        '
        'AVGAll
        '
        Me.AVGAll.Caption = "ห้องทั้งหมด"
        Me.AVGAll.FieldName = "AVGAll"
        Me.AVGAll.Name = "AVGAll"
        Me.AVGAll.OptionsColumn.AllowEdit = False
        Me.AVGAll.OptionsColumn.AllowFocus = False
        Me.AVGAll.OptionsFilter.AllowAutoFilter = False
        Me.AVGAll.OptionsFilter.AllowFilter = False
        Me.AVGAll.Visible = True
        Me.AVGAll.VisibleIndex = 2
        Me.AVGAll.Width = 80
        '
        'AVGRSV
        '
        Me.AVGRSV.Caption = "จอง"
        Me.AVGRSV.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.AVGRSV.FieldName = "AVGRSV"
        Me.AVGRSV.Name = "AVGRSV"
        Me.AVGRSV.OptionsColumn.AllowEdit = False
        Me.AVGRSV.OptionsColumn.AllowFocus = False
        Me.AVGRSV.OptionsFilter.AllowAutoFilter = False
        Me.AVGRSV.OptionsFilter.AllowFilter = False
        Me.AVGRSV.Visible = True
        Me.AVGRSV.VisibleIndex = 3
        Me.AVGRSV.Width = 80
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'AVGIN
        '
        Me.AVGIN.Caption = "พัก"
        Me.AVGIN.ColumnEdit = Me.RepositoryItemCalcEdit11
        Me.AVGIN.FieldName = "AVGIN"
        Me.AVGIN.Name = "AVGIN"
        Me.AVGIN.OptionsColumn.AllowEdit = False
        Me.AVGIN.OptionsColumn.AllowFocus = False
        Me.AVGIN.OptionsFilter.AllowAutoFilter = False
        Me.AVGIN.OptionsFilter.AllowFilter = False
        Me.AVGIN.Visible = True
        Me.AVGIN.VisibleIndex = 4
        Me.AVGIN.Width = 80
        '
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'AVGNouse
        '
        Me.AVGNouse.Caption = "งดใช้งาน"
        Me.AVGNouse.ColumnEdit = Me.RepositoryItemCalcEdit12
        Me.AVGNouse.FieldName = "AVGNouse"
        Me.AVGNouse.Name = "AVGNouse"
        Me.AVGNouse.OptionsColumn.AllowEdit = False
        Me.AVGNouse.OptionsColumn.AllowFocus = False
        Me.AVGNouse.OptionsFilter.AllowAutoFilter = False
        Me.AVGNouse.OptionsFilter.AllowFilter = False
        Me.AVGNouse.Visible = True
        Me.AVGNouse.VisibleIndex = 5
        Me.AVGNouse.Width = 80
        '
        'RepositoryItemCalcEdit12
        '
        Me.RepositoryItemCalcEdit12.AutoHeight = False
        Me.RepositoryItemCalcEdit12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.Name = "RepositoryItemCalcEdit12"
        '
        'AVGremain
        '
        Me.AVGremain.Caption = "คงเหลือเฉลี่ย"
        Me.AVGremain.ColumnEdit = Me.RepositoryItemCalcEdit13
        Me.AVGremain.FieldName = "AVGremain"
        Me.AVGremain.Name = "AVGremain"
        Me.AVGremain.OptionsColumn.AllowEdit = False
        Me.AVGremain.OptionsColumn.AllowFocus = False
        Me.AVGremain.OptionsFilter.AllowAutoFilter = False
        Me.AVGremain.OptionsFilter.AllowFilter = False
        Me.AVGremain.Visible = True
        Me.AVGremain.VisibleIndex = 6
        Me.AVGremain.Width = 80
        '
        'RepositoryItemCalcEdit13
        '
        Me.RepositoryItemCalcEdit13.AutoHeight = False
        Me.RepositoryItemCalcEdit13.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.Name = "RepositoryItemCalcEdit13"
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
        'RepositoryItemDateEdit4
        '
        Me.RepositoryItemDateEdit4.AutoHeight = False
        Me.RepositoryItemDateEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemDateEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemDateEdit4.Name = "RepositoryItemDateEdit4"
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.ComboRoomtypecode)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.BtnSeek)
        Me.GroupBox5.Controls.Add(Me.TxtEndday)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.TxtBeginday)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 35)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(818, 62)
        Me.GroupBox5.TabIndex = 212
        Me.GroupBox5.TabStop = False
        '
        'ComboRoomtypecode
        '
        Me.ComboRoomtypecode.FormattingEnabled = True
        Me.ComboRoomtypecode.Location = New System.Drawing.Point(626, 21)
        Me.ComboRoomtypecode.Name = "ComboRoomtypecode"
        Me.ComboRoomtypecode.Size = New System.Drawing.Size(174, 21)
        Me.ComboRoomtypecode.TabIndex = 217
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(516, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 216
        Me.Label4.Text = "ค้นหาประเภทห้องพัก"
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(477, 19)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(33, 25)
        Me.BtnSeek.TabIndex = 215
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(313, 21)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday.Size = New System.Drawing.Size(148, 20)
        Me.TxtEndday.TabIndex = 203
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(252, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "ถึงวันที่"
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(67, 21)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday.Size = New System.Drawing.Size(148, 20)
        Me.TxtBeginday.TabIndex = 199
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 200
        Me.Label8.Text = "ตั้งแต่วันที่"
        '
        'GridControlPlan
        '
        Me.GridControlPlan.EmbeddedNavigator.Name = ""
        Me.GridControlPlan.Location = New System.Drawing.Point(12, 335)
        Me.GridControlPlan.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPlan.MainView = Me.GridViewPlan
        Me.GridControlPlan.Name = "GridControlPlan"
        Me.GridControlPlan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit5, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10})
        Me.GridControlPlan.Size = New System.Drawing.Size(392, 224)
        Me.GridControlPlan.TabIndex = 214
        Me.GridControlPlan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewPlan})
        '
        'GridViewPlan
        '
        Me.GridViewPlan.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPlan.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPlan.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewPlan.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewPlan.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPlan.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPlan.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPlan.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewPlan.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewPlan.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPlan.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPlan.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewPlan.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewPlan.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewPlan.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPlan.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewPlan.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewPlan.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewPlan.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewPlan.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPlan.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewPlan.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewPlan.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewPlan.Appearance.Row.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.Row.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewPlan.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewPlan.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewPlan.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewPlan.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewPlan.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewPlan.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Days, Me.Allroom, Me.AllRSV, Me.AllIN, Me.AllNouse, Me.Allremain})
        Me.GridViewPlan.GridControl = Me.GridControlPlan
        Me.GridViewPlan.Name = "GridViewPlan"
        Me.GridViewPlan.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewPlan.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewPlan.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewPlan.OptionsCustomization.AllowGroup = False
        Me.GridViewPlan.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewPlan.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewPlan.OptionsView.ShowGroupPanel = False
        Me.GridViewPlan.PaintStyleName = "Office2003"
        '
        'Days
        '
        Me.Days.Caption = "วันที่"
        Me.Days.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.OptionsFilter.AllowAutoFilter = False
        Me.Days.OptionsFilter.AllowFilter = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 0
        Me.Days.Width = 83
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        '
        'Allroom
        '
        Me.Allroom.Caption = "ห้องทั้งหมด"
        Me.Allroom.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Allroom.FieldName = "Allroom"
        Me.Allroom.Name = "Allroom"
        Me.Allroom.OptionsColumn.AllowEdit = False
        Me.Allroom.OptionsColumn.AllowFocus = False
        Me.Allroom.OptionsFilter.AllowAutoFilter = False
        Me.Allroom.OptionsFilter.AllowFilter = False
        Me.Allroom.Visible = True
        Me.Allroom.VisibleIndex = 1
        Me.Allroom.Width = 80
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemDateEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        '
        'AllRSV
        '
        Me.AllRSV.Caption = "จอง"
        Me.AllRSV.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.AllRSV.FieldName = "AllRSV"
        Me.AllRSV.Name = "AllRSV"
        Me.AllRSV.OptionsColumn.AllowEdit = False
        Me.AllRSV.OptionsColumn.AllowFocus = False
        Me.AllRSV.OptionsFilter.AllowAutoFilter = False
        Me.AllRSV.OptionsFilter.AllowFilter = False
        Me.AllRSV.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.AllRSV.Visible = True
        Me.AllRSV.VisibleIndex = 2
        Me.AllRSV.Width = 57
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'AllIN
        '
        Me.AllIN.Caption = "พัก"
        Me.AllIN.ColumnEdit = Me.RepositoryItemCalcEdit8
        Me.AllIN.FieldName = "AllIN"
        Me.AllIN.Name = "AllIN"
        Me.AllIN.OptionsColumn.AllowEdit = False
        Me.AllIN.OptionsColumn.AllowFocus = False
        Me.AllIN.OptionsFilter.AllowAutoFilter = False
        Me.AllIN.OptionsFilter.AllowFilter = False
        Me.AllIN.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.AllIN.Visible = True
        Me.AllIN.VisibleIndex = 3
        Me.AllIN.Width = 57
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'AllNouse
        '
        Me.AllNouse.Caption = "งดใช้งาน"
        Me.AllNouse.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.AllNouse.FieldName = "AllNouse"
        Me.AllNouse.Name = "AllNouse"
        Me.AllNouse.OptionsColumn.AllowEdit = False
        Me.AllNouse.OptionsColumn.AllowFocus = False
        Me.AllNouse.OptionsFilter.AllowAutoFilter = False
        Me.AllNouse.OptionsFilter.AllowFilter = False
        Me.AllNouse.Visible = True
        Me.AllNouse.VisibleIndex = 4
        Me.AllNouse.Width = 57
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'Allremain
        '
        Me.Allremain.Caption = "คงเหลือ"
        Me.Allremain.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.Allremain.FieldName = "Allremain"
        Me.Allremain.Name = "Allremain"
        Me.Allremain.OptionsColumn.AllowEdit = False
        Me.Allremain.OptionsColumn.AllowFocus = False
        Me.Allremain.OptionsFilter.AllowAutoFilter = False
        Me.Allremain.OptionsFilter.AllowFilter = False
        Me.Allremain.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Allremain.Visible = True
        Me.Allremain.VisibleIndex = 5
        Me.Allremain.Width = 64
        '
        'RepositoryItemCalcEdit10
        '
        Me.RepositoryItemCalcEdit10.AutoHeight = False
        Me.RepositoryItemCalcEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.Name = "RepositoryItemCalcEdit10"
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'GridControlRoom
        '
        Me.GridControlRoom.EmbeddedNavigator.Name = ""
        Me.GridControlRoom.Location = New System.Drawing.Point(410, 335)
        Me.GridControlRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoom.MainView = Me.GridViewRoom
        Me.GridControlRoom.Name = "GridControlRoom"
        Me.GridControlRoom.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit15, Me.RepositoryItemDateEdit5, Me.RepositoryItemDateEdit6, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemCalcEdit4})
        Me.GridControlRoom.Size = New System.Drawing.Size(420, 224)
        Me.GridControlRoom.TabIndex = 215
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
        Me.GridViewRoom.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Gtypecode, Me.Gtypedes, Me.GAll, Me.GRSV, Me.GIN, Me.GNouse, Me.Gremain})
        Me.GridViewRoom.GridControl = Me.GridControlRoom
        Me.GridViewRoom.Name = "GridViewRoom"
        Me.GridViewRoom.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRoom.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRoom.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewRoom.OptionsCustomization.AllowGroup = False
        Me.GridViewRoom.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRoom.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRoom.OptionsView.ShowGroupPanel = False
        Me.GridViewRoom.PaintStyleName = "Office2003"
        '
        'Gtypecode
        '
        Me.Gtypecode.Caption = "รหัสประเภทห้อง"
        Me.Gtypecode.FieldName = "Roomtypecode"
        Me.Gtypecode.Name = "Gtypecode"
        '
        'Gtypedes
        '
        Me.Gtypedes.Caption = "ประเภทห้องพัก"
        Me.Gtypedes.FieldName = "Roomtypedes"
        Me.Gtypedes.Name = "Gtypedes"
        Me.Gtypedes.OptionsColumn.AllowEdit = False
        Me.Gtypedes.OptionsColumn.AllowFocus = False
        Me.Gtypedes.OptionsFilter.AllowAutoFilter = False
        Me.Gtypedes.OptionsFilter.AllowFilter = False
        Me.Gtypedes.Visible = True
        Me.Gtypedes.VisibleIndex = 0
        Me.Gtypedes.Width = 120
        '
        'GAll
        '
        Me.GAll.Caption = "ห้องทั้งหมด"
        Me.GAll.FieldName = "GAll"
        Me.GAll.Name = "GAll"
        Me.GAll.OptionsColumn.AllowEdit = False
        Me.GAll.OptionsColumn.AllowFocus = False
        Me.GAll.OptionsFilter.AllowAutoFilter = False
        Me.GAll.OptionsFilter.AllowFilter = False
        Me.GAll.Visible = True
        Me.GAll.VisibleIndex = 1
        '
        'GRSV
        '
        Me.GRSV.Caption = "จอง"
        Me.GRSV.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.GRSV.FieldName = "GRSV"
        Me.GRSV.Name = "GRSV"
        Me.GRSV.OptionsColumn.AllowEdit = False
        Me.GRSV.OptionsColumn.AllowFocus = False
        Me.GRSV.OptionsFilter.AllowAutoFilter = False
        Me.GRSV.OptionsFilter.AllowFilter = False
        Me.GRSV.Visible = True
        Me.GRSV.VisibleIndex = 2
        Me.GRSV.Width = 48
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'GIN
        '
        Me.GIN.Caption = "พัก"
        Me.GIN.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.GIN.FieldName = "GIN"
        Me.GIN.Name = "GIN"
        Me.GIN.OptionsColumn.AllowEdit = False
        Me.GIN.OptionsColumn.AllowFocus = False
        Me.GIN.OptionsFilter.AllowAutoFilter = False
        Me.GIN.OptionsFilter.AllowFilter = False
        Me.GIN.Visible = True
        Me.GIN.VisibleIndex = 3
        Me.GIN.Width = 48
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'GNouse
        '
        Me.GNouse.Caption = "งดใช้งาน"
        Me.GNouse.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.GNouse.FieldName = "GNouse"
        Me.GNouse.Name = "GNouse"
        Me.GNouse.OptionsColumn.AllowEdit = False
        Me.GNouse.OptionsColumn.AllowFocus = False
        Me.GNouse.OptionsFilter.AllowAutoFilter = False
        Me.GNouse.OptionsFilter.AllowFilter = False
        Me.GNouse.Visible = True
        Me.GNouse.VisibleIndex = 4
        Me.GNouse.Width = 53
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Gremain
        '
        Me.Gremain.Caption = "คงเหลือ"
        Me.Gremain.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Gremain.FieldName = "Gremain"
        Me.Gremain.Name = "Gremain"
        Me.Gremain.OptionsColumn.AllowEdit = False
        Me.Gremain.OptionsColumn.AllowFocus = False
        Me.Gremain.OptionsFilter.AllowAutoFilter = False
        Me.Gremain.OptionsFilter.AllowFilter = False
        Me.Gremain.Visible = True
        Me.Gremain.VisibleIndex = 5
        Me.Gremain.Width = 59
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'RepositoryItemDateEdit5
        '
        Me.RepositoryItemDateEdit5.AutoHeight = False
        Me.RepositoryItemDateEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemDateEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemDateEdit5.Name = "RepositoryItemDateEdit5"
        '
        'RepositoryItemDateEdit6
        '
        Me.RepositoryItemDateEdit6.AutoHeight = False
        Me.RepositoryItemDateEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit6.Name = "RepositoryItemDateEdit6"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(9, 319)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(134, 13)
        Me.Label1.TabIndex = 216
        Me.Label1.Text = "จำนวนห้องคงเหลือแต่ละวัน"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(9, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 217
        Me.Label2.Text = "จำนวนห้องคงเหลือเฉลี่ย"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(407, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(193, 13)
        Me.Label3.TabIndex = 218
        Me.Label3.Text = "ห้องคงเหลือแต่ละวันแยกประเภทห้องพัก"
        '
        'Frm_seekroomrsv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GridControlRoom)
        Me.Controls.Add(Me.GridControlPlan)
        Me.Controls.Add(Me.GridControlAVGRoom)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_seekroomrsv"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหาห้องพักคงเหลือตามประเภทห้อง"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControlAVGRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAVGRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridControlAVGRoom As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAVGRoom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AVGtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AVGtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AVGAll As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents AVGRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents AVGIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit11 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents AVGNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit12 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents AVGremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit13 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit14 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GridControlPlan As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPlan As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Allroom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents AllRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents AllIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents AllNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Allremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridControlRoom As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRoom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Gtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Gtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GAll As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GRSV As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GIN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GNouse As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Gremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboRoomtypecode As System.Windows.Forms.ComboBox
End Class
