Partial Class Frm_roomstatus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_roomstatus))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripIN = New System.Windows.Forms.ToolStripButton
        Me.ToolStripOUT = New System.Windows.Forms.ToolStripButton
        Me.ToolStripAdjust = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BtnCalstatus = New System.Windows.Forms.Button
        Me.BtnCalreservation = New System.Windows.Forms.Button
        Me.BtnGuestseek = New System.Windows.Forms.Button
        Me.BtnRSVseek = New System.Windows.Forms.Button
        Me.BtnCalplan = New System.Windows.Forms.Button
        Me.BtnRoomseek = New System.Windows.Forms.Button
        Me.BtnCalmessage = New System.Windows.Forms.Button
        Me.BtnAdjmsg = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.ComboSeekroomtype = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtRoomcode = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboSeekstatus = New System.Windows.Forms.ComboBox
        Me.TxtGuestname = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Image = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemPictureEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.Roomstatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Tablecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Beginday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Endday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalnight = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalpax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Pay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelShowRoomstatus = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.LabelDocno = New System.Windows.Forms.Label
        Me.LabelRoomstatus = New System.Windows.Forms.Label
        Me.LabelRoom = New System.Windows.Forms.Label
        Me.TxtDaychart = New DevExpress.XtraEditors.DateEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TxtRSVName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GridControlRSV = New DevExpress.XtraGrid.GridControl
        Me.GridViewRSV = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.RSVDocno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVBeginday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVEndday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVNight = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVRoomtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVRoomtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVRoomquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RSVTotalrsv = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TxtDayrsvend = New DevExpress.XtraEditors.DateEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtDayrsvbegin = New DevExpress.XtraEditors.DateEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GridControlRoom = New DevExpress.XtraGrid.GridControl
        Me.GridViewRoom = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Gtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Gtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GAll = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GRSV = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GIN = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GNouse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Gremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit13 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit14 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemDateEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemDateEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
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
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtTotalsale = New DevExpress.XtraEditors.CalcEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit
        Me.TxtTotalrsv = New DevExpress.XtraEditors.CalcEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.LabelMsg5 = New System.Windows.Forms.Label
        Me.LabelMsg4 = New System.Windows.Forms.Label
        Me.LabelMsg3 = New System.Windows.Forms.Label
        Me.LabelMsg2 = New System.Windows.Forms.Label
        Me.LabelMsg1 = New System.Windows.Forms.Label
        Me.GridControlMessage = New DevExpress.XtraGrid.GridControl
        Me.GridViewMessage = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Msgday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msgtime = New DevExpress.XtraGrid.Columns.GridColumn
        Me.MsgRefdoc = New DevExpress.XtraGrid.Columns.GridColumn
        Me.MsgRoomcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.MsgGuestname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msg1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msg2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msg3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msg4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msg5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msgstatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msgitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit19 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemDateEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemDateEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit16 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit17 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit18 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ComboMsgstatus = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TxtDaymsg = New DevExpress.XtraEditors.DateEdit
        Me.Label21 = New System.Windows.Forms.Label
        Me.Msgusercode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Msgusername = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelMsgUsername = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TxtDaychart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaychart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.GridControlRSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TxtDayrsvend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayrsvend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayrsvbegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayrsvbegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalsale.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalrsv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.GridControlMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit6.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.TxtDaymsg.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaymsg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripIN, Me.ToolStripOUT, Me.ToolStripAdjust, Me.ToolStripSeparator2, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripIN
        '
        Me.ToolStripIN.Image = CType(resources.GetObject("ToolStripIN.Image"), System.Drawing.Image)
        Me.ToolStripIN.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripIN.Name = "ToolStripIN"
        Me.ToolStripIN.Size = New System.Drawing.Size(104, 28)
        Me.ToolStripIN.Text = "Check in (F2)"
        Me.ToolStripIN.ToolTipText = "Check in"
        '
        'ToolStripOUT
        '
        Me.ToolStripOUT.Image = CType(resources.GetObject("ToolStripOUT.Image"), System.Drawing.Image)
        Me.ToolStripOUT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripOUT.Name = "ToolStripOUT"
        Me.ToolStripOUT.Size = New System.Drawing.Size(112, 28)
        Me.ToolStripOUT.Text = "Check out (F3)"
        Me.ToolStripOUT.ToolTipText = "Check out"
        '
        'ToolStripAdjust
        '
        Me.ToolStripAdjust.Image = CType(resources.GetObject("ToolStripAdjust.Image"), System.Drawing.Image)
        Me.ToolStripAdjust.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAdjust.Name = "ToolStripAdjust"
        Me.ToolStripAdjust.Size = New System.Drawing.Size(96, 28)
        Me.ToolStripAdjust.Text = "ปรับปรุง (F4)"
        Me.ToolStripAdjust.ToolTipText = "ปรับปรุงข้อมูล"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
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
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(99, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F7)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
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
        'BtnCalstatus
        '
        Me.BtnCalstatus.Image = CType(resources.GetObject("BtnCalstatus.Image"), System.Drawing.Image)
        Me.BtnCalstatus.Location = New System.Drawing.Point(241, 9)
        Me.BtnCalstatus.Name = "BtnCalstatus"
        Me.BtnCalstatus.Size = New System.Drawing.Size(33, 25)
        Me.BtnCalstatus.TabIndex = 201
        Me.ToolTip.SetToolTip(Me.BtnCalstatus, "คำนวณ")
        Me.BtnCalstatus.UseVisualStyleBackColor = True
        '
        'BtnCalreservation
        '
        Me.BtnCalreservation.Image = CType(resources.GetObject("BtnCalreservation.Image"), System.Drawing.Image)
        Me.BtnCalreservation.Location = New System.Drawing.Point(421, 18)
        Me.BtnCalreservation.Name = "BtnCalreservation"
        Me.BtnCalreservation.Size = New System.Drawing.Size(33, 25)
        Me.BtnCalreservation.TabIndex = 201
        Me.ToolTip.SetToolTip(Me.BtnCalreservation, "คำนวณ")
        Me.BtnCalreservation.UseVisualStyleBackColor = True
        '
        'BtnGuestseek
        '
        Me.BtnGuestseek.Image = CType(resources.GetObject("BtnGuestseek.Image"), System.Drawing.Image)
        Me.BtnGuestseek.Location = New System.Drawing.Point(240, 9)
        Me.BtnGuestseek.Name = "BtnGuestseek"
        Me.BtnGuestseek.Size = New System.Drawing.Size(33, 25)
        Me.BtnGuestseek.TabIndex = 208
        Me.ToolTip.SetToolTip(Me.BtnGuestseek, "คำนวณ")
        Me.BtnGuestseek.UseVisualStyleBackColor = True
        '
        'BtnRSVseek
        '
        Me.BtnRSVseek.Image = CType(resources.GetObject("BtnRSVseek.Image"), System.Drawing.Image)
        Me.BtnRSVseek.Location = New System.Drawing.Point(307, 18)
        Me.BtnRSVseek.Name = "BtnRSVseek"
        Me.BtnRSVseek.Size = New System.Drawing.Size(33, 25)
        Me.BtnRSVseek.TabIndex = 209
        Me.ToolTip.SetToolTip(Me.BtnRSVseek, "คำนวณ")
        Me.BtnRSVseek.UseVisualStyleBackColor = True
        '
        'BtnCalplan
        '
        Me.BtnCalplan.Image = CType(resources.GetObject("BtnCalplan.Image"), System.Drawing.Image)
        Me.BtnCalplan.Location = New System.Drawing.Point(421, 18)
        Me.BtnCalplan.Name = "BtnCalplan"
        Me.BtnCalplan.Size = New System.Drawing.Size(33, 25)
        Me.BtnCalplan.TabIndex = 201
        Me.ToolTip.SetToolTip(Me.BtnCalplan, "คำนวณ")
        Me.BtnCalplan.UseVisualStyleBackColor = True
        '
        'BtnRoomseek
        '
        Me.BtnRoomseek.Image = CType(resources.GetObject("BtnRoomseek.Image"), System.Drawing.Image)
        Me.BtnRoomseek.Location = New System.Drawing.Point(241, 40)
        Me.BtnRoomseek.Name = "BtnRoomseek"
        Me.BtnRoomseek.Size = New System.Drawing.Size(33, 25)
        Me.BtnRoomseek.TabIndex = 211
        Me.ToolTip.SetToolTip(Me.BtnRoomseek, "คำนวณ")
        Me.BtnRoomseek.UseVisualStyleBackColor = True
        '
        'BtnCalmessage
        '
        Me.BtnCalmessage.Image = CType(resources.GetObject("BtnCalmessage.Image"), System.Drawing.Image)
        Me.BtnCalmessage.Location = New System.Drawing.Point(418, 25)
        Me.BtnCalmessage.Name = "BtnCalmessage"
        Me.BtnCalmessage.Size = New System.Drawing.Size(33, 25)
        Me.BtnCalmessage.TabIndex = 201
        Me.ToolTip.SetToolTip(Me.BtnCalmessage, "คำนวณ")
        Me.BtnCalmessage.UseVisualStyleBackColor = True
        '
        'BtnAdjmsg
        '
        Me.BtnAdjmsg.Image = CType(resources.GetObject("BtnAdjmsg.Image"), System.Drawing.Image)
        Me.BtnAdjmsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdjmsg.Location = New System.Drawing.Point(732, 8)
        Me.BtnAdjmsg.Name = "BtnAdjmsg"
        Me.BtnAdjmsg.Size = New System.Drawing.Size(94, 64)
        Me.BtnAdjmsg.TabIndex = 213
        Me.BtnAdjmsg.Text = "ปรับสถานะ"
        Me.BtnAdjmsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip.SetToolTip(Me.BtnAdjmsg, "คำนวณ")
        Me.BtnAdjmsg.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(842, 540)
        Me.TabControl.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Room Chart"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ComboSeekroomtype)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.BtnRoomseek)
        Me.GroupBox3.Controls.Add(Me.TxtRoomcode)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.BtnGuestseek)
        Me.GroupBox3.Controls.Add(Me.ComboSeekstatus)
        Me.GroupBox3.Controls.Add(Me.TxtGuestname)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(294, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(532, 69)
        Me.GroupBox3.TabIndex = 208
        Me.GroupBox3.TabStop = False
        '
        'ComboSeekroomtype
        '
        Me.ComboSeekroomtype.FormattingEnabled = True
        Me.ComboSeekroomtype.Items.AddRange(New Object() {"1 = ทั้งหมด", "2 = ห้องว่าง", "3 = มีแขกพัก", "4 = ต้อง Check OUT", "5 = ทำความสะอาด", "6 = งดใช้งาน"})
        Me.ComboSeekroomtype.Location = New System.Drawing.Point(402, 43)
        Me.ComboSeekroomtype.Name = "ComboSeekroomtype"
        Me.ComboSeekroomtype.Size = New System.Drawing.Size(119, 21)
        Me.ComboSeekroomtype.TabIndex = 213
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(280, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(104, 13)
        Me.Label12.TabIndex = 212
        Me.Label12.Text = "ค้นหาประเภทห้องพัก"
        '
        'TxtRoomcode
        '
        Me.TxtRoomcode.Location = New System.Drawing.Point(98, 44)
        Me.TxtRoomcode.Name = "TxtRoomcode"
        Me.TxtRoomcode.Size = New System.Drawing.Size(137, 20)
        Me.TxtRoomcode.TabIndex = 210
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 209
        Me.Label3.Text = "ค้นหารหัสห้องพัก"
        '
        'ComboSeekstatus
        '
        Me.ComboSeekstatus.FormattingEnabled = True
        Me.ComboSeekstatus.Items.AddRange(New Object() {"1 = ทั้งหมด", "2 = ห้องว่าง", "3 = มีแขกพัก", "4 = ต้อง Check OUT", "5 = ทำความสะอาด", "6 = งดใช้งาน"})
        Me.ComboSeekstatus.Location = New System.Drawing.Point(402, 12)
        Me.ComboSeekstatus.Name = "ComboSeekstatus"
        Me.ComboSeekstatus.Size = New System.Drawing.Size(119, 21)
        Me.ComboSeekstatus.TabIndex = 206
        '
        'TxtGuestname
        '
        Me.TxtGuestname.Location = New System.Drawing.Point(97, 13)
        Me.TxtGuestname.Name = "TxtGuestname"
        Me.TxtGuestname.Size = New System.Drawing.Size(137, 20)
        Me.TxtGuestname.TabIndex = 203
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(279, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 13)
        Me.Label2.TabIndex = 205
        Me.Label2.Text = "ค้นหาตามสถานะห้องพัก"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 202
        Me.Label1.Text = "ค้นหาผู้เข้าพัก"
        '
        'GridControl
        '
        '
        '
        '
        Me.GridControl.EmbeddedNavigator.Name = ""
        Me.GridControl.Location = New System.Drawing.Point(8, 78)
        Me.GridControl.LookAndFeel.SkinName = "The Asphalt World"
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemPictureEdit1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3})
        Me.GridControl.Size = New System.Drawing.Size(818, 428)
        Me.GridControl.TabIndex = 7
        Me.GridControl.TabStop = False
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.GridView.Appearance.Empty.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.EvenRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.EvenRow.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.Options.UseBorderColor = True
        Me.GridView.Appearance.EvenRow.Options.UseFont = True
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.FilterPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.BackColor2 = System.Drawing.Color.White
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Green
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseBorderColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.OddRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.Options.UseBorderColor = True
        Me.GridView.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView.Appearance.Preview.Font = New System.Drawing.Font("Verdana", 7.5!)
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.Preview.Options.UseFont = True
        Me.GridView.Appearance.Preview.Options.UseForeColor = True
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = True
        Me.GridView.Appearance.Row.Options.UseFont = True
        Me.GridView.Appearance.Row.Options.UseForeColor = True
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.RowSeparator.BackColor2 = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView.Appearance.TopNewRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.TopNewRow.Options.UseBackColor = True
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Image, Me.Roomstatus, Me.Tablecode, Me.Roomtypecode, Me.Roomtypedes, Me.Docno, Me.Guestname, Me.Beginday, Me.Endday, Me.Totalnight, Me.Totalpax, Me.Pay, Me.Remain})
        Me.GridView.DetailHeight = 100
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowRowSizing = True
        Me.GridView.OptionsDetail.AutoZoomDetail = True
        Me.GridView.OptionsDetail.SmartDetailHeight = True
        Me.GridView.OptionsSelection.UseIndicatorForSelection = False
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.RowAutoHeight = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.RowHeight = 50
        '
        'Image
        '
        Me.Image.Caption = "Status"
        Me.Image.ColumnEdit = Me.RepositoryItemPictureEdit1
        Me.Image.FieldName = "Image"
        Me.Image.Name = "Image"
        Me.Image.OptionsColumn.AllowEdit = False
        Me.Image.OptionsColumn.AllowFocus = False
        Me.Image.OptionsFilter.AllowAutoFilter = False
        Me.Image.OptionsFilter.AllowFilter = False
        Me.Image.UnboundType = DevExpress.Data.UnboundColumnType.Object
        Me.Image.Visible = True
        Me.Image.VisibleIndex = 0
        Me.Image.Width = 71
        '
        'RepositoryItemPictureEdit1
        '
        Me.RepositoryItemPictureEdit1.Name = "RepositoryItemPictureEdit1"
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
        '
        'Tablecode
        '
        Me.Tablecode.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Tablecode.AppearanceCell.Options.UseFont = True
        Me.Tablecode.Caption = "รหัสห้อง"
        Me.Tablecode.FieldName = "Roomcode"
        Me.Tablecode.Name = "Tablecode"
        Me.Tablecode.OptionsColumn.AllowEdit = False
        Me.Tablecode.OptionsColumn.AllowFocus = False
        Me.Tablecode.OptionsFilter.AllowAutoFilter = False
        Me.Tablecode.OptionsFilter.AllowFilter = False
        Me.Tablecode.Visible = True
        Me.Tablecode.VisibleIndex = 1
        Me.Tablecode.Width = 80
        '
        'Roomtypecode
        '
        Me.Roomtypecode.Caption = "รหัสประเภทห้อง"
        Me.Roomtypecode.FieldName = "Roomtypecode"
        Me.Roomtypecode.Name = "Roomtypecode"
        Me.Roomtypecode.OptionsColumn.AllowEdit = False
        Me.Roomtypecode.OptionsColumn.AllowFocus = False
        Me.Roomtypecode.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypecode.OptionsFilter.AllowFilter = False
        Me.Roomtypecode.Width = 65
        '
        'Roomtypedes
        '
        Me.Roomtypedes.Caption = "ประเภทห้อง"
        Me.Roomtypedes.FieldName = "Roomtypedes"
        Me.Roomtypedes.Name = "Roomtypedes"
        Me.Roomtypedes.OptionsColumn.AllowEdit = False
        Me.Roomtypedes.OptionsColumn.AllowFocus = False
        Me.Roomtypedes.OptionsFilter.AllowAutoFilter = False
        Me.Roomtypedes.OptionsFilter.AllowFilter = False
        '
        'Docno
        '
        Me.Docno.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Docno.AppearanceHeader.Options.UseFont = True
        Me.Docno.Caption = "เลขที่เอกสาร"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = False
        Me.Docno.OptionsColumn.AllowFocus = False
        Me.Docno.OptionsFilter.AllowAutoFilter = False
        Me.Docno.OptionsFilter.AllowFilter = False
        Me.Docno.Visible = True
        Me.Docno.VisibleIndex = 2
        Me.Docno.Width = 80
        '
        'Guestname
        '
        Me.Guestname.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Guestname.AppearanceHeader.Options.UseFont = True
        Me.Guestname.Caption = "ชื่อผู้เข้าพัก"
        Me.Guestname.FieldName = "Guestname"
        Me.Guestname.Name = "Guestname"
        Me.Guestname.OptionsColumn.AllowEdit = False
        Me.Guestname.OptionsColumn.AllowFocus = False
        Me.Guestname.OptionsFilter.AllowAutoFilter = False
        Me.Guestname.OptionsFilter.AllowFilter = False
        Me.Guestname.Visible = True
        Me.Guestname.VisibleIndex = 3
        Me.Guestname.Width = 185
        '
        'Beginday
        '
        Me.Beginday.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Beginday.AppearanceHeader.Options.UseFont = True
        Me.Beginday.Caption = "IN Day"
        Me.Beginday.FieldName = "Beginday"
        Me.Beginday.Name = "Beginday"
        Me.Beginday.OptionsColumn.AllowEdit = False
        Me.Beginday.OptionsColumn.AllowFocus = False
        Me.Beginday.OptionsFilter.AllowAutoFilter = False
        Me.Beginday.OptionsFilter.AllowFilter = False
        Me.Beginday.Visible = True
        Me.Beginday.VisibleIndex = 4
        Me.Beginday.Width = 80
        '
        'Endday
        '
        Me.Endday.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Endday.AppearanceHeader.Options.UseFont = True
        Me.Endday.Caption = "OUT Day"
        Me.Endday.FieldName = "Endday"
        Me.Endday.Name = "Endday"
        Me.Endday.OptionsColumn.AllowEdit = False
        Me.Endday.OptionsColumn.AllowFocus = False
        Me.Endday.OptionsFilter.AllowAutoFilter = False
        Me.Endday.OptionsFilter.AllowFilter = False
        Me.Endday.Visible = True
        Me.Endday.VisibleIndex = 5
        Me.Endday.Width = 80
        '
        'Totalnight
        '
        Me.Totalnight.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totalnight.AppearanceHeader.Options.UseFont = True
        Me.Totalnight.Caption = "Night"
        Me.Totalnight.FieldName = "Totalnight"
        Me.Totalnight.Name = "Totalnight"
        Me.Totalnight.OptionsColumn.AllowEdit = False
        Me.Totalnight.OptionsColumn.AllowFocus = False
        Me.Totalnight.OptionsFilter.AllowAutoFilter = False
        Me.Totalnight.OptionsFilter.AllowFilter = False
        Me.Totalnight.Visible = True
        Me.Totalnight.VisibleIndex = 6
        Me.Totalnight.Width = 45
        '
        'Totalpax
        '
        Me.Totalpax.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Totalpax.AppearanceHeader.Options.UseFont = True
        Me.Totalpax.Caption = "PAX"
        Me.Totalpax.FieldName = "Totalpax"
        Me.Totalpax.Name = "Totalpax"
        Me.Totalpax.OptionsColumn.AllowEdit = False
        Me.Totalpax.OptionsColumn.AllowFocus = False
        Me.Totalpax.OptionsFilter.AllowAutoFilter = False
        Me.Totalpax.OptionsFilter.AllowFilter = False
        Me.Totalpax.Visible = True
        Me.Totalpax.VisibleIndex = 7
        Me.Totalpax.Width = 45
        '
        'Pay
        '
        Me.Pay.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Pay.AppearanceHeader.Options.UseFont = True
        Me.Pay.Caption = "ชำระแล้ว"
        Me.Pay.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Pay.FieldName = "Pay"
        Me.Pay.Name = "Pay"
        Me.Pay.OptionsColumn.AllowEdit = False
        Me.Pay.OptionsColumn.AllowFocus = False
        Me.Pay.OptionsFilter.AllowAutoFilter = False
        Me.Pay.OptionsFilter.AllowFilter = False
        Me.Pay.Visible = True
        Me.Pay.VisibleIndex = 8
        Me.Pay.Width = 70
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'Remain
        '
        Me.Remain.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Remain.AppearanceHeader.Options.UseFont = True
        Me.Remain.Caption = "คงค้าง"
        Me.Remain.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Remain.FieldName = "Remain"
        Me.Remain.Name = "Remain"
        Me.Remain.OptionsColumn.AllowEdit = False
        Me.Remain.OptionsColumn.AllowFocus = False
        Me.Remain.OptionsFilter.AllowAutoFilter = False
        Me.Remain.OptionsFilter.AllowFilter = False
        Me.Remain.Visible = True
        Me.Remain.VisibleIndex = 9
        Me.Remain.Width = 68
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelShowRoomstatus)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.LabelDocno)
        Me.GroupBox1.Controls.Add(Me.LabelRoomstatus)
        Me.GroupBox1.Controls.Add(Me.LabelRoom)
        Me.GroupBox1.Controls.Add(Me.BtnCalstatus)
        Me.GroupBox1.Controls.Add(Me.TxtDaychart)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(280, 69)
        Me.GroupBox1.TabIndex = 207
        Me.GroupBox1.TabStop = False
        '
        'LabelShowRoomstatus
        '
        Me.LabelShowRoomstatus.AutoSize = True
        Me.LabelShowRoomstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelShowRoomstatus.Location = New System.Drawing.Point(115, 46)
        Me.LabelShowRoomstatus.Name = "LabelShowRoomstatus"
        Me.LabelShowRoomstatus.Size = New System.Drawing.Size(47, 13)
        Me.LabelShowRoomstatus.TabIndex = 211
        Me.LabelShowRoomstatus.Text = "XXXXX"
        Me.LabelShowRoomstatus.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 13)
        Me.Label13.TabIndex = 210
        Me.Label13.Text = "สถานะ"
        '
        'LabelDocno
        '
        Me.LabelDocno.AutoSize = True
        Me.LabelDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDocno.Location = New System.Drawing.Point(181, 46)
        Me.LabelDocno.Name = "LabelDocno"
        Me.LabelDocno.Size = New System.Drawing.Size(47, 13)
        Me.LabelDocno.TabIndex = 208
        Me.LabelDocno.Text = "XXXXX"
        Me.LabelDocno.Visible = False
        '
        'LabelRoomstatus
        '
        Me.LabelRoomstatus.AutoSize = True
        Me.LabelRoomstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelRoomstatus.Location = New System.Drawing.Point(125, 19)
        Me.LabelRoomstatus.Name = "LabelRoomstatus"
        Me.LabelRoomstatus.Size = New System.Drawing.Size(47, 13)
        Me.LabelRoomstatus.TabIndex = 209
        Me.LabelRoomstatus.Text = "XXXXX"
        Me.LabelRoomstatus.Visible = False
        '
        'LabelRoom
        '
        Me.LabelRoom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelRoom.Location = New System.Drawing.Point(50, 46)
        Me.LabelRoom.Name = "LabelRoom"
        Me.LabelRoom.Size = New System.Drawing.Size(59, 13)
        Me.LabelRoom.TabIndex = 207
        Me.LabelRoom.Text = "XXX"
        Me.LabelRoom.Visible = False
        '
        'TxtDaychart
        '
        Me.TxtDaychart.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaychart.Location = New System.Drawing.Point(53, 12)
        Me.TxtDaychart.Name = "TxtDaychart"
        Me.TxtDaychart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaychart.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaychart.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaychart.Size = New System.Drawing.Size(182, 20)
        Me.TxtDaychart.TabIndex = 199
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(6, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 200
        Me.Label11.Text = "วันที่"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GridControlRSV)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 514)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Room Reservation"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BtnRSVseek)
        Me.GroupBox4.Controls.Add(Me.TxtRSVName)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Location = New System.Drawing.Point(480, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(346, 62)
        Me.GroupBox4.TabIndex = 210
        Me.GroupBox4.TabStop = False
        '
        'TxtRSVName
        '
        Me.TxtRSVName.Location = New System.Drawing.Point(90, 21)
        Me.TxtRSVName.Name = "TxtRSVName"
        Me.TxtRSVName.Size = New System.Drawing.Size(211, 20)
        Me.TxtRSVName.TabIndex = 204
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 203
        Me.Label5.Text = "ค้นหาชื่อผู้จอง"
        '
        'GridControlRSV
        '
        '
        '
        '
        Me.GridControlRSV.EmbeddedNavigator.Name = ""
        Me.GridControlRSV.Location = New System.Drawing.Point(8, 74)
        Me.GridControlRSV.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRSV.MainView = Me.GridViewRSV
        Me.GridControlRSV.Name = "GridControlRSV"
        Me.GridControlRSV.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit4})
        Me.GridControlRSV.Size = New System.Drawing.Size(818, 432)
        Me.GridControlRSV.TabIndex = 209
        Me.GridControlRSV.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRSV})
        '
        'GridViewRSV
        '
        Me.GridViewRSV.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRSV.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRSV.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewRSV.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewRSV.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRSV.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRSV.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRSV.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewRSV.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewRSV.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRSV.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRSV.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRSV.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewRSV.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewRSV.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRSV.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRSV.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRSV.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewRSV.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRSV.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRSV.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRSV.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRSV.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewRSV.Appearance.Row.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.Row.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewRSV.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRSV.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewRSV.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewRSV.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRSV.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewRSV.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.RSVDocno, Me.RSVBeginday, Me.RSVEndday, Me.RSVNight, Me.RSVRoomtypecode, Me.RSVRoomtypedes, Me.RSVName, Me.RSVRoomquan, Me.RSVTotalrsv})
        Me.GridViewRSV.GridControl = Me.GridControlRSV
        Me.GridViewRSV.Name = "GridViewRSV"
        Me.GridViewRSV.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRSV.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRSV.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewRSV.OptionsCustomization.AllowGroup = False
        Me.GridViewRSV.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRSV.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRSV.OptionsView.ShowGroupPanel = False
        Me.GridViewRSV.PaintStyleName = "Office2003"
        '
        'RSVDocno
        '
        Me.RSVDocno.Caption = "เลขที่เอกสาร"
        Me.RSVDocno.FieldName = "Docno"
        Me.RSVDocno.Name = "RSVDocno"
        Me.RSVDocno.OptionsColumn.AllowEdit = False
        Me.RSVDocno.OptionsColumn.AllowFocus = False
        Me.RSVDocno.OptionsFilter.AllowAutoFilter = False
        Me.RSVDocno.OptionsFilter.AllowFilter = False
        Me.RSVDocno.Visible = True
        Me.RSVDocno.VisibleIndex = 0
        Me.RSVDocno.Width = 88
        '
        'RSVBeginday
        '
        Me.RSVBeginday.Caption = "IN Day"
        Me.RSVBeginday.FieldName = "Beginday"
        Me.RSVBeginday.Name = "RSVBeginday"
        Me.RSVBeginday.OptionsColumn.AllowEdit = False
        Me.RSVBeginday.OptionsColumn.AllowFocus = False
        Me.RSVBeginday.OptionsFilter.AllowAutoFilter = False
        Me.RSVBeginday.OptionsFilter.AllowFilter = False
        Me.RSVBeginday.Visible = True
        Me.RSVBeginday.VisibleIndex = 1
        Me.RSVBeginday.Width = 76
        '
        'RSVEndday
        '
        Me.RSVEndday.Caption = "OUT Day"
        Me.RSVEndday.FieldName = "Endday"
        Me.RSVEndday.Name = "RSVEndday"
        Me.RSVEndday.OptionsColumn.AllowEdit = False
        Me.RSVEndday.OptionsColumn.AllowFocus = False
        Me.RSVEndday.OptionsFilter.AllowAutoFilter = False
        Me.RSVEndday.OptionsFilter.AllowFilter = False
        Me.RSVEndday.Visible = True
        Me.RSVEndday.VisibleIndex = 2
        Me.RSVEndday.Width = 76
        '
        'RSVNight
        '
        Me.RSVNight.Caption = "Night"
        Me.RSVNight.FieldName = "Night"
        Me.RSVNight.Name = "RSVNight"
        Me.RSVNight.OptionsColumn.AllowEdit = False
        Me.RSVNight.OptionsColumn.AllowFocus = False
        Me.RSVNight.OptionsFilter.AllowAutoFilter = False
        Me.RSVNight.OptionsFilter.AllowFilter = False
        Me.RSVNight.Visible = True
        Me.RSVNight.VisibleIndex = 3
        Me.RSVNight.Width = 45
        '
        'RSVRoomtypecode
        '
        Me.RSVRoomtypecode.Caption = "รหัสประเภทห้อง"
        Me.RSVRoomtypecode.FieldName = "Roomtypecode"
        Me.RSVRoomtypecode.Name = "RSVRoomtypecode"
        Me.RSVRoomtypecode.OptionsColumn.AllowEdit = False
        Me.RSVRoomtypecode.OptionsColumn.AllowFocus = False
        Me.RSVRoomtypecode.OptionsFilter.AllowAutoFilter = False
        Me.RSVRoomtypecode.OptionsFilter.AllowFilter = False
        Me.RSVRoomtypecode.Visible = True
        Me.RSVRoomtypecode.VisibleIndex = 4
        Me.RSVRoomtypecode.Width = 85
        '
        'RSVRoomtypedes
        '
        Me.RSVRoomtypedes.Caption = "รายละเอียด"
        Me.RSVRoomtypedes.FieldName = "Roomtypedes"
        Me.RSVRoomtypedes.Name = "RSVRoomtypedes"
        Me.RSVRoomtypedes.OptionsColumn.AllowEdit = False
        Me.RSVRoomtypedes.OptionsColumn.AllowFocus = False
        Me.RSVRoomtypedes.OptionsFilter.AllowAutoFilter = False
        Me.RSVRoomtypedes.OptionsFilter.AllowFilter = False
        Me.RSVRoomtypedes.Visible = True
        Me.RSVRoomtypedes.VisibleIndex = 5
        Me.RSVRoomtypedes.Width = 151
        '
        'RSVName
        '
        Me.RSVName.Caption = "ชื่อผู้จอง"
        Me.RSVName.FieldName = "Rsvname"
        Me.RSVName.Name = "RSVName"
        Me.RSVName.OptionsColumn.AllowEdit = False
        Me.RSVName.OptionsColumn.AllowFocus = False
        Me.RSVName.OptionsFilter.AllowAutoFilter = False
        Me.RSVName.OptionsFilter.AllowFilter = False
        Me.RSVName.Visible = True
        Me.RSVName.VisibleIndex = 6
        Me.RSVName.Width = 150
        '
        'RSVRoomquan
        '
        Me.RSVRoomquan.Caption = "จน.ห้อง"
        Me.RSVRoomquan.FieldName = "Roomquan"
        Me.RSVRoomquan.Name = "RSVRoomquan"
        Me.RSVRoomquan.OptionsColumn.AllowEdit = False
        Me.RSVRoomquan.OptionsColumn.AllowFocus = False
        Me.RSVRoomquan.OptionsFilter.AllowAutoFilter = False
        Me.RSVRoomquan.OptionsFilter.AllowFilter = False
        Me.RSVRoomquan.Visible = True
        Me.RSVRoomquan.VisibleIndex = 7
        Me.RSVRoomquan.Width = 49
        '
        'RSVTotalrsv
        '
        Me.RSVTotalrsv.Caption = "เงินจอง"
        Me.RSVTotalrsv.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.RSVTotalrsv.FieldName = "Totalrsv"
        Me.RSVTotalrsv.Name = "RSVTotalrsv"
        Me.RSVTotalrsv.OptionsColumn.AllowEdit = False
        Me.RSVTotalrsv.OptionsColumn.AllowFocus = False
        Me.RSVTotalrsv.OptionsFilter.AllowAutoFilter = False
        Me.RSVTotalrsv.OptionsFilter.AllowFilter = False
        Me.RSVTotalrsv.Visible = True
        Me.RSVTotalrsv.VisibleIndex = 8
        Me.RSVTotalrsv.Width = 81
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TxtDayrsvend)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.BtnCalreservation)
        Me.GroupBox2.Controls.Add(Me.TxtDayrsvbegin)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(466, 62)
        Me.GroupBox2.TabIndex = 208
        Me.GroupBox2.TabStop = False
        '
        'TxtDayrsvend
        '
        Me.TxtDayrsvend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayrsvend.Location = New System.Drawing.Point(267, 21)
        Me.TxtDayrsvend.Name = "TxtDayrsvend"
        Me.TxtDayrsvend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayrsvend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayrsvend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayrsvend.Size = New System.Drawing.Size(148, 20)
        Me.TxtDayrsvend.TabIndex = 203
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(221, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 13)
        Me.Label4.TabIndex = 202
        Me.Label4.Text = "ถึงวันที่"
        '
        'TxtDayrsvbegin
        '
        Me.TxtDayrsvbegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayrsvbegin.Location = New System.Drawing.Point(67, 21)
        Me.TxtDayrsvbegin.Name = "TxtDayrsvbegin"
        Me.TxtDayrsvbegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayrsvbegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayrsvbegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayrsvbegin.Size = New System.Drawing.Size(148, 20)
        Me.TxtDayrsvbegin.TabIndex = 199
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 200
        Me.Label6.Text = "ตั้งแต่วันที่"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.GridControlRoom)
        Me.TabPage3.Controls.Add(Me.GridControlPlan)
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(834, 514)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Room Planing"
        '
        'GridControlRoom
        '
        '
        '
        '
        Me.GridControlRoom.EmbeddedNavigator.Name = ""
        Me.GridControlRoom.Location = New System.Drawing.Point(406, 74)
        Me.GridControlRoom.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRoom.MainView = Me.GridViewRoom
        Me.GridControlRoom.Name = "GridControlRoom"
        Me.GridControlRoom.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit14, Me.RepositoryItemDateEdit4, Me.RepositoryItemDateEdit3, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit11, Me.RepositoryItemCalcEdit12, Me.RepositoryItemCalcEdit13})
        Me.GridControlRoom.Size = New System.Drawing.Size(420, 432)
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
        Me.GRSV.ColumnEdit = Me.RepositoryItemCalcEdit6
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
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'GIN
        '
        Me.GIN.Caption = "พัก"
        Me.GIN.ColumnEdit = Me.RepositoryItemCalcEdit11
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
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'GNouse
        '
        Me.GNouse.Caption = "งดใช้งาน"
        Me.GNouse.ColumnEdit = Me.RepositoryItemCalcEdit12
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
        'RepositoryItemCalcEdit12
        '
        Me.RepositoryItemCalcEdit12.AutoHeight = False
        Me.RepositoryItemCalcEdit12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.Name = "RepositoryItemCalcEdit12"
        '
        'Gremain
        '
        Me.Gremain.Caption = "คงเหลือ"
        Me.Gremain.ColumnEdit = Me.RepositoryItemCalcEdit13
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
        Me.RepositoryItemDateEdit4.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemDateEdit3
        '
        Me.RepositoryItemDateEdit3.AutoHeight = False
        Me.RepositoryItemDateEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit3.Name = "RepositoryItemDateEdit3"
        Me.RepositoryItemDateEdit3.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'GridControlPlan
        '
        '
        '
        '
        Me.GridControlPlan.EmbeddedNavigator.Name = ""
        Me.GridControlPlan.Location = New System.Drawing.Point(8, 74)
        Me.GridControlPlan.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlPlan.MainView = Me.GridViewPlan
        Me.GridControlPlan.Name = "GridControlPlan"
        Me.GridControlPlan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit5, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10})
        Me.GridControlPlan.Size = New System.Drawing.Size(392, 432)
        Me.GridControlPlan.TabIndex = 210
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
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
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
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TxtEndday)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.TxtTotalsale)
        Me.GroupBox5.Controls.Add(Me.BtnCalplan)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.TxtBeginday)
        Me.GroupBox5.Controls.Add(Me.TxtTotalrsv)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(818, 62)
        Me.GroupBox5.TabIndex = 209
        Me.GroupBox5.TabStop = False
        '
        'TxtEndday
        '
        Me.TxtEndday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtEndday.Location = New System.Drawing.Point(267, 21)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtEndday.Size = New System.Drawing.Size(148, 20)
        Me.TxtEndday.TabIndex = 203
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(221, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 202
        Me.Label7.Text = "ถึงวันที่"
        '
        'TxtTotalsale
        '
        Me.TxtTotalsale.Location = New System.Drawing.Point(705, 21)
        Me.TxtTotalsale.Name = "TxtTotalsale"
        Me.TxtTotalsale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalsale.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalsale.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalsale.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalsale.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalsale.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalsale.Properties.Mask.EditMask = "n2"
        Me.TxtTotalsale.Size = New System.Drawing.Size(107, 20)
        Me.TxtTotalsale.TabIndex = 215
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(632, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 214
        Me.Label10.Text = "รวมพักทั้งสิ้น"
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(67, 21)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtBeginday.Size = New System.Drawing.Size(148, 20)
        Me.TxtBeginday.TabIndex = 199
        '
        'TxtTotalrsv
        '
        Me.TxtTotalrsv.Location = New System.Drawing.Point(535, 21)
        Me.TxtTotalrsv.Name = "TxtTotalrsv"
        Me.TxtTotalrsv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalrsv.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalrsv.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalrsv.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalrsv.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalrsv.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalrsv.Properties.Mask.EditMask = "n2"
        Me.TxtTotalrsv.Size = New System.Drawing.Size(91, 20)
        Me.TxtTotalrsv.TabIndex = 212
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(460, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 213
        Me.Label9.Text = "รวมจองทั้งสิ้น"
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
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.BtnAdjmsg)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.GridControlMessage)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(834, 514)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Guest Message"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.LabelMsgUsername)
        Me.GroupBox6.Controls.Add(Me.LabelMsg5)
        Me.GroupBox6.Controls.Add(Me.LabelMsg4)
        Me.GroupBox6.Controls.Add(Me.LabelMsg3)
        Me.GroupBox6.Controls.Add(Me.LabelMsg2)
        Me.GroupBox6.Controls.Add(Me.LabelMsg1)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Red
        Me.GroupBox6.Location = New System.Drawing.Point(8, 360)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(818, 146)
        Me.GroupBox6.TabIndex = 211
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ข้อความเตือน"
        '
        'LabelMsg5
        '
        Me.LabelMsg5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMsg5.ForeColor = System.Drawing.Color.Black
        Me.LabelMsg5.Location = New System.Drawing.Point(29, 119)
        Me.LabelMsg5.Name = "LabelMsg5"
        Me.LabelMsg5.Size = New System.Drawing.Size(508, 23)
        Me.LabelMsg5.TabIndex = 4
        Me.LabelMsg5.Text = "XXX"
        '
        'LabelMsg4
        '
        Me.LabelMsg4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMsg4.ForeColor = System.Drawing.Color.Black
        Me.LabelMsg4.Location = New System.Drawing.Point(29, 96)
        Me.LabelMsg4.Name = "LabelMsg4"
        Me.LabelMsg4.Size = New System.Drawing.Size(753, 23)
        Me.LabelMsg4.TabIndex = 3
        Me.LabelMsg4.Text = "XXX"
        '
        'LabelMsg3
        '
        Me.LabelMsg3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMsg3.ForeColor = System.Drawing.Color.Black
        Me.LabelMsg3.Location = New System.Drawing.Point(29, 73)
        Me.LabelMsg3.Name = "LabelMsg3"
        Me.LabelMsg3.Size = New System.Drawing.Size(753, 23)
        Me.LabelMsg3.TabIndex = 2
        Me.LabelMsg3.Text = "XXX"
        '
        'LabelMsg2
        '
        Me.LabelMsg2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMsg2.ForeColor = System.Drawing.Color.Black
        Me.LabelMsg2.Location = New System.Drawing.Point(29, 50)
        Me.LabelMsg2.Name = "LabelMsg2"
        Me.LabelMsg2.Size = New System.Drawing.Size(753, 23)
        Me.LabelMsg2.TabIndex = 1
        Me.LabelMsg2.Text = "XXX"
        '
        'LabelMsg1
        '
        Me.LabelMsg1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMsg1.ForeColor = System.Drawing.Color.Black
        Me.LabelMsg1.Location = New System.Drawing.Point(29, 27)
        Me.LabelMsg1.Name = "LabelMsg1"
        Me.LabelMsg1.Size = New System.Drawing.Size(753, 23)
        Me.LabelMsg1.TabIndex = 0
        Me.LabelMsg1.Text = "XXX"
        '
        'GridControlMessage
        '
        '
        '
        '
        Me.GridControlMessage.EmbeddedNavigator.Name = ""
        Me.GridControlMessage.Location = New System.Drawing.Point(8, 76)
        Me.GridControlMessage.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlMessage.MainView = Me.GridViewMessage
        Me.GridControlMessage.Name = "GridControlMessage"
        Me.GridControlMessage.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit19, Me.RepositoryItemDateEdit5, Me.RepositoryItemDateEdit6, Me.RepositoryItemCalcEdit15, Me.RepositoryItemCalcEdit16, Me.RepositoryItemCalcEdit17, Me.RepositoryItemCalcEdit18})
        Me.GridControlMessage.Size = New System.Drawing.Size(818, 278)
        Me.GridControlMessage.TabIndex = 212
        Me.GridControlMessage.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewMessage})
        '
        'GridViewMessage
        '
        Me.GridViewMessage.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewMessage.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewMessage.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessage.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewMessage.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewMessage.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewMessage.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewMessage.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewMessage.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewMessage.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewMessage.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewMessage.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewMessage.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewMessage.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewMessage.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewMessage.Appearance.Row.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.Row.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewMessage.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewMessage.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewMessage.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewMessage.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewMessage.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewMessage.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Msgday, Me.Msgtime, Me.MsgRefdoc, Me.MsgRoomcode, Me.MsgGuestname, Me.Msg1, Me.Msg2, Me.Msg3, Me.Msg4, Me.Msg5, Me.Msgstatus, Me.Msgitem, Me.Msgusercode, Me.Msgusername})
        Me.GridViewMessage.GridControl = Me.GridControlMessage
        Me.GridViewMessage.Name = "GridViewMessage"
        Me.GridViewMessage.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewMessage.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewMessage.OptionsCustomization.AllowColumnResizing = False
        Me.GridViewMessage.OptionsCustomization.AllowGroup = False
        Me.GridViewMessage.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewMessage.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewMessage.OptionsView.ShowGroupPanel = False
        Me.GridViewMessage.PaintStyleName = "Office2003"
        '
        'Msgday
        '
        Me.Msgday.Caption = "วันที่แจ้งเตือน"
        Me.Msgday.FieldName = "Msgday"
        Me.Msgday.Name = "Msgday"
        Me.Msgday.OptionsColumn.AllowEdit = False
        Me.Msgday.OptionsColumn.AllowFocus = False
        Me.Msgday.Visible = True
        Me.Msgday.VisibleIndex = 0
        Me.Msgday.Width = 90
        '
        'Msgtime
        '
        Me.Msgtime.Caption = "เวลา"
        Me.Msgtime.FieldName = "Msgtime"
        Me.Msgtime.Name = "Msgtime"
        Me.Msgtime.OptionsColumn.AllowEdit = False
        Me.Msgtime.OptionsColumn.AllowFocus = False
        Me.Msgtime.Visible = True
        Me.Msgtime.VisibleIndex = 1
        Me.Msgtime.Width = 60
        '
        'MsgRefdoc
        '
        Me.MsgRefdoc.Caption = "อ้างถึง"
        Me.MsgRefdoc.FieldName = "Refdoc"
        Me.MsgRefdoc.Name = "MsgRefdoc"
        Me.MsgRefdoc.OptionsColumn.AllowEdit = False
        Me.MsgRefdoc.OptionsColumn.AllowFocus = False
        Me.MsgRefdoc.Visible = True
        Me.MsgRefdoc.VisibleIndex = 2
        Me.MsgRefdoc.Width = 100
        '
        'MsgRoomcode
        '
        Me.MsgRoomcode.Caption = "ห้อง"
        Me.MsgRoomcode.FieldName = "Roomcode"
        Me.MsgRoomcode.Name = "MsgRoomcode"
        Me.MsgRoomcode.OptionsColumn.AllowEdit = False
        Me.MsgRoomcode.OptionsColumn.AllowFocus = False
        Me.MsgRoomcode.Visible = True
        Me.MsgRoomcode.VisibleIndex = 3
        Me.MsgRoomcode.Width = 100
        '
        'MsgGuestname
        '
        Me.MsgGuestname.Caption = "ชื่อ"
        Me.MsgGuestname.FieldName = "Guestname"
        Me.MsgGuestname.Name = "MsgGuestname"
        Me.MsgGuestname.OptionsColumn.AllowEdit = False
        Me.MsgGuestname.OptionsColumn.AllowFocus = False
        Me.MsgGuestname.Visible = True
        Me.MsgGuestname.VisibleIndex = 4
        Me.MsgGuestname.Width = 372
        '
        'Msg1
        '
        Me.Msg1.Caption = "Msg1"
        Me.Msg1.FieldName = "Msg1"
        Me.Msg1.Name = "Msg1"
        '
        'Msg2
        '
        Me.Msg2.Caption = "Msg2"
        Me.Msg2.FieldName = "Msg2"
        Me.Msg2.Name = "Msg2"
        '
        'Msg3
        '
        Me.Msg3.Caption = "Msg3"
        Me.Msg3.FieldName = "Msg3"
        Me.Msg3.Name = "Msg3"
        '
        'Msg4
        '
        Me.Msg4.Caption = "Msg4"
        Me.Msg4.FieldName = "Msg4"
        Me.Msg4.Name = "Msg4"
        '
        'Msg5
        '
        Me.Msg5.Caption = "Msg5"
        Me.Msg5.FieldName = "Msg5"
        Me.Msg5.Name = "Msg5"
        '
        'Msgstatus
        '
        Me.Msgstatus.Caption = "สถานะ"
        Me.Msgstatus.FieldName = "Msgstatus"
        Me.Msgstatus.Name = "Msgstatus"
        Me.Msgstatus.OptionsColumn.AllowEdit = False
        Me.Msgstatus.OptionsColumn.AllowFocus = False
        Me.Msgstatus.Visible = True
        Me.Msgstatus.VisibleIndex = 5
        Me.Msgstatus.Width = 85
        '
        'Msgitem
        '
        Me.Msgitem.Caption = "Item"
        Me.Msgitem.FieldName = "Item"
        Me.Msgitem.Name = "Msgitem"
        Me.Msgitem.OptionsColumn.AllowEdit = False
        Me.Msgitem.OptionsColumn.AllowFocus = False
        Me.Msgitem.Width = 95
        '
        'RepositoryItemCalcEdit19
        '
        Me.RepositoryItemCalcEdit19.AutoHeight = False
        Me.RepositoryItemCalcEdit19.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit19.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit19.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit19.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit19.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit19.Name = "RepositoryItemCalcEdit19"
        '
        'RepositoryItemDateEdit5
        '
        Me.RepositoryItemDateEdit5.AutoHeight = False
        Me.RepositoryItemDateEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit5.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemDateEdit5.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemDateEdit5.Name = "RepositoryItemDateEdit5"
        Me.RepositoryItemDateEdit5.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemDateEdit6
        '
        Me.RepositoryItemDateEdit6.AutoHeight = False
        Me.RepositoryItemDateEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit6.Name = "RepositoryItemDateEdit6"
        Me.RepositoryItemDateEdit6.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'RepositoryItemCalcEdit16
        '
        Me.RepositoryItemCalcEdit16.AutoHeight = False
        Me.RepositoryItemCalcEdit16.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit16.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit16.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit16.Name = "RepositoryItemCalcEdit16"
        '
        'RepositoryItemCalcEdit17
        '
        Me.RepositoryItemCalcEdit17.AutoHeight = False
        Me.RepositoryItemCalcEdit17.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit17.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit17.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit17.Name = "RepositoryItemCalcEdit17"
        '
        'RepositoryItemCalcEdit18
        '
        Me.RepositoryItemCalcEdit18.AutoHeight = False
        Me.RepositoryItemCalcEdit18.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit18.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit18.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit18.Name = "RepositoryItemCalcEdit18"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ComboMsgstatus)
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.BtnCalmessage)
        Me.GroupBox7.Controls.Add(Me.TxtDaymsg)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(466, 69)
        Me.GroupBox7.TabIndex = 210
        Me.GroupBox7.TabStop = False
        '
        'ComboMsgstatus
        '
        Me.ComboMsgstatus.FormattingEnabled = True
        Me.ComboMsgstatus.Items.AddRange(New Object() {"N = ยังไม่แจ้งเตือน", "Y = แจ้งเตือนแล้ว", "A = ทั้งหมด"})
        Me.ComboMsgstatus.Location = New System.Drawing.Point(260, 28)
        Me.ComboMsgstatus.Name = "ComboMsgstatus"
        Me.ComboMsgstatus.Size = New System.Drawing.Size(152, 21)
        Me.ComboMsgstatus.TabIndex = 203
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(216, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 202
        Me.Label14.Text = "สถานะ"
        '
        'TxtDaymsg
        '
        Me.TxtDaymsg.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaymsg.Location = New System.Drawing.Point(45, 28)
        Me.TxtDaymsg.Name = "TxtDaymsg"
        Me.TxtDaymsg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaymsg.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaymsg.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaymsg.Size = New System.Drawing.Size(165, 20)
        Me.TxtDaymsg.TabIndex = 199
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(11, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 13)
        Me.Label21.TabIndex = 200
        Me.Label21.Text = "วันที่"
        '
        'Msgusercode
        '
        Me.Msgusercode.Caption = "Usercode"
        Me.Msgusercode.FieldName = "Usercode"
        Me.Msgusercode.Name = "Msgusercode"
        '
        'Msgusername
        '
        Me.Msgusername.Caption = "Username"
        Me.Msgusername.FieldName = "Username"
        Me.Msgusername.Name = "Msgusername"
        '
        'LabelMsgUsername
        '
        Me.LabelMsgUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelMsgUsername.ForeColor = System.Drawing.Color.Black
        Me.LabelMsgUsername.Location = New System.Drawing.Point(543, 119)
        Me.LabelMsgUsername.Name = "LabelMsgUsername"
        Me.LabelMsgUsername.Size = New System.Drawing.Size(260, 23)
        Me.LabelMsgUsername.TabIndex = 5
        Me.LabelMsgUsername.Text = "XXX"
        '
        'Frm_roomstatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 571)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_roomstatus"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "สถานะห้องพัก"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemPictureEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TxtDaychart.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaychart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.GridControlRSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TxtDayrsvend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayrsvend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayrsvbegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayrsvbegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalsale.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalrsv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.GridControlMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.TxtDaymsg.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaymsg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
