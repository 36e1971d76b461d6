Partial Class Frm_stcode
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_stcode))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnSeekcode = New System.Windows.Forms.Button
        Me.TxtStcode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtStdes = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtStname = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtMinquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtMaxquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.ComboCuttype = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ComboCosttype = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtStdcost = New DevExpress.XtraEditors.CalcEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtStquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtExpdate = New DevExpress.XtraEditors.CalcEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtStcomments = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnOpenfile = New System.Windows.Forms.Button
        Me.TxtStpictpath = New System.Windows.Forms.TextBox
        Me.Picture = New System.Windows.Forms.PictureBox
        Me.TxtStcount = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtStgroupcode = New System.Windows.Forms.TextBox
        Me.BtnSeekgroupcode = New System.Windows.Forms.Button
        Me.TxtTotalstquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.BtnSeekIncomecode = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtIncomecode = New System.Windows.Forms.TextBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnSortItem = New System.Windows.Forms.Button
        Me.BtnRemoveItem = New System.Windows.Forms.Button
        Me.BtnAddItem = New System.Windows.Forms.Button
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Usecount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcut = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceA = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceB = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceC = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceD = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PriceE = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemComboBox = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GridControlRoomstock = New DevExpress.XtraGrid.GridControl
        Me.GridViewRoomstock = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Roomcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpRoomcode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Roomstquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpRoomstquan = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.BtnRemoveRoomcode = New System.Windows.Forms.Button
        Me.BtnAddItemRoomcode = New System.Windows.Forms.Button
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtMinquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMaxquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStdcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtExpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalstquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlRoomstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoomstock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpRoomcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpRoomstquan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(87, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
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
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(275, 38)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 113
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnSeekcode
        '
        Me.BtnSeekcode.Image = CType(resources.GetObject("BtnSeekcode.Image"), System.Drawing.Image)
        Me.BtnSeekcode.Location = New System.Drawing.Point(308, 38)
        Me.BtnSeekcode.Name = "BtnSeekcode"
        Me.BtnSeekcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekcode.TabIndex = 112
        Me.BtnSeekcode.TabStop = False
        Me.BtnSeekcode.UseVisualStyleBackColor = True
        '
        'TxtStcode
        '
        Me.TxtStcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStcode.Location = New System.Drawing.Point(122, 39)
        Me.TxtStcode.MaxLength = 15
        Me.TxtStcode.Name = "TxtStcode"
        Me.TxtStcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtStcode.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "รหัสสินค้า"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "รายละเอียด"
        '
        'TxtStdes
        '
        Me.TxtStdes.Location = New System.Drawing.Point(122, 65)
        Me.TxtStdes.MaxLength = 100
        Me.TxtStdes.Name = "TxtStdes"
        Me.TxtStdes.Size = New System.Drawing.Size(398, 20)
        Me.TxtStdes.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 117
        Me.Label3.Text = "ชื่อเรียก"
        '
        'TxtStname
        '
        Me.TxtStname.Location = New System.Drawing.Point(122, 90)
        Me.TxtStname.MaxLength = 80
        Me.TxtStname.Name = "TxtStname"
        Me.TxtStname.Size = New System.Drawing.Size(398, 20)
        Me.TxtStname.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 119
        Me.Label4.Text = "รหัสกลุ่มสินค้า"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "จำนวนต่ำสุด"
        '
        'TxtMinquan
        '
        Me.TxtMinquan.Location = New System.Drawing.Point(122, 140)
        Me.TxtMinquan.Name = "TxtMinquan"
        Me.TxtMinquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMinquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMinquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtMinquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMinquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtMinquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMinquan.Size = New System.Drawing.Size(147, 20)
        Me.TxtMinquan.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(276, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 13)
        Me.Label6.TabIndex = 124
        Me.Label6.Text = "จำนวนสูงสุด"
        '
        'TxtMaxquan
        '
        Me.TxtMaxquan.Location = New System.Drawing.Point(383, 140)
        Me.TxtMaxquan.Name = "TxtMaxquan"
        Me.TxtMaxquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMaxquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMaxquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtMaxquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaxquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtMaxquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMaxquan.Size = New System.Drawing.Size(137, 20)
        Me.TxtMaxquan.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 13)
        Me.Label7.TabIndex = 126
        Me.Label7.Text = "ตัดสต็อก"
        '
        'ComboCuttype
        '
        Me.ComboCuttype.FormattingEnabled = True
        Me.ComboCuttype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboCuttype.Location = New System.Drawing.Point(122, 166)
        Me.ComboCuttype.Name = "ComboCuttype"
        Me.ComboCuttype.Size = New System.Drawing.Size(147, 21)
        Me.ComboCuttype.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(276, 170)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 13)
        Me.Label8.TabIndex = 128
        Me.Label8.Text = "ชนิดต้นทุน"
        '
        'ComboCosttype
        '
        Me.ComboCosttype.FormattingEnabled = True
        Me.ComboCosttype.Items.AddRange(New Object() {"1 = ต้นทุนมาตราฐาน", "2 = ต้นทุนเฉลี่ย", "3 = ไม่คิดต้นทุน"})
        Me.ComboCosttype.Location = New System.Drawing.Point(383, 166)
        Me.ComboCosttype.Name = "ComboCosttype"
        Me.ComboCosttype.Size = New System.Drawing.Size(137, 21)
        Me.ComboCosttype.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 197)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 13)
        Me.Label9.TabIndex = 130
        Me.Label9.Text = "ราคาทุนมาตราฐาน"
        '
        'TxtStdcost
        '
        Me.TxtStdcost.Location = New System.Drawing.Point(122, 193)
        Me.TxtStdcost.Name = "TxtStdcost"
        Me.TxtStdcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStdcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStdcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStdcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStdcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtStdcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStdcost.Size = New System.Drawing.Size(147, 20)
        Me.TxtStdcost.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(276, 197)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(101, 13)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "จ.น.คงเหลือคลังหลัก"
        '
        'TxtStquan
        '
        Me.TxtStquan.Location = New System.Drawing.Point(383, 193)
        Me.TxtStquan.Name = "TxtStquan"
        Me.TxtStquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtStquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtStquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStquan.Size = New System.Drawing.Size(137, 20)
        Me.TxtStquan.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(276, 223)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 13)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "หน่วยนับหลัก"
        '
        'TxtExpdate
        '
        Me.TxtExpdate.Location = New System.Drawing.Point(122, 245)
        Me.TxtExpdate.Name = "TxtExpdate"
        Me.TxtExpdate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtExpdate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtExpdate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtExpdate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtExpdate.Properties.EditFormat.FormatString = "n2"
        Me.TxtExpdate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtExpdate.Size = New System.Drawing.Size(147, 20)
        Me.TxtExpdate.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 274)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 136
        Me.Label12.Text = "หมายเหตุ"
        '
        'TxtStcomments
        '
        Me.TxtStcomments.Location = New System.Drawing.Point(122, 271)
        Me.TxtStcomments.MaxLength = 100
        Me.TxtStcomments.Name = "TxtStcomments"
        Me.TxtStcomments.Size = New System.Drawing.Size(398, 20)
        Me.TxtStcomments.TabIndex = 14
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 299)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 13)
        Me.Label13.TabIndex = 138
        Me.Label13.Text = "แฟ้มรูปภาพ"
        '
        'BtnOpenfile
        '
        Me.BtnOpenfile.Image = CType(resources.GetObject("BtnOpenfile.Image"), System.Drawing.Image)
        Me.BtnOpenfile.Location = New System.Drawing.Point(803, 294)
        Me.BtnOpenfile.Name = "BtnOpenfile"
        Me.BtnOpenfile.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenfile.TabIndex = 147
        Me.BtnOpenfile.TabStop = False
        Me.BtnOpenfile.UseVisualStyleBackColor = True
        '
        'TxtStpictpath
        '
        Me.TxtStpictpath.AcceptsReturn = True
        Me.TxtStpictpath.Location = New System.Drawing.Point(122, 296)
        Me.TxtStpictpath.MaxLength = 100
        Me.TxtStpictpath.Name = "TxtStpictpath"
        Me.TxtStpictpath.Size = New System.Drawing.Size(675, 20)
        Me.TxtStpictpath.TabIndex = 15
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(555, 65)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(275, 223)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Picture.TabIndex = 148
        Me.Picture.TabStop = False
        '
        'TxtStcount
        '
        Me.TxtStcount.Location = New System.Drawing.Point(383, 219)
        Me.TxtStcount.MaxLength = 80
        Me.TxtStcount.Name = "TxtStcount"
        Me.TxtStcount.Size = New System.Drawing.Size(137, 20)
        Me.TxtStcount.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 249)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 13)
        Me.Label14.TabIndex = 155
        Me.Label14.Text = "จ.น.วันหมดอายุ"
        '
        'TxtStgroupcode
        '
        Me.TxtStgroupcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStgroupcode.Location = New System.Drawing.Point(122, 114)
        Me.TxtStgroupcode.MaxLength = 15
        Me.TxtStgroupcode.Name = "TxtStgroupcode"
        Me.TxtStgroupcode.Size = New System.Drawing.Size(147, 20)
        Me.TxtStgroupcode.TabIndex = 3
        '
        'BtnSeekgroupcode
        '
        Me.BtnSeekgroupcode.Image = CType(resources.GetObject("BtnSeekgroupcode.Image"), System.Drawing.Image)
        Me.BtnSeekgroupcode.Location = New System.Drawing.Point(275, 113)
        Me.BtnSeekgroupcode.Name = "BtnSeekgroupcode"
        Me.BtnSeekgroupcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekgroupcode.TabIndex = 157
        Me.BtnSeekgroupcode.TabStop = False
        Me.BtnSeekgroupcode.UseVisualStyleBackColor = True
        '
        'TxtTotalstquan
        '
        Me.TxtTotalstquan.Location = New System.Drawing.Point(122, 219)
        Me.TxtTotalstquan.Name = "TxtTotalstquan"
        Me.TxtTotalstquan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalstquan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalstquan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalstquan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalstquan.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalstquan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalstquan.Size = New System.Drawing.Size(147, 20)
        Me.TxtTotalstquan.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 223)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 159
        Me.Label15.Text = "จ.น.คงเหลือทั้งหมด"
        '
        'BtnSeekIncomecode
        '
        Me.BtnSeekIncomecode.Image = CType(resources.GetObject("BtnSeekIncomecode.Image"), System.Drawing.Image)
        Me.BtnSeekIncomecode.Location = New System.Drawing.Point(522, 244)
        Me.BtnSeekIncomecode.Name = "BtnSeekIncomecode"
        Me.BtnSeekIncomecode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekIncomecode.TabIndex = 161
        Me.BtnSeekIncomecode.TabStop = False
        Me.BtnSeekIncomecode.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(276, 249)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 13)
        Me.Label16.TabIndex = 162
        Me.Label16.Text = "รหัสรายได้"
        '
        'TxtIncomecode
        '
        Me.TxtIncomecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIncomecode.Location = New System.Drawing.Point(383, 245)
        Me.TxtIncomecode.MaxLength = 15
        Me.TxtIncomecode.Name = "TxtIncomecode"
        Me.TxtIncomecode.Size = New System.Drawing.Size(137, 20)
        Me.TxtIncomecode.TabIndex = 13
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Location = New System.Drawing.Point(7, 322)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(830, 240)
        Me.TabControl.TabIndex = 18
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnSortItem)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(822, 214)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ราคาสินค้า"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnSortItem
        '
        Me.BtnSortItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnSortItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BtnSortItem.Location = New System.Drawing.Point(73, 185)
        Me.BtnSortItem.Name = "BtnSortItem"
        Me.BtnSortItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnSortItem.TabIndex = 156
        Me.BtnSortItem.TabStop = False
        Me.BtnSortItem.Text = "i"
        Me.BtnSortItem.UseVisualStyleBackColor = True
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(41, 185)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 155
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItem.Location = New System.Drawing.Point(8, 185)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 154
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.EmbeddedNavigator.Name = ""
        Me.GridControl.Location = New System.Drawing.Point(6, 9)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemButtonEdit1, Me.RepositoryItemComboBox, Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10, Me.RepositoryItemCalcEdit11, Me.RepositoryItemComboBox1})
        Me.GridControl.Size = New System.Drawing.Size(810, 171)
        Me.GridControl.TabIndex = 0
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Stitem, Me.Usecount, Me.Stcut, Me.PriceA, Me.PriceB, Me.PriceC, Me.PriceD, Me.PriceE})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Stitem
        '
        Me.Stitem.Caption = "No."
        Me.Stitem.FieldName = "Stitem"
        Me.Stitem.Name = "Stitem"
        Me.Stitem.OptionsColumn.AllowEdit = False
        Me.Stitem.OptionsColumn.AllowFocus = False
        Me.Stitem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.True
        Me.Stitem.OptionsColumn.FixedWidth = True
        Me.Stitem.OptionsColumn.ShowInCustomizationForm = False
        Me.Stitem.OptionsFilter.AllowAutoFilter = False
        Me.Stitem.OptionsFilter.AllowFilter = False
        Me.Stitem.Visible = True
        Me.Stitem.VisibleIndex = 0
        Me.Stitem.Width = 30
        '
        'Usecount
        '
        Me.Usecount.Caption = "หน่วยนับเรียกใช้"
        Me.Usecount.FieldName = "Usecount"
        Me.Usecount.Name = "Usecount"
        Me.Usecount.OptionsColumn.FixedWidth = True
        Me.Usecount.OptionsColumn.ShowInCustomizationForm = False
        Me.Usecount.OptionsFilter.AllowAutoFilter = False
        Me.Usecount.OptionsFilter.AllowFilter = False
        Me.Usecount.Visible = True
        Me.Usecount.VisibleIndex = 1
        Me.Usecount.Width = 90
        '
        'Stcut
        '
        Me.Stcut.Caption = "อัตราส่วนตัดสต็อก"
        Me.Stcut.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Stcut.FieldName = "Stcut"
        Me.Stcut.Name = "Stcut"
        Me.Stcut.OptionsColumn.FixedWidth = True
        Me.Stcut.OptionsFilter.AllowAutoFilter = False
        Me.Stcut.OptionsFilter.AllowFilter = False
        Me.Stcut.Visible = True
        Me.Stcut.VisibleIndex = 2
        Me.Stcut.Width = 70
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
        'PriceA
        '
        Me.PriceA.Caption = "ราคา A"
        Me.PriceA.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.PriceA.FieldName = "PriceA"
        Me.PriceA.Name = "PriceA"
        Me.PriceA.OptionsColumn.FixedWidth = True
        Me.PriceA.OptionsFilter.AllowAutoFilter = False
        Me.PriceA.OptionsFilter.AllowFilter = False
        Me.PriceA.Visible = True
        Me.PriceA.VisibleIndex = 3
        Me.PriceA.Width = 65
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'PriceB
        '
        Me.PriceB.Caption = "ราคา B"
        Me.PriceB.ColumnEdit = Me.RepositoryItemCalcEdit8
        Me.PriceB.FieldName = "PriceB"
        Me.PriceB.Name = "PriceB"
        Me.PriceB.OptionsColumn.FixedWidth = True
        Me.PriceB.OptionsFilter.AllowAutoFilter = False
        Me.PriceB.OptionsFilter.AllowFilter = False
        Me.PriceB.Visible = True
        Me.PriceB.VisibleIndex = 4
        Me.PriceB.Width = 63
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'PriceC
        '
        Me.PriceC.Caption = "ราคา C"
        Me.PriceC.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.PriceC.FieldName = "PriceC"
        Me.PriceC.Name = "PriceC"
        Me.PriceC.OptionsColumn.FixedWidth = True
        Me.PriceC.OptionsFilter.AllowAutoFilter = False
        Me.PriceC.OptionsFilter.AllowFilter = False
        Me.PriceC.Visible = True
        Me.PriceC.VisibleIndex = 5
        Me.PriceC.Width = 65
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'PriceD
        '
        Me.PriceD.Caption = "ราคา D"
        Me.PriceD.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.PriceD.FieldName = "PriceD"
        Me.PriceD.Name = "PriceD"
        Me.PriceD.OptionsColumn.FixedWidth = True
        Me.PriceD.OptionsFilter.AllowAutoFilter = False
        Me.PriceD.OptionsFilter.AllowFilter = False
        Me.PriceD.Visible = True
        Me.PriceD.VisibleIndex = 6
        Me.PriceD.Width = 65
        '
        'RepositoryItemCalcEdit10
        '
        Me.RepositoryItemCalcEdit10.AutoHeight = False
        Me.RepositoryItemCalcEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit10.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.Name = "RepositoryItemCalcEdit10"
        '
        'PriceE
        '
        Me.PriceE.Caption = "ราคา E"
        Me.PriceE.ColumnEdit = Me.RepositoryItemCalcEdit11
        Me.PriceE.FieldName = "PriceE"
        Me.PriceE.Name = "PriceE"
        Me.PriceE.OptionsColumn.FixedWidth = True
        Me.PriceE.OptionsFilter.AllowAutoFilter = False
        Me.PriceE.OptionsFilter.AllowFilter = False
        Me.PriceE.Visible = True
        Me.PriceE.VisibleIndex = 7
        Me.PriceE.Width = 65
        '
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'RepositoryItemComboBox
        '
        Me.RepositoryItemComboBox.AutoHeight = False
        Me.RepositoryItemComboBox.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox.Items.AddRange(New Object() {"1 = มือถือ", "2 = ที่บ้าน", "3 = ที่ทำงาน", "4 = แฟกซ์", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox.Name = "RepositoryItemComboBox"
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
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemComboBox1.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Y", "N"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GridControlRoomstock)
        Me.TabPage3.Controls.Add(Me.BtnRemoveRoomcode)
        Me.TabPage3.Controls.Add(Me.BtnAddItemRoomcode)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(822, 214)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "คลังสินค้าในห้องพัก"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GridControlRoomstock
        '
        Me.GridControlRoomstock.EmbeddedNavigator.Name = ""
        Me.GridControlRoomstock.Location = New System.Drawing.Point(7, 8)
        Me.GridControlRoomstock.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoomstock.MainView = Me.GridViewRoomstock
        Me.GridControlRoomstock.Name = "GridControlRoomstock"
        Me.GridControlRoomstock.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpRoomcode, Me.RpRoomstquan})
        Me.GridControlRoomstock.Size = New System.Drawing.Size(809, 172)
        Me.GridControlRoomstock.TabIndex = 0
        Me.GridControlRoomstock.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRoomstock})
        '
        'GridViewRoomstock
        '
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewRoomstock.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewRoomstock.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoomstock.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoomstock.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRoomstock.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewRoomstock.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewRoomstock.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoomstock.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRoomstock.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRoomstock.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewRoomstock.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRoomstock.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRoomstock.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRoomstock.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRoomstock.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewRoomstock.Appearance.Row.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.Row.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewRoomstock.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRoomstock.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewRoomstock.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewRoomstock.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRoomstock.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewRoomstock.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Roomcode, Me.Roomstquan})
        Me.GridViewRoomstock.GridControl = Me.GridControlRoomstock
        Me.GridViewRoomstock.Name = "GridViewRoomstock"
        Me.GridViewRoomstock.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRoomstock.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRoomstock.OptionsCustomization.AllowGroup = False
        Me.GridViewRoomstock.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewRoomstock.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRoomstock.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRoomstock.OptionsView.ShowGroupPanel = False
        Me.GridViewRoomstock.OptionsView.ShowIndicator = False
        Me.GridViewRoomstock.PaintStyleName = "Office2003"
        '
        'Roomcode
        '
        Me.Roomcode.Caption = "รหัสห้องพัก"
        Me.Roomcode.ColumnEdit = Me.RpRoomcode
        Me.Roomcode.FieldName = "Roomcode"
        Me.Roomcode.Name = "Roomcode"
        Me.Roomcode.OptionsColumn.FixedWidth = True
        Me.Roomcode.OptionsColumn.ShowInCustomizationForm = False
        Me.Roomcode.OptionsFilter.AllowAutoFilter = False
        Me.Roomcode.OptionsFilter.AllowFilter = False
        Me.Roomcode.Visible = True
        Me.Roomcode.VisibleIndex = 0
        Me.Roomcode.Width = 180
        '
        'RpRoomcode
        '
        Me.RpRoomcode.AutoHeight = False
        Me.RpRoomcode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpRoomcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpRoomcode.Name = "RpRoomcode"
        '
        'Roomstquan
        '
        Me.Roomstquan.Caption = "จำนวนคงเหลือ"
        Me.Roomstquan.ColumnEdit = Me.RpRoomstquan
        Me.Roomstquan.DisplayFormat.FormatString = "n2"
        Me.Roomstquan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Roomstquan.FieldName = "Roomstquan"
        Me.Roomstquan.Name = "Roomstquan"
        Me.Roomstquan.OptionsColumn.FixedWidth = True
        Me.Roomstquan.OptionsFilter.AllowAutoFilter = False
        Me.Roomstquan.OptionsFilter.AllowFilter = False
        Me.Roomstquan.SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.Roomstquan.Visible = True
        Me.Roomstquan.VisibleIndex = 1
        Me.Roomstquan.Width = 180
        '
        'RpRoomstquan
        '
        Me.RpRoomstquan.AutoHeight = False
        Me.RpRoomstquan.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpRoomstquan.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.RpRoomstquan.Name = "RpRoomstquan"
        '
        'BtnRemoveRoomcode
        '
        Me.BtnRemoveRoomcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveRoomcode.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveRoomcode.Location = New System.Drawing.Point(41, 185)
        Me.BtnRemoveRoomcode.Name = "BtnRemoveRoomcode"
        Me.BtnRemoveRoomcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveRoomcode.TabIndex = 201
        Me.BtnRemoveRoomcode.TabStop = False
        Me.BtnRemoveRoomcode.Text = "-"
        Me.BtnRemoveRoomcode.UseVisualStyleBackColor = True
        '
        'BtnAddItemRoomcode
        '
        Me.BtnAddItemRoomcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItemRoomcode.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BtnAddItemRoomcode.Location = New System.Drawing.Point(8, 185)
        Me.BtnAddItemRoomcode.Name = "BtnAddItemRoomcode"
        Me.BtnAddItemRoomcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItemRoomcode.TabIndex = 200
        Me.BtnAddItemRoomcode.TabStop = False
        Me.BtnAddItemRoomcode.Text = "+"
        Me.BtnAddItemRoomcode.UseVisualStyleBackColor = True
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'Frm_stcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.BtnSeekIncomecode)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.TxtIncomecode)
        Me.Controls.Add(Me.TxtTotalstquan)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.BtnSeekgroupcode)
        Me.Controls.Add(Me.TxtStgroupcode)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TxtStcount)
        Me.Controls.Add(Me.Picture)
        Me.Controls.Add(Me.BtnOpenfile)
        Me.Controls.Add(Me.TxtStpictpath)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtStcomments)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtExpdate)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TxtStquan)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TxtStdcost)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ComboCosttype)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboCuttype)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtMaxquan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtMinquan)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtStname)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtStdes)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnAutorun)
        Me.Controls.Add(Me.BtnSeekcode)
        Me.Controls.Add(Me.TxtStcode)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_stcode"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกรหัสสินค้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtMinquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMaxquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStdcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtExpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalstquan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlRoomstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoomstock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpRoomcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpRoomstquan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
