<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_docno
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_docno))
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtApdocref = New System.Windows.Forms.TextBox
        Me.TxtApdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtStcoderun = New DevExpress.XtraEditors.CalcEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtStcoderef = New System.Windows.Forms.TextBox
        Me.TxtOpendocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtOpendocref = New System.Windows.Forms.TextBox
        Me.TxtRecvstdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtRecvstdocref = New System.Windows.Forms.TextBox
        Me.TxtArdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtArdocref = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtHousekeepingdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtHousekeepingdocref = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtOpenstroomdocref = New System.Windows.Forms.TextBox
        Me.TxtOpenstroomdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtReservationdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtReservationdocref = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtFoliodocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtFoliodocref = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTempdocref = New System.Windows.Forms.TextBox
        Me.TxtTempdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtTaxdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTaxdocref = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtRepairdocref = New System.Windows.Forms.TextBox
        Me.TxtRepairdocrun = New DevExpress.XtraEditors.CalcEdit
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripAdd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        CType(Me.TxtApdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStcoderun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOpendocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRecvstdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TxtHousekeepingdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOpenstroomdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReservationdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFoliodocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTempdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRepairdocrun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "เลขที่รหัสผู้จำหน่าย"
        '
        'TxtApdocref
        '
        Me.TxtApdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtApdocref.Location = New System.Drawing.Point(206, 47)
        Me.TxtApdocref.MaxLength = 20
        Me.TxtApdocref.Name = "TxtApdocref"
        Me.TxtApdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtApdocref.TabIndex = 2
        '
        'TxtApdocrun
        '
        Me.TxtApdocrun.Location = New System.Drawing.Point(364, 47)
        Me.TxtApdocrun.Name = "TxtApdocrun"
        Me.TxtApdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtApdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtApdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtApdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtApdocrun.Properties.NullText = "0"
        Me.TxtApdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtApdocrun.TabIndex = 3
        '
        'TxtStcoderun
        '
        Me.TxtStcoderun.Location = New System.Drawing.Point(364, 73)
        Me.TxtStcoderun.Name = "TxtStcoderun"
        Me.TxtStcoderun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtStcoderun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtStcoderun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcoderun.Properties.EditFormat.FormatString = "n2"
        Me.TxtStcoderun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtStcoderun.Properties.NullText = "0"
        Me.TxtStcoderun.Size = New System.Drawing.Size(137, 20)
        Me.TxtStcoderun.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "เลขที่รหัสสินค้า"
        '
        'TxtStcoderef
        '
        Me.TxtStcoderef.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtStcoderef.Location = New System.Drawing.Point(206, 73)
        Me.TxtStcoderef.MaxLength = 20
        Me.TxtStcoderef.Name = "TxtStcoderef"
        Me.TxtStcoderef.Size = New System.Drawing.Size(147, 20)
        Me.TxtStcoderef.TabIndex = 4
        '
        'TxtOpendocrun
        '
        Me.TxtOpendocrun.Location = New System.Drawing.Point(364, 124)
        Me.TxtOpendocrun.Name = "TxtOpendocrun"
        Me.TxtOpendocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOpendocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOpendocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpendocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtOpendocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpendocrun.Properties.NullText = "0"
        Me.TxtOpendocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtOpendocrun.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 127)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 13)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "เลขที่ใบเบิกสินค้า"
        '
        'TxtOpendocref
        '
        Me.TxtOpendocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOpendocref.Location = New System.Drawing.Point(206, 124)
        Me.TxtOpendocref.MaxLength = 20
        Me.TxtOpendocref.Name = "TxtOpendocref"
        Me.TxtOpendocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtOpendocref.TabIndex = 8
        '
        'TxtRecvstdocrun
        '
        Me.TxtRecvstdocrun.Location = New System.Drawing.Point(364, 99)
        Me.TxtRecvstdocrun.Name = "TxtRecvstdocrun"
        Me.TxtRecvstdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRecvstdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRecvstdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRecvstdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRecvstdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRecvstdocrun.Properties.NullText = "0"
        Me.TxtRecvstdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtRecvstdocrun.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 13)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "เลขที่ใบรับสินค้า"
        '
        'TxtRecvstdocref
        '
        Me.TxtRecvstdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRecvstdocref.Location = New System.Drawing.Point(206, 99)
        Me.TxtRecvstdocref.MaxLength = 20
        Me.TxtRecvstdocref.Name = "TxtRecvstdocref"
        Me.TxtRecvstdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtRecvstdocref.TabIndex = 6
        '
        'TxtArdocrun
        '
        Me.TxtArdocrun.Location = New System.Drawing.Point(364, 23)
        Me.TxtArdocrun.Name = "TxtArdocrun"
        Me.TxtArdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtArdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArdocrun.Properties.NullText = "0"
        Me.TxtArdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtArdocrun.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(21, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(75, 13)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "เลขที่รหัสลูกค้า"
        '
        'TxtArdocref
        '
        Me.TxtArdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtArdocref.Location = New System.Drawing.Point(206, 23)
        Me.TxtArdocref.MaxLength = 20
        Me.TxtArdocref.Name = "TxtArdocref"
        Me.TxtArdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtArdocref.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TxtHousekeepingdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtHousekeepingdocref)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TxtOpenstroomdocref)
        Me.GroupBox1.Controls.Add(Me.TxtOpenstroomdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtReservationdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtReservationdocref)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TxtFoliodocrun)
        Me.GroupBox1.Controls.Add(Me.TxtFoliodocref)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TxtTempdocref)
        Me.GroupBox1.Controls.Add(Me.TxtTempdocrun)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TxtTaxdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtTaxdocref)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TxtRepairdocref)
        Me.GroupBox1.Controls.Add(Me.TxtRepairdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtArdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtArdocref)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TxtApdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtApdocref)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtStcoderef)
        Me.GroupBox1.Controls.Add(Me.TxtStcoderun)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TxtRecvstdocrun)
        Me.GroupBox1.Controls.Add(Me.TxtRecvstdocref)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TxtOpendocref)
        Me.GroupBox1.Controls.Add(Me.TxtOpendocrun)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(818, 525)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 278)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 13)
        Me.Label10.TabIndex = 119
        Me.Label10.Text = "เลขที่บันทึกการทำความสะอาด"
        '
        'TxtHousekeepingdocrun
        '
        Me.TxtHousekeepingdocrun.Location = New System.Drawing.Point(364, 275)
        Me.TxtHousekeepingdocrun.Name = "TxtHousekeepingdocrun"
        Me.TxtHousekeepingdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtHousekeepingdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtHousekeepingdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtHousekeepingdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtHousekeepingdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtHousekeepingdocrun.Properties.NullText = "0"
        Me.TxtHousekeepingdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtHousekeepingdocrun.TabIndex = 21
        '
        'TxtHousekeepingdocref
        '
        Me.TxtHousekeepingdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtHousekeepingdocref.Location = New System.Drawing.Point(206, 275)
        Me.TxtHousekeepingdocref.MaxLength = 20
        Me.TxtHousekeepingdocref.Name = "TxtHousekeepingdocref"
        Me.TxtHousekeepingdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtHousekeepingdocref.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(21, 303)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(138, 13)
        Me.Label11.TabIndex = 120
        Me.Label11.Text = "เลขที่ใบเบิกสินค้าเข้าห้องพัก"
        '
        'TxtOpenstroomdocref
        '
        Me.TxtOpenstroomdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOpenstroomdocref.Location = New System.Drawing.Point(206, 300)
        Me.TxtOpenstroomdocref.MaxLength = 20
        Me.TxtOpenstroomdocref.Name = "TxtOpenstroomdocref"
        Me.TxtOpenstroomdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtOpenstroomdocref.TabIndex = 22
        '
        'TxtOpenstroomdocrun
        '
        Me.TxtOpenstroomdocrun.Location = New System.Drawing.Point(364, 300)
        Me.TxtOpenstroomdocrun.Name = "TxtOpenstroomdocrun"
        Me.TxtOpenstroomdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOpenstroomdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOpenstroomdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpenstroomdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtOpenstroomdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOpenstroomdocrun.Properties.NullText = "0"
        Me.TxtOpenstroomdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtOpenstroomdocrun.TabIndex = 23
        '
        'TxtReservationdocrun
        '
        Me.TxtReservationdocrun.Location = New System.Drawing.Point(364, 150)
        Me.TxtReservationdocrun.Name = "TxtReservationdocrun"
        Me.TxtReservationdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReservationdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReservationdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReservationdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtReservationdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReservationdocrun.Properties.NullText = "0"
        Me.TxtReservationdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtReservationdocrun.TabIndex = 11
        '
        'TxtReservationdocref
        '
        Me.TxtReservationdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtReservationdocref.Location = New System.Drawing.Point(206, 150)
        Me.TxtReservationdocref.MaxLength = 20
        Me.TxtReservationdocref.Name = "TxtReservationdocref"
        Me.TxtReservationdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtReservationdocref.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(21, 153)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "เลขที่ใบจองห้องพัก"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 13)
        Me.Label3.TabIndex = 110
        Me.Label3.Text = "เลขที่ใบขายห้องพัก/Folio"
        '
        'TxtFoliodocrun
        '
        Me.TxtFoliodocrun.Location = New System.Drawing.Point(364, 175)
        Me.TxtFoliodocrun.Name = "TxtFoliodocrun"
        Me.TxtFoliodocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFoliodocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFoliodocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFoliodocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtFoliodocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFoliodocrun.Properties.NullText = "0"
        Me.TxtFoliodocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtFoliodocrun.TabIndex = 13
        '
        'TxtFoliodocref
        '
        Me.TxtFoliodocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtFoliodocref.Location = New System.Drawing.Point(206, 175)
        Me.TxtFoliodocref.MaxLength = 20
        Me.TxtFoliodocref.Name = "TxtFoliodocref"
        Me.TxtFoliodocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtFoliodocref.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(135, 13)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "เลขที่ใบเสร็จรับเงินชั่วคราว"
        '
        'TxtTempdocref
        '
        Me.TxtTempdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTempdocref.Location = New System.Drawing.Point(206, 200)
        Me.TxtTempdocref.MaxLength = 20
        Me.TxtTempdocref.Name = "TxtTempdocref"
        Me.TxtTempdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtTempdocref.TabIndex = 14
        '
        'TxtTempdocrun
        '
        Me.TxtTempdocrun.Location = New System.Drawing.Point(364, 200)
        Me.TxtTempdocrun.Name = "TxtTempdocrun"
        Me.TxtTempdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTempdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTempdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTempdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtTempdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTempdocrun.Properties.NullText = "0"
        Me.TxtTempdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtTempdocrun.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 228)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(162, 13)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "เลขที่ใบเสร็จรับเงิน/ใบกำกับภาษี"
        '
        'TxtTaxdocrun
        '
        Me.TxtTaxdocrun.Location = New System.Drawing.Point(364, 225)
        Me.TxtTaxdocrun.Name = "TxtTaxdocrun"
        Me.TxtTaxdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxdocrun.Properties.NullText = "0"
        Me.TxtTaxdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtTaxdocrun.TabIndex = 17
        '
        'TxtTaxdocref
        '
        Me.TxtTaxdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTaxdocref.Location = New System.Drawing.Point(206, 225)
        Me.TxtTaxdocref.MaxLength = 20
        Me.TxtTaxdocref.Name = "TxtTaxdocref"
        Me.TxtTaxdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtTaxdocref.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 253)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(154, 13)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "เลขที่บันทึกการซ่อมบำรุงห้องพัก"
        '
        'TxtRepairdocref
        '
        Me.TxtRepairdocref.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRepairdocref.Location = New System.Drawing.Point(206, 250)
        Me.TxtRepairdocref.MaxLength = 20
        Me.TxtRepairdocref.Name = "TxtRepairdocref"
        Me.TxtRepairdocref.Size = New System.Drawing.Size(147, 20)
        Me.TxtRepairdocref.TabIndex = 18
        '
        'TxtRepairdocrun
        '
        Me.TxtRepairdocrun.Location = New System.Drawing.Point(364, 250)
        Me.TxtRepairdocrun.Name = "TxtRepairdocrun"
        Me.TxtRepairdocrun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRepairdocrun.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRepairdocrun.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRepairdocrun.Properties.EditFormat.FormatString = "n2"
        Me.TxtRepairdocrun.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRepairdocrun.Properties.NullText = "0"
        Me.TxtRepairdocrun.Size = New System.Drawing.Size(137, 20)
        Me.TxtRepairdocrun.TabIndex = 19
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripAdd, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 52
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
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(794, 525)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(49, 47)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 159
        Me.PictureBoxBg.TabStop = False
        '
        'Frm_docno
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_docno"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเลขที่เอกสาร"
        CType(Me.TxtApdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtStcoderun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOpendocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRecvstdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TxtHousekeepingdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOpenstroomdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReservationdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFoliodocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTempdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRepairdocrun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtApdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtApdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtStcoderun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtStcoderef As System.Windows.Forms.TextBox
    Friend WithEvents TxtOpendocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtOpendocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtRecvstdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtRecvstdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtArdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtArdocref As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents TxtReservationdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtReservationdocref As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtFoliodocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtFoliodocref As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtTempdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtTempdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTaxdocref As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtRepairdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtRepairdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtHousekeepingdocrun As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtHousekeepingdocref As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtOpenstroomdocref As System.Windows.Forms.TextBox
    Friend WithEvents TxtOpenstroomdocrun As DevExpress.XtraEditors.CalcEdit
End Class
