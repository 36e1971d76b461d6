Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MainStatus = New System.Windows.Forms.StatusStrip
        Me.DataStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.UserStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.LangStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.TimerLogin = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSale = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRSV = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShowLang = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.DefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.WebBrowser = New System.Windows.Forms.WebBrowser
        Me.MainRibbonControl = New DevComponents.DotNetBar.RibbonControl
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel
        Me.RibbonPanel6 = New DevComponents.DotNetBar.RibbonPanel
        Me.ToolsBtnRoomstatus = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnReservation = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnCheckIN = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnCheckOUT = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnAdjustsale = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnSalecancel = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRoomtrans = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRoommove = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnGuestmsg = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnlogbook = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnHousekeeping = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRoomrepair = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRecvst = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnOpen = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnOpenstroom = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnRoomcode = New DevComponents.DotNetBar.ButtonX
        Me.mnuRoomtypecode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuFloorcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuBuildcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRoomcode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnArcode = New DevComponents.DotNetBar.ButtonX
        Me.mnuArgroupcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuNationcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuOcccode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuArcode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnApcode = New DevComponents.DotNetBar.ButtonX
        Me.mnuApgroupcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuApcode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnPersoncode = New DevComponents.DotNetBar.ButtonX
        Me.mnuPersoncode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRoundcode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnStcode = New DevComponents.DotNetBar.ButtonX
        Me.mnuStgroupcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuStcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuOpencode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuIncomecode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnSaleReport = New DevComponents.DotNetBar.ButtonX
        Me.mnuReprsv = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepsale = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepreceive = New DevComponents.DotNetBar.ButtonItem
        Me.mnuReproomstatus = New DevComponents.DotNetBar.ButtonItem
        Me.mnuSimplan = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepGuestinhouse = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepAnalysis = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnReportstock = New DevComponents.DotNetBar.ButtonX
        Me.mnuRepstock = New DevComponents.DotNetBar.ButtonItem
        Me.mnuReprecv = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepopen = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepopenstroom = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonX4 = New DevComponents.DotNetBar.ButtonX
        Me.mnuRephouseroomrepair = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepguestmsg = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepArcode = New DevComponents.DotNetBar.ButtonItem
        Me.mnuRepApcode = New DevComponents.DotNetBar.ButtonItem
        Me.ToolsBtnLogin = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnConn = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnCompany = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnDocno = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnPremit = New DevComponents.DotNetBar.ButtonX
        Me.ToolsBtnLog = New DevComponents.DotNetBar.ButtonX
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem
        Me.RibbonTabItem6 = New DevComponents.DotNetBar.RibbonTabItem
        Me.StartButton = New DevComponents.DotNetBar.Office2007StartButton
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer
        Me.ControlBtnAbout = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnHelp = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnCal = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnClock = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnHide = New DevComponents.DotNetBar.ButtonItem
        Me.ControlBtnExit = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemLogin = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemConn = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemColor = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemCal = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemHelp = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemWeb = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemAbout = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItemExit = New DevComponents.DotNetBar.ButtonItem
        Me.ComboItemBk = New DevComponents.Editors.ComboItem
        Me.ComboItemBu = New DevComponents.Editors.ComboItem
        Me.ComboItemSi = New DevComponents.Editors.ComboItem
        Me.Office2007StartButton1 = New DevComponents.DotNetBar.Office2007StartButton
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem4 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem7 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem8 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer
        Me.labelItem8 = New DevComponents.DotNetBar.LabelItem
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.ExplorerBar = New DevComponents.DotNetBar.ExplorerBar
        Me.MainGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.BtnQ1 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ2 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ3 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ4 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ5 = New DevComponents.DotNetBar.ButtonItem
        Me.UtilityGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem
        Me.BtnQ6 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ7 = New DevComponents.DotNetBar.ButtonItem
        Me.BtnQ8 = New DevComponents.DotNetBar.ButtonItem
        Me.MainStatus.SuspendLayout()
        Me.MainRibbonControl.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RibbonPanel4.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        Me.RibbonPanel6.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainStatus
        '
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DataStatus, Me.UserStatus, Me.LangStatus})
        Me.MainStatus.Location = New System.Drawing.Point(0, 684)
        Me.MainStatus.Name = "MainStatus"
        Me.MainStatus.Size = New System.Drawing.Size(1016, 22)
        Me.MainStatus.TabIndex = 3
        '
        'DataStatus
        '
        Me.DataStatus.ForeColor = System.Drawing.Color.Red
        Me.DataStatus.Name = "DataStatus"
        Me.DataStatus.Text = "N-Database Status : No Connection"
        '
        'UserStatus
        '
        Me.UserStatus.Name = "UserStatus"
        Me.UserStatus.Spring = True
        Me.UserStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LangStatus
        '
        Me.LangStatus.Name = "LangStatus"
        '
        'TimerShowLang
        '
        Me.TimerShowLang.Enabled = True
        Me.TimerShowLang.Interval = 1000
        '
        'NotifyIcon
        '
        Me.NotifyIcon.Text = "BradaRen.NET"
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(170, 150)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(846, 534)
        Me.WebBrowser.TabIndex = 4
        Me.WebBrowser.Visible = False
        '
        'MainRibbonControl
        '
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel1)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel2)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel3)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel4)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel5)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel6)
        Me.MainRibbonControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainRibbonControl.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabItem1, Me.RibbonTabItem2, Me.RibbonTabItem3, Me.RibbonTabItem4, Me.RibbonTabItem5, Me.RibbonTabItem6})
        Me.MainRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbonControl.Name = "MainRibbonControl"
        Me.MainRibbonControl.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButton, Me.ItemContainer1})
        Me.MainRibbonControl.Size = New System.Drawing.Size(1016, 150)
        Me.MainRibbonControl.TabIndex = 0
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnRoomstatus)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnReservation)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCheckIN)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCheckOUT)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnAdjustsale)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnSalecancel)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 50)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel1.TabIndex = 1
        '
        'ToolsBtnRoomstatus
        '
        Me.ToolsBtnRoomstatus.Location = New System.Drawing.Point(6, 6)
        Me.ToolsBtnRoomstatus.Name = "ToolsBtnRoomstatus"
        Me.ToolsBtnRoomstatus.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnRoomstatus.TabIndex = 0
        Me.ToolsBtnRoomstatus.Text = "สถานะห้องพัก"
        '
        'ToolsBtnReservation
        '
        Me.ToolsBtnReservation.Location = New System.Drawing.Point(112, 6)
        Me.ToolsBtnReservation.Name = "ToolsBtnReservation"
        Me.ToolsBtnReservation.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnReservation.TabIndex = 1
        Me.ToolsBtnReservation.Text = "จองห้องพัก"
        '
        'ToolsBtnCheckIN
        '
        Me.ToolsBtnCheckIN.Location = New System.Drawing.Point(218, 6)
        Me.ToolsBtnCheckIN.Name = "ToolsBtnCheckIN"
        Me.ToolsBtnCheckIN.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnCheckIN.TabIndex = 2
        Me.ToolsBtnCheckIN.Text = "เช็คอินห้องพัก"
        '
        'ToolsBtnCheckOUT
        '
        Me.ToolsBtnCheckOUT.Location = New System.Drawing.Point(324, 6)
        Me.ToolsBtnCheckOUT.Name = "ToolsBtnCheckOUT"
        Me.ToolsBtnCheckOUT.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnCheckOUT.TabIndex = 3
        Me.ToolsBtnCheckOUT.Text = "เช็คเอาท์ห้องพัก"
        '
        'ToolsBtnAdjustsale
        '
        Me.ToolsBtnAdjustsale.Location = New System.Drawing.Point(430, 6)
        Me.ToolsBtnAdjustsale.Name = "ToolsBtnAdjustsale"
        Me.ToolsBtnAdjustsale.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnAdjustsale.TabIndex = 4
        Me.ToolsBtnAdjustsale.Text = "ปรับปรุงการขายห้องพัก"
        '
        'ToolsBtnSalecancel
        '
        Me.ToolsBtnSalecancel.Location = New System.Drawing.Point(536, 6)
        Me.ToolsBtnSalecancel.Name = "ToolsBtnSalecancel"
        Me.ToolsBtnSalecancel.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnSalecancel.TabIndex = 5
        Me.ToolsBtnSalecancel.Text = "ยกเลิกการขายห้องพัก"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnRoomtrans)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnRoommove)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnGuestmsg)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnlogbook)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnHousekeeping)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnRoomrepair)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 50)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel2.TabIndex = 2
        Me.RibbonPanel2.Visible = False
        '
        'ToolsBtnRoomtrans
        '
        Me.ToolsBtnRoomtrans.Location = New System.Drawing.Point(6, 6)
        Me.ToolsBtnRoomtrans.Name = "ToolsBtnRoomtrans"
        Me.ToolsBtnRoomtrans.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnRoomtrans.TabIndex = 0
        Me.ToolsBtnRoomtrans.Text = "ย้ายห้องพัก"
        '
        'ToolsBtnRoommove
        '
        Me.ToolsBtnRoommove.Location = New System.Drawing.Point(112, 6)
        Me.ToolsBtnRoommove.Name = "ToolsBtnRoommove"
        Me.ToolsBtnRoommove.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnRoommove.TabIndex = 1
        Me.ToolsBtnRoommove.Text = "แยกห้องพัก"
        '
        'ToolsBtnGuestmsg
        '
        Me.ToolsBtnGuestmsg.Location = New System.Drawing.Point(218, 6)
        Me.ToolsBtnGuestmsg.Name = "ToolsBtnGuestmsg"
        Me.ToolsBtnGuestmsg.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnGuestmsg.TabIndex = 2
        Me.ToolsBtnGuestmsg.Text = "รับฝากข้อความ"
        '
        'ToolsBtnlogbook
        '
        Me.ToolsBtnlogbook.Location = New System.Drawing.Point(324, 6)
        Me.ToolsBtnlogbook.Name = "ToolsBtnlogbook"
        Me.ToolsBtnlogbook.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnlogbook.TabIndex = 3
        Me.ToolsBtnlogbook.Text = "ข่าวสารระหว่างพนักงาน"
        '
        'ToolsBtnHousekeeping
        '
        Me.ToolsBtnHousekeeping.Location = New System.Drawing.Point(430, 6)
        Me.ToolsBtnHousekeeping.Name = "ToolsBtnHousekeeping"
        Me.ToolsBtnHousekeeping.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnHousekeeping.TabIndex = 4
        Me.ToolsBtnHousekeeping.Text = "ทำความสะอาดห้องพัก"
        '
        'ToolsBtnRoomrepair
        '
        Me.ToolsBtnRoomrepair.Location = New System.Drawing.Point(536, 6)
        Me.ToolsBtnRoomrepair.Name = "ToolsBtnRoomrepair"
        Me.ToolsBtnRoomrepair.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnRoomrepair.TabIndex = 5
        Me.ToolsBtnRoomrepair.Text = "ซ่อมบำรุงห้องพัก"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnRecvst)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnOpen)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnOpenstroom)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 50)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel3.TabIndex = 3
        Me.RibbonPanel3.Visible = False
        '
        'ToolsBtnRecvst
        '
        Me.ToolsBtnRecvst.Location = New System.Drawing.Point(6, 6)
        Me.ToolsBtnRecvst.Name = "ToolsBtnRecvst"
        Me.ToolsBtnRecvst.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnRecvst.TabIndex = 0
        Me.ToolsBtnRecvst.Text = "รับสินค้า"
        '
        'ToolsBtnOpen
        '
        Me.ToolsBtnOpen.Location = New System.Drawing.Point(112, 6)
        Me.ToolsBtnOpen.Name = "ToolsBtnOpen"
        Me.ToolsBtnOpen.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnOpen.TabIndex = 1
        Me.ToolsBtnOpen.Text = "เบิกสินค้า"
        '
        'ToolsBtnOpenstroom
        '
        Me.ToolsBtnOpenstroom.Location = New System.Drawing.Point(218, 6)
        Me.ToolsBtnOpenstroom.Name = "ToolsBtnOpenstroom"
        Me.ToolsBtnOpenstroom.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnOpenstroom.TabIndex = 2
        Me.ToolsBtnOpenstroom.Text = "เบิกสินค้าเข้าห้องพัก"
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRoomcode)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnArcode)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnApcode)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnPersoncode)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnStcode)
        Me.RibbonPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel4.Location = New System.Drawing.Point(0, 50)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        Me.RibbonPanel4.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel4.TabIndex = 4
        Me.RibbonPanel4.Visible = False
        '
        'ToolsBtnRoomcode
        '
        Me.ToolsBtnRoomcode.Location = New System.Drawing.Point(6, 6)
        Me.ToolsBtnRoomcode.Name = "ToolsBtnRoomcode"
        Me.ToolsBtnRoomcode.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnRoomcode.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRoomtypecode, Me.mnuFloorcode, Me.mnuBuildcode, Me.mnuRoomcode})
        Me.ToolsBtnRoomcode.TabIndex = 0
        Me.ToolsBtnRoomcode.Text = "ข้อมูลห้องพัก"
        '
        'mnuRoomtypecode
        '
        Me.mnuRoomtypecode.Name = "mnuRoomtypecode"
        Me.mnuRoomtypecode.Text = "รหัสประเภทห้องพัก"
        '
        'mnuFloorcode
        '
        Me.mnuFloorcode.Name = "mnuFloorcode"
        Me.mnuFloorcode.Text = "รหัสชั้นห้องพัก"
        '
        'mnuBuildcode
        '
        Me.mnuBuildcode.Name = "mnuBuildcode"
        Me.mnuBuildcode.Text = "รหัสอาคารห้องพัก"
        '
        'mnuRoomcode
        '
        Me.mnuRoomcode.Name = "mnuRoomcode"
        Me.mnuRoomcode.Text = "รหัสห้องพัก"
        '
        'ToolsBtnArcode
        '
        Me.ToolsBtnArcode.Location = New System.Drawing.Point(112, 6)
        Me.ToolsBtnArcode.Name = "ToolsBtnArcode"
        Me.ToolsBtnArcode.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnArcode.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuArgroupcode, Me.mnuNationcode, Me.mnuOcccode, Me.mnuArcode})
        Me.ToolsBtnArcode.TabIndex = 1
        Me.ToolsBtnArcode.Text = "ข้อมูลลูกค้า"
        '
        'mnuArgroupcode
        '
        Me.mnuArgroupcode.Name = "mnuArgroupcode"
        Me.mnuArgroupcode.Text = "รหัสกลุ่มลูกค้า"
        '
        'mnuNationcode
        '
        Me.mnuNationcode.Name = "mnuNationcode"
        Me.mnuNationcode.Text = "รหัสสัญชาติ"
        '
        'mnuOcccode
        '
        Me.mnuOcccode.Name = "mnuOcccode"
        Me.mnuOcccode.Text = "รหัสอาชีพ"
        '
        'mnuArcode
        '
        Me.mnuArcode.Name = "mnuArcode"
        Me.mnuArcode.Text = "รหัสลูกค้า"
        '
        'ToolsBtnApcode
        '
        Me.ToolsBtnApcode.Location = New System.Drawing.Point(218, 6)
        Me.ToolsBtnApcode.Name = "ToolsBtnApcode"
        Me.ToolsBtnApcode.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnApcode.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuApgroupcode, Me.mnuApcode})
        Me.ToolsBtnApcode.TabIndex = 2
        Me.ToolsBtnApcode.Text = "ข้อมูลผู้จำหน่าย"
        '
        'mnuApgroupcode
        '
        Me.mnuApgroupcode.Name = "mnuApgroupcode"
        Me.mnuApgroupcode.Text = "รหัสกลุ่มผู้จำหน่าย"
        '
        'mnuApcode
        '
        Me.mnuApcode.Name = "mnuApcode"
        Me.mnuApcode.Text = "รหัสผู้จำหน่าย"
        '
        'ToolsBtnPersoncode
        '
        Me.ToolsBtnPersoncode.Location = New System.Drawing.Point(324, 6)
        Me.ToolsBtnPersoncode.Name = "ToolsBtnPersoncode"
        Me.ToolsBtnPersoncode.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnPersoncode.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuPersoncode, Me.mnuRoundcode})
        Me.ToolsBtnPersoncode.TabIndex = 3
        Me.ToolsBtnPersoncode.Text = "ข้อมูลพนักงาน"
        '
        'mnuPersoncode
        '
        Me.mnuPersoncode.Name = "mnuPersoncode"
        Me.mnuPersoncode.Text = "รหัสพนักงาน"
        '
        'mnuRoundcode
        '
        Me.mnuRoundcode.Name = "mnuRoundcode"
        Me.mnuRoundcode.Text = "รหัสรอบการทำงานของพนักงาน"
        '
        'ToolsBtnStcode
        '
        Me.ToolsBtnStcode.Location = New System.Drawing.Point(430, 6)
        Me.ToolsBtnStcode.Name = "ToolsBtnStcode"
        Me.ToolsBtnStcode.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnStcode.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuStgroupcode, Me.mnuStcode, Me.mnuOpencode, Me.mnuIncomecode})
        Me.ToolsBtnStcode.TabIndex = 4
        Me.ToolsBtnStcode.Text = "ข้อมูลสินค้า"
        '
        'mnuStgroupcode
        '
        Me.mnuStgroupcode.Name = "mnuStgroupcode"
        Me.mnuStgroupcode.Text = "รหัสกลุ่มสินค้า"
        '
        'mnuStcode
        '
        Me.mnuStcode.Name = "mnuStcode"
        Me.mnuStcode.Text = "รหัสสินค้า"
        '
        'mnuOpencode
        '
        Me.mnuOpencode.Name = "mnuOpencode"
        Me.mnuOpencode.Text = "รหัสประเภทการเบิกสินค้า"
        '
        'mnuIncomecode
        '
        Me.mnuIncomecode.Name = "mnuIncomecode"
        Me.mnuIncomecode.Text = "รหัสรายได้"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnSaleReport)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnReportstock)
        Me.RibbonPanel5.Controls.Add(Me.ButtonX4)
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 50)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel5.TabIndex = 5
        Me.RibbonPanel5.Visible = False
        '
        'ToolsBtnSaleReport
        '
        Me.ToolsBtnSaleReport.Location = New System.Drawing.Point(6, 6)
        Me.ToolsBtnSaleReport.Name = "ToolsBtnSaleReport"
        Me.ToolsBtnSaleReport.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnSaleReport.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuReprsv, Me.mnuRepsale, Me.mnuRepreceive, Me.mnuReproomstatus, Me.mnuSimplan, Me.mnuRepGuestinhouse, Me.mnuRepAnalysis})
        Me.ToolsBtnSaleReport.TabIndex = 0
        Me.ToolsBtnSaleReport.Text = "รายงานงานส่วนหน้า"
        '
        'mnuReprsv
        '
        Me.mnuReprsv.Name = "mnuReprsv"
        Me.mnuReprsv.Text = "รายงานการจองห้องพัก"
        '
        'mnuRepsale
        '
        Me.mnuRepsale.Name = "mnuRepsale"
        Me.mnuRepsale.Text = "รายงานการขายห้องพัก"
        '
        'mnuRepreceive
        '
        Me.mnuRepreceive.Name = "mnuRepreceive"
        Me.mnuRepreceive.Text = "รายงานการรับเงิน"
        '
        'mnuReproomstatus
        '
        Me.mnuReproomstatus.Name = "mnuReproomstatus"
        Me.mnuReproomstatus.Text = "รายงานสถานะห้องพัก"
        '
        'mnuSimplan
        '
        Me.mnuSimplan.Name = "mnuSimplan"
        Me.mnuSimplan.Text = "ผังการใช้งานห้องพัก"
        '
        'mnuRepGuestinhouse
        '
        Me.mnuRepGuestinhouse.Name = "mnuRepGuestinhouse"
        Me.mnuRepGuestinhouse.Text = "รายงานประวัติผู้เข้าพัก"
        '
        'mnuRepAnalysis
        '
        Me.mnuRepAnalysis.Name = "mnuRepAnalysis"
        Me.mnuRepAnalysis.Text = "รายงานเชิงวิเคราะห์"
        '
        'ToolsBtnReportstock
        '
        Me.ToolsBtnReportstock.Location = New System.Drawing.Point(112, 6)
        Me.ToolsBtnReportstock.Name = "ToolsBtnReportstock"
        Me.ToolsBtnReportstock.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnReportstock.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepstock, Me.mnuReprecv, Me.mnuRepopen, Me.mnuRepopenstroom})
        Me.ToolsBtnReportstock.TabIndex = 1
        Me.ToolsBtnReportstock.Text = "รายงานสินค้า"
        '
        'mnuRepstock
        '
        Me.mnuRepstock.Name = "mnuRepstock"
        Me.mnuRepstock.Text = "รายงานข้อมูลสินค้าคงเหลือ"
        '
        'mnuReprecv
        '
        Me.mnuReprecv.Name = "mnuReprecv"
        Me.mnuReprecv.Text = "รายงานข้อมูลการรับสินค้า"
        '
        'mnuRepopen
        '
        Me.mnuRepopen.Name = "mnuRepopen"
        Me.mnuRepopen.Text = "รายงานข้อมูลการเบิกสินค้า"
        '
        'mnuRepopenstroom
        '
        Me.mnuRepopenstroom.Name = "mnuRepopenstroom"
        Me.mnuRepopenstroom.Text = "รายงานการเบิกสินค้าเข้าห้องพัก"
        '
        'ButtonX4
        '
        Me.ButtonX4.Location = New System.Drawing.Point(218, 6)
        Me.ButtonX4.Name = "ButtonX4"
        Me.ButtonX4.Size = New System.Drawing.Size(100, 72)
        Me.ButtonX4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRephouseroomrepair, Me.mnuRepguestmsg, Me.mnuRepArcode, Me.mnuRepApcode})
        Me.ButtonX4.TabIndex = 2
        Me.ButtonX4.Text = "รายงานอื่นๆ"
        '
        'mnuRephouseroomrepair
        '
        Me.mnuRephouseroomrepair.Name = "mnuRephouseroomrepair"
        Me.mnuRephouseroomrepair.Text = "รายงานการซ่อมบำรุงและทำความสะอาดห้องพัก"
        '
        'mnuRepguestmsg
        '
        Me.mnuRepguestmsg.Name = "mnuRepguestmsg"
        Me.mnuRepguestmsg.Text = "รายงานการรับฝากข้อความ และข่าวสารระหว่างพนักงาน"
        '
        'mnuRepArcode
        '
        Me.mnuRepArcode.Name = "mnuRepArcode"
        Me.mnuRepArcode.Text = "รายงานข้อมูลลูกค้า"
        '
        'mnuRepApcode
        '
        Me.mnuRepApcode.Name = "mnuRepApcode"
        Me.mnuRepApcode.Text = "รายงานข้อมูลผู้จำหน่าย"
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnLogin)
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnConn)
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnCompany)
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnDocno)
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnPremit)
        Me.RibbonPanel6.Controls.Add(Me.ToolsBtnLog)
        Me.RibbonPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel6.Location = New System.Drawing.Point(0, 50)
        Me.RibbonPanel6.Name = "RibbonPanel6"
        Me.RibbonPanel6.Size = New System.Drawing.Size(1016, 100)
        Me.RibbonPanel6.TabIndex = 6
        Me.RibbonPanel6.Visible = False
        '
        'ToolsBtnLogin
        '
        Me.ToolsBtnLogin.Location = New System.Drawing.Point(6, 6)
        Me.ToolsBtnLogin.Name = "ToolsBtnLogin"
        Me.ToolsBtnLogin.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnLogin.TabIndex = 0
        Me.ToolsBtnLogin.Text = "Program Login"
        '
        'ToolsBtnConn
        '
        Me.ToolsBtnConn.Location = New System.Drawing.Point(112, 6)
        Me.ToolsBtnConn.Name = "ToolsBtnConn"
        Me.ToolsBtnConn.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnConn.TabIndex = 1
        Me.ToolsBtnConn.Text = "เชื่อมต่อฐานข้อมูล"
        '
        'ToolsBtnCompany
        '
        Me.ToolsBtnCompany.Location = New System.Drawing.Point(218, 6)
        Me.ToolsBtnCompany.Name = "ToolsBtnCompany"
        Me.ToolsBtnCompany.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnCompany.TabIndex = 2
        Me.ToolsBtnCompany.Text = "ตั้งค่าเริ่มต้นระบบ"
        '
        'ToolsBtnDocno
        '
        Me.ToolsBtnDocno.Location = New System.Drawing.Point(324, 6)
        Me.ToolsBtnDocno.Name = "ToolsBtnDocno"
        Me.ToolsBtnDocno.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnDocno.TabIndex = 3
        Me.ToolsBtnDocno.Text = "ตั้งค่าเลขที่เอกสาร"
        '
        'ToolsBtnPremit
        '
        Me.ToolsBtnPremit.Location = New System.Drawing.Point(430, 6)
        Me.ToolsBtnPremit.Name = "ToolsBtnPremit"
        Me.ToolsBtnPremit.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnPremit.TabIndex = 4
        Me.ToolsBtnPremit.Text = "กำหนดสิทธิ์การใช้งานโปรแกรม"
        '
        'ToolsBtnLog
        '
        Me.ToolsBtnLog.Location = New System.Drawing.Point(536, 6)
        Me.ToolsBtnLog.Name = "ToolsBtnLog"
        Me.ToolsBtnLog.Size = New System.Drawing.Size(100, 72)
        Me.ToolsBtnLog.TabIndex = 5
        Me.ToolsBtnLog.Text = "บันทึกการใช้งานโปรแกรม"
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Checked = True
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Text = "งานส่วนหน้า"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Text = "งานห้องพัก"
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Panel = Me.RibbonPanel3
        Me.RibbonTabItem3.Text = "งานสินค้า"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Panel = Me.RibbonPanel4
        Me.RibbonTabItem4.Text = "ข้อมูลหลัก"
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Panel = Me.RibbonPanel5
        Me.RibbonTabItem5.Text = "รายงาน"
        '
        'RibbonTabItem6
        '
        Me.RibbonTabItem6.Name = "RibbonTabItem6"
        Me.RibbonTabItem6.Panel = Me.RibbonPanel6
        Me.RibbonTabItem6.Text = "ระบบ"
        '
        'StartButton
        '
        Me.StartButton.Name = "StartButton"
        Me.StartButton.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2})
        Me.StartButton.Text = "BradaRen"
        '
        'ItemContainer2
        '
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3})
        '
        'ItemContainer3
        '
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemLogin, Me.ButtonItemConn, Me.ButtonItemColor, Me.ButtonItemCal, Me.ButtonItemHelp, Me.ButtonItemWeb, Me.ButtonItemAbout, Me.ButtonItemExit})
        '
        'ButtonItemLogin
        '
        Me.ButtonItemLogin.Name = "ButtonItemLogin"
        Me.ButtonItemLogin.Text = "Program Login"
        '
        'ButtonItemConn
        '
        Me.ButtonItemConn.Name = "ButtonItemConn"
        Me.ButtonItemConn.Text = "เชื่อมต่อฐานข้อมูล"
        '
        'ButtonItemColor
        '
        Me.ButtonItemColor.Name = "ButtonItemColor"
        Me.ButtonItemColor.Text = "เปลี่ยนสีหน้าจอ"
        '
        'ButtonItemCal
        '
        Me.ButtonItemCal.Name = "ButtonItemCal"
        Me.ButtonItemCal.Text = "Calculator"
        '
        'ButtonItemHelp
        '
        Me.ButtonItemHelp.Name = "ButtonItemHelp"
        Me.ButtonItemHelp.Text = "Help"
        '
        'ButtonItemWeb
        '
        Me.ButtonItemWeb.Name = "ButtonItemWeb"
        Me.ButtonItemWeb.Text = "เว็บไซต์"
        '
        'ButtonItemAbout
        '
        Me.ButtonItemAbout.Name = "ButtonItemAbout"
        Me.ButtonItemAbout.Text = "About program"
        '
        'ButtonItemExit
        '
        Me.ButtonItemExit.Name = "ButtonItemExit"
        Me.ButtonItemExit.Text = "ออกจากโปรแกรม"
        '
        'ComboItemBk
        '
        Me.ComboItemBk.Text = "Black"
        '
        'ComboItemBu
        '
        Me.ComboItemBu.Text = "Blue"
        '
        'ComboItemSi
        '
        Me.ComboItemSi.Text = "Silver"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ControlBtnAbout, Me.ControlBtnHelp, Me.ControlBtnCal, Me.ControlBtnClock, Me.ControlBtnHide, Me.ControlBtnExit})
        '
        'ControlBtnAbout
        '
        Me.ControlBtnAbout.Name = "ControlBtnAbout"
        Me.ControlBtnAbout.Text = "About program"
        '
        'ControlBtnHelp
        '
        Me.ControlBtnHelp.Name = "ControlBtnHelp"
        Me.ControlBtnHelp.Text = "Help"
        '
        'ControlBtnCal
        '
        Me.ControlBtnCal.Name = "ControlBtnCal"
        Me.ControlBtnCal.Text = "Calculator"
        '
        'ControlBtnClock
        '
        Me.ControlBtnClock.Name = "ControlBtnClock"
        Me.ControlBtnClock.Text = "Clock"
        '
        'ControlBtnHide
        '
        Me.ControlBtnHide.Name = "ControlBtnHide"
        Me.ControlBtnHide.Text = "ซ่อนหน้าจอ"
        '
        'ControlBtnExit
        '
        Me.ControlBtnExit.Name = "ControlBtnExit"
        Me.ControlBtnExit.Text = "ออกจากโปรแกรม"
        '
        'Office2007StartButton1
        '
        Me.Office2007StartButton1.Name = "Office2007StartButton1"
        Me.Office2007StartButton1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1, Me.ButtonItem2, Me.ButtonItem3, Me.ButtonItem4, Me.ButtonItem5, Me.ButtonItem6, Me.ButtonItem7, Me.ItemContainer4, Me.ItemContainer5})
        Me.Office2007StartButton1.Text = "Office2007StartButton1"
        '
        'ItemContainer4
        '
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.labelItem8, Me.ButtonItem8, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11})
        '
        'labelItem8
        '
        Me.labelItem8.Name = "labelItem8"
        Me.labelItem8.Text = "labelItem8"
        '
        'ItemContainer5
        '
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem12, Me.ButtonItem13})
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "ButtonItem1"
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "ButtonItem2"
        '
        'ButtonItem3
        '
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.Text = "ButtonItem3"
        '
        'ButtonItem4
        '
        Me.ButtonItem4.Name = "ButtonItem4"
        Me.ButtonItem4.Text = "ButtonItem4"
        '
        'ButtonItem5
        '
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.Text = "ButtonItem5"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "ButtonItem6"
        '
        'ButtonItem7
        '
        Me.ButtonItem7.Name = "ButtonItem7"
        Me.ButtonItem7.Text = "ButtonItem7"
        '
        'ButtonItem8
        '
        Me.ButtonItem8.Name = "ButtonItem8"
        Me.ButtonItem8.Text = "ButtonItem8"
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "ButtonItem9"
        '
        'ButtonItem10
        '
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "ButtonItem10"
        '
        'ButtonItem11
        '
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "ButtonItem11"
        '
        'ButtonItem12
        '
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "ButtonItem12"
        '
        'ButtonItem13
        '
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.Text = "ButtonItem13"
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.ExplorerBar)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx1.Location = New System.Drawing.Point(0, 150)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(170, 534)
        Me.PanelEx1.TabIndex = 1
        '
        'ExplorerBar
        '
        Me.ExplorerBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExplorerBar.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainGroup, Me.UtilityGroup})
        Me.ExplorerBar.Location = New System.Drawing.Point(0, 0)
        Me.ExplorerBar.Name = "ExplorerBar"
        Me.ExplorerBar.Size = New System.Drawing.Size(170, 534)
        Me.ExplorerBar.TabIndex = 0
        '
        'MainGroup
        '
        Me.MainGroup.Name = "MainGroup"
        Me.MainGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQ1, Me.BtnQ2, Me.BtnQ3, Me.BtnQ4, Me.BtnQ5})
        Me.MainGroup.Text = "เมนูหลัก"
        '
        'BtnQ1
        '
        Me.BtnQ1.Name = "BtnQ1"
        Me.BtnQ1.Text = "จองห้องพัก"
        '
        'BtnQ2
        '
        Me.BtnQ2.Name = "BtnQ2"
        Me.BtnQ2.Text = "สถานะห้องพัก"
        '
        'BtnQ3
        '
        Me.BtnQ3.Name = "BtnQ3"
        Me.BtnQ3.Text = "ข้อมูลลูกค้า"
        '
        'BtnQ4
        '
        Me.BtnQ4.Name = "BtnQ4"
        Me.BtnQ4.Text = "ข้อมูลสินค้า"
        '
        'BtnQ5
        '
        Me.BtnQ5.Name = "BtnQ5"
        Me.BtnQ5.Text = "ผังการใช้งานห้องพัก"
        '
        'UtilityGroup
        '
        Me.UtilityGroup.Name = "UtilityGroup"
        Me.UtilityGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQ6, Me.BtnQ7, Me.BtnQ8})
        Me.UtilityGroup.Text = "เครื่องมือ"
        '
        'BtnQ6
        '
        Me.BtnQ6.Name = "BtnQ6"
        Me.BtnQ6.Text = "เชื่อมต่อฐานข้อมูล"
        '
        'BtnQ7
        '
        Me.BtnQ7.Name = "BtnQ7"
        Me.BtnQ7.Text = "Program Login"
        '
        'BtnQ8
        '
        Me.BtnQ8.Name = "BtnQ8"
        Me.BtnQ8.Text = "เว็บไซต์"
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 706)
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.MainRibbonControl)
        Me.IsMdiContainer = True
        Me.Name = "Frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BradaRen.NET"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainStatus.ResumeLayout(False)
        Me.MainStatus.PerformLayout()
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RibbonPanel4.ResumeLayout(False)
        Me.RibbonPanel5.ResumeLayout(False)
        Me.RibbonPanel6.ResumeLayout(False)
        Me.MainRibbonControl.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' Shows the current input language in the status bar; TimerShowLang calls it on every tick.
    ''' </summary>
    Private Sub ShowLang()
        LangStatus.Text = "[ Language : " & InputLanguage.CurrentInputLanguage.LayoutName & " ]"
    End Sub

End Class
