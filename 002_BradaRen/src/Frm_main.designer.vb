<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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

    Friend WithEvents MainStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents TimerLogin As System.Windows.Forms.Timer
    Friend WithEvents TimerClose As System.Windows.Forms.Timer
    Friend WithEvents MainRibbonControl As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel5 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItem2 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItem4 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents RibbonTabItem6 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents StartButton As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ControlBtnAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ControlBtnExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRoomcode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnSaleReport As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuReprsv As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepsale As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRoomstatus As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnPremit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnLogin As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnConn As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnDocno As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCompany As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnLog As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ExplorerBar As DevComponents.DotNetBar.ExplorerBar
    Friend WithEvents MainGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQ1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents UtilityGroup As DevComponents.DotNetBar.ExplorerBarGroupItem
    Friend WithEvents BtnQ6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BtnQ8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItemConn As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemLogin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemCal As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemAbout As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemWeb As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemExit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItemHelp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ComboItemBk As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemBu As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItemSi As DevComponents.Editors.ComboItem
    Friend WithEvents ButtonItemColor As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRecvst As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnOpen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRoomtypecode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuFloorcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuBuildcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRoomcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnReportstock As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepstock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReprecv As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepopen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnReservation As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnAdjustsale As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCheckOUT As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnCheckIN As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RibbonPanel4 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem5 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnlogbook As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRephouseroomrepair As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnGuestmsg As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRoomrepair As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnHousekeeping As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnOpenstroom As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepreceive As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepopenstroom As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepguestmsg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReproomstatus As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TimerSale As System.Windows.Forms.Timer
    Friend WithEvents RibbonPanel6 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem3 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ToolsBtnRoomtrans As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnRoommove As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ToolsBtnSalecancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TimerRSV As System.Windows.Forms.Timer
    Friend WithEvents mnuSimplan As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LangStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerShowLang As System.Windows.Forms.Timer
    Friend WithEvents DefaultLookAndFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents Office2007StartButton1 As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents labelItem8 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ButtonItem8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer5 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem13 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents ToolsBtnArcode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuNationcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOcccode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuArgroupcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuArcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnApcode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuApgroupcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuApcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnPersoncode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuPersoncode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRoundcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnStcode As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuStgroupcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuStcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOpencode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuIncomecode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepArcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepApcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepGuestinhouse As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepAnalysis As DevComponents.DotNetBar.ButtonItem

End Class
