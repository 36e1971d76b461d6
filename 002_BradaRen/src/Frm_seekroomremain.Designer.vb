<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_seekroomremain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_seekroomremain))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnSeek = New System.Windows.Forms.Button
        Me.BtnSeekroom = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ComboRoomtypecode = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit
        Me.TxtSeekroom = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.GridControlRoom = New DevExpress.XtraGrid.GridControl
        Me.GridViewRoom = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Roomcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Floordes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Builddes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomstatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Beginday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Endday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalnight = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Refdoc = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GridControlSubPlan = New DevExpress.XtraGrid.GridControl
        Me.GridViewSubPlan = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Gtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Gtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GAll = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GRSV = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GNouse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Gremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemDateEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridControlPlan = New DevExpress.XtraGrid.GridControl
        Me.GridViewPlan = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.Allroom = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.AllRSV = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.AllIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.AllNouse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Allremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlSubPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSubPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(341, 22)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(33, 25)
        Me.BtnSeek.TabIndex = 209
        Me.ToolTip.SetToolTip(Me.BtnSeek, "คำนวณ")
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'BtnSeekroom
        '
        Me.BtnSeekroom.Image = CType(resources.GetObject("BtnSeekroom.Image"), System.Drawing.Image)
        Me.BtnSeekroom.Location = New System.Drawing.Point(548, 21)
        Me.BtnSeekroom.Name = "BtnSeekroom"
        Me.BtnSeekroom.Size = New System.Drawing.Size(33, 25)
        Me.BtnSeekroom.TabIndex = 210
        Me.ToolTip.SetToolTip(Me.BtnSeekroom, "คำนวณ")
        Me.BtnSeekroom.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ComboRoomtypecode)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.BtnSeekroom)
        Me.GroupBox1.Controls.Add(Me.TxtEndday)
        Me.GroupBox1.Controls.Add(Me.BtnSeek)
        Me.GroupBox1.Controls.Add(Me.TxtSeekroom)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtBeginday)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(821, 62)
        Me.GroupBox1.TabIndex = 210
        Me.GroupBox1.TabStop = False
        '
        'ComboRoomtypecode
        '
        Me.ComboRoomtypecode.FormattingEnabled = True
        Me.ComboRoomtypecode.Location = New System.Drawing.Point(682, 25)
        Me.ComboRoomtypecode.Name = "ComboRoomtypecode"
        Me.ComboRoomtypecode.Size = New System.Drawing.Size(130, 21)
        Me.ComboRoomtypecode.TabIndex = 212
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(587, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 13)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "ค้นหาประเภทห้อง"
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(227, 24)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday.Size = New System.Drawing.Size(108, 20)
        Me.TxtEndday.TabIndex = 202
        '
        'TxtSeekroom
        '
        Me.TxtSeekroom.Location = New System.Drawing.Point(457, 24)
        Me.TxtSeekroom.Name = "TxtSeekroom"
        Me.TxtSeekroom.Size = New System.Drawing.Size(85, 20)
        Me.TxtSeekroom.TabIndex = 205
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(380, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 204
        Me.Label2.Text = "ค้นหารหัสห้อง"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(181, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 203
        Me.Label1.Text = "ถึงวันที่"
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(67, 24)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday.Size = New System.Drawing.Size(108, 20)
        Me.TxtBeginday.TabIndex = 199
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 28)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 200
        Me.Label11.Text = "ตั้งแต่วันที่"
        '
        'GridControlRoom
        '
        '
        'GridControlRoom.EmbeddedNavigator
        '
        Me.GridControlRoom.EmbeddedNavigator.Name = ""
        Me.GridControlRoom.Location = New System.Drawing.Point(12, 120)
        Me.GridControlRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoom.MainView = Me.GridViewRoom
        Me.GridControlRoom.Name = "GridControlRoom"
        Me.GridControlRoom.Size = New System.Drawing.Size(821, 204)
        Me.GridControlRoom.TabIndex = 211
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
        Me.GridViewRoom.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Roomcode, Me.Roomname, Me.Roomtypecode, Me.Roomtypedes, Me.Floordes, Me.Builddes, Me.Roomstatus, Me.Beginday, Me.Endday, Me.Totalnight, Me.Refdoc})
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
        Me.Roomcode.Caption = "รหัสห้องพัก"
        Me.Roomcode.FieldName = "Roomcode"
        Me.Roomcode.Name = "Roomcode"
        Me.Roomcode.OptionsColumn.AllowEdit = False
        Me.Roomcode.OptionsColumn.AllowFocus = False
        Me.Roomcode.OptionsFilter.AllowAutoFilter = False
        Me.Roomcode.OptionsFilter.AllowFilter = False
        Me.Roomcode.Visible = True
        Me.Roomcode.VisibleIndex = 0
        Me.Roomcode.Width = 81
        '
        'Roomname
        '
        Me.Roomname.Caption = "ชื่อห้องพัก"
        Me.Roomname.FieldName = "Roomname"
        Me.Roomname.Name = "Roomname"
        Me.Roomname.OptionsColumn.AllowEdit = False
        Me.Roomname.OptionsColumn.AllowFocus = False
        Me.Roomname.OptionsFilter.AllowAutoFilter = False
        Me.Roomname.OptionsFilter.AllowFilter = False
        Me.Roomname.Visible = True
        Me.Roomname.VisibleIndex = 1
        Me.Roomname.Width = 113
        '
        'Roomtypecode
        '
        Me.Roomtypecode.Caption = "รหัสประเภทห้องพัก"
        Me.Roomtypecode.FieldName = "Roomtypecode"
        Me.Roomtypecode.Name = "Roomtypecode"
        Me.Roomtypecode.OptionsColumn.AllowEdit = False
        Me.Roomtypecode.OptionsColumn.AllowFocus = False
        Me.Roomtypecode.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypecode.OptionsFilter.AllowFilter = False
        '
        'Roomtypedes
        '
        Me.Roomtypedes.Caption = "ประเภทห้องพัก"
        Me.Roomtypedes.FieldName = "Roomtypedes"
        Me.Roomtypedes.Name = "Roomtypedes"
        Me.Roomtypedes.OptionsColumn.AllowEdit = False
        Me.Roomtypedes.OptionsColumn.AllowFocus = False
        Me.Roomtypedes.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypedes.OptionsFilter.AllowFilter = False
        Me.Roomtypedes.Visible = True
        Me.Roomtypedes.VisibleIndex = 2
        Me.Roomtypedes.Width = 108
        '
        'Floordes
        '
        Me.Floordes.Caption = "ชั้นห้องพัก"
        Me.Floordes.FieldName = "Floordes"
        Me.Floordes.Name = "Floordes"
        Me.Floordes.OptionsColumn.AllowEdit = False
        Me.Floordes.OptionsColumn.AllowFocus = False
        Me.Floordes.OptionsFilter.AllowAutoFilter = False
        Me.Floordes.OptionsFilter.AllowFilter = False
        Me.Floordes.Visible = True
        Me.Floordes.VisibleIndex = 3
        Me.Floordes.Width = 72
        '
        'Builddes
        '
        Me.Builddes.Caption = "อาคาร"
        Me.Builddes.FieldName = "Builddes"
        Me.Builddes.Name = "Builddes"
        Me.Builddes.OptionsColumn.AllowEdit = False
        Me.Builddes.OptionsColumn.AllowFocus = False
        Me.Builddes.OptionsFilter.AllowAutoFilter = False
        Me.Builddes.OptionsFilter.AllowFilter = False
        Me.Builddes.Visible = True
        Me.Builddes.VisibleIndex = 4
        Me.Builddes.Width = 83
        '
        'Roomstatus
        '
        Me.Roomstatus.Caption = "สถานะ"
        Me.Roomstatus.FieldName = "Roomstatus"
        Me.Roomstatus.Name = "Roomstatus"
        Me.Roomstatus.OptionsColumn.AllowEdit = False
        Me.Roomstatus.OptionsColumn.AllowFocus = False
        Me.Roomstatus.OptionsFilter.AllowAutoFilter = False
        Me.Roomstatus.OptionsFilter.AllowFilter = False
        Me.Roomstatus.Visible = True
        Me.Roomstatus.VisibleIndex = 5
        Me.Roomstatus.Width = 77
        '
        'Beginday
        '
        Me.Beginday.Caption = "IN Day"
        Me.Beginday.FieldName = "Beginday"
        Me.Beginday.Name = "Beginday"
        Me.Beginday.OptionsColumn.AllowEdit = False
        Me.Beginday.OptionsColumn.AllowFocus = False
        Me.Beginday.OptionsFilter.AllowAutoFilter = False
        Me.Beginday.OptionsFilter.AllowFilter = False
        Me.Beginday.Visible = True
        Me.Beginday.VisibleIndex = 6
        Me.Beginday.Width = 77
        '
        'Endday
        '
        Me.Endday.Caption = "OUT Day"
        Me.Endday.FieldName = "Endday"
        Me.Endday.Name = "Endday"
        Me.Endday.OptionsColumn.AllowEdit = False
        Me.Endday.OptionsColumn.AllowFocus = False
        Me.Endday.OptionsFilter.AllowAutoFilter = False
        Me.Endday.OptionsFilter.AllowFilter = False
        Me.Endday.Visible = True
        Me.Endday.VisibleIndex = 7
        Me.Endday.Width = 69
        '
        'Totalnight
        '
        Me.Totalnight.Caption = "จน.คืน"
        Me.Totalnight.FieldName = "Totalnight"
        Me.Totalnight.Name = "Totalnight"
        Me.Totalnight.OptionsColumn.AllowEdit = False
        Me.Totalnight.OptionsColumn.AllowFocus = False
        Me.Totalnight.OptionsFilter.AllowAutoFilter = False
        Me.Totalnight.OptionsFilter.AllowFilter = False
        Me.Totalnight.Visible = True
        Me.Totalnight.VisibleIndex = 8
        Me.Totalnight.Width = 52
        '
        'Refdoc
        '
        Me.Refdoc.Caption = "อ้างถึงเอกสาร"
        Me.Refdoc.FieldName = "Refdoc"
        Me.Refdoc.Name = "Refdoc"
        Me.Refdoc.OptionsColumn.AllowEdit = False
        Me.Refdoc.OptionsColumn.AllowFocus = False
        Me.Refdoc.OptionsFilter.AllowAutoFilter = False
        Me.Refdoc.OptionsFilter.AllowFilter = False
        Me.Refdoc.Visible = True
        Me.Refdoc.VisibleIndex = 9
        Me.Refdoc.Width = 87
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(410, 336)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 13)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "ห้องคงเหลือแต่ละวันแยกประเภทห้องพัก"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(12, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 13)
        Me.Label5.TabIndex = 221
        Me.Label5.Text = "จำนวนห้องคงเหลือแต่ละวัน"
        '
        'GridControlSubPlan
        '
        '
        'GridControlSubPlan.EmbeddedNavigator
        '
        Me.GridControlSubPlan.EmbeddedNavigator.Name = ""
        Me.GridControlSubPlan.Location = New System.Drawing.Point(413, 352)
        Me.GridControlSubPlan.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSubPlan.MainView = Me.GridViewSubPlan
        Me.GridControlSubPlan.Name = "GridControlSubPlan"
        Me.GridControlSubPlan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit15, Me.RepositoryItemDateEdit5, Me.RepositoryItemDateEdit6, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemCalcEdit4})
        Me.GridControlSubPlan.Size = New System.Drawing.Size(420, 207)
        Me.GridControlSubPlan.TabIndex = 220
        Me.GridControlSubPlan.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSubPlan})
        '
        'GridViewSubPlan
        '
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSubPlan.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSubPlan.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubPlan.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubPlan.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSubPlan.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSubPlan.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSubPlan.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubPlan.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSubPlan.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSubPlan.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSubPlan.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSubPlan.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSubPlan.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSubPlan.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSubPlan.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSubPlan.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewSubPlan.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSubPlan.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSubPlan.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSubPlan.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSubPlan.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSubPlan.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Gtypecode, Me.Gtypedes, Me.GAll, Me.GRSV, Me.GIN, Me.GNouse, Me.Gremain})
        Me.GridViewSubPlan.GridControl = Me.GridControlSubPlan
        Me.GridViewSubPlan.Name = "GridViewSubPlan"
        Me.GridViewSubPlan.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSubPlan.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSubPlan.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewSubPlan.OptionsCustomization.AllowGroup = False
        Me.GridViewSubPlan.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSubPlan.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSubPlan.OptionsView.ShowGroupPanel = False
        Me.GridViewSubPlan.PaintStyleName = "Office2003"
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
        'GridControlPlan
        '
        '
        'GridControlPlan.EmbeddedNavigator
        '
        Me.GridControlPlan.EmbeddedNavigator.Name = ""
        Me.GridControlPlan.Location = New System.Drawing.Point(12, 352)
        Me.GridControlPlan.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPlan.MainView = Me.GridViewPlan
        Me.GridControlPlan.Name = "GridControlPlan"
        Me.GridControlPlan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit5, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10})
        Me.GridControlPlan.Size = New System.Drawing.Size(392, 207)
        Me.GridControlPlan.TabIndex = 219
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
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(12, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 223
        Me.Label6.Text = "ห้องพัก"
        '
        'Frm_seekroomremain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GridControlSubPlan)
        Me.Controls.Add(Me.GridControlPlan)
        Me.Controls.Add(Me.GridControlRoom)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_seekroomremain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ค้นหาห้องพักคงเหลือ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlSubPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSubPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridControlRoom As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewRoom As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Roomcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomtypecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomtypedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Floordes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Builddes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Roomstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Beginday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Endday As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalnight As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Refdoc As DevExpress.XtraGrid.Columns.GridColumn
    Public WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Public WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSeekroom As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekroom As System.Windows.Forms.Button
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboRoomtypecode As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GridControlSubPlan As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSubPlan As DevExpress.XtraGrid.Views.Grid.GridView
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
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
