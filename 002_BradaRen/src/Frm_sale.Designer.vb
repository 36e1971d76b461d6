Partial Class Frm_sale
    Inherits System.Windows.Forms.Form

    'หมายเหตุ: ขั้นตอนต่อไปนี้จำเป็นสำหรับตัว Windows Form Designer
    'สามารถปรับปรุงโดยใช้ตัว Windows Form Designer 
    'ห้ามปรับปรุงด้วยตัวแก้โค้ด
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_sale))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripAdd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripOUT = New System.Windows.Forms.ToolStripButton
        Me.ToolStripEdit = New System.Windows.Forms.ToolStripButton
        Me.ToolStripCancel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnViewRSV = New System.Windows.Forms.Button
        Me.TxtTotalremain = New DevExpress.XtraEditors.CalcEdit
        Me.BtnAddPay = New System.Windows.Forms.Button
        Me.TxtTotalpay = New DevExpress.XtraEditors.CalcEdit
        Me.Label38 = New System.Windows.Forms.Label
        Me.BtnAdddipsit = New System.Windows.Forms.Button
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalreducepercent = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalstamount = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalrsv = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotaldiposit = New DevExpress.XtraEditors.CalcEdit
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtTotalroomamount = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalsaleamount = New DevExpress.XtraEditors.CalcEdit
        Me.TxtServicechartmoney = New DevExpress.XtraEditors.CalcEdit
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtArtel = New System.Windows.Forms.TextBox
        Me.TxtAremail = New System.Windows.Forms.TextBox
        Me.BtnRunBill = New System.Windows.Forms.Button
        Me.Label34 = New System.Windows.Forms.Label
        Me.TxtTaxdoc = New System.Windows.Forms.TextBox
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.Label33 = New System.Windows.Forms.Label
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TxtDateline = New DevExpress.XtraEditors.DateEdit
        Me.ComboSaletype = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.BtnSeekRsvdoc = New System.Windows.Forms.Button
        Me.TxtRsvdocno = New System.Windows.Forms.TextBox
        Me.TxtEndtime = New System.Windows.Forms.MaskedTextBox
        Me.TxtBegintime = New System.Windows.Forms.MaskedTextBox
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TxtServicechartpercent = New DevExpress.XtraEditors.CalcEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtArfax = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.BtnSeekAr = New System.Windows.Forms.Button
        Me.TxtTotalnight = New DevExpress.XtraEditors.CalcEdit
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit
        Me.ComboChktype = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.BtnRemoveRoom = New System.Windows.Forms.Button
        Me.BtnAddRoom = New System.Windows.Forms.Button
        Me.GridControlRoom = New DevExpress.XtraGrid.GridControl
        Me.GridViewRoom = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Roomcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Roomtypecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roomtypedes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Roompricetype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox2 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.ABF = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox5 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Roomprice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Roombfprice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Price = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Night = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Roomamount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Stamount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Stcostamount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit13 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Saleamount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit14 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Roomcost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Bfcost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Totalpax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboArpricetype = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox
        Me.BtnSeekSale = New System.Windows.Forms.Button
        Me.TxtSalecode = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtArcode = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.BtnSeekDoc = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtDocno = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabelTotalremain = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.LabelTotalpay = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.LabelTotaldiposit = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.LabelTotalrsv = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.LabelTotalall = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.BtnRemoveItemremain = New System.Windows.Forms.Button
        Me.BtnAddItemremain = New System.Windows.Forms.Button
        Me.GridControlRecvPay = New DevExpress.XtraGrid.GridControl
        Me.GridViewRecvPay = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.PayReceivetype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox6 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.PayItem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayDaypay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayTimepay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayPaytype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox7 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.PayPaypart = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayAccnumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayAccday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayPaymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.PayUserpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.PayRoundcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PayTransdays = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BtnRemoveItemDiposit = New System.Windows.Forms.Button
        Me.BtnAddItemDiposit = New System.Windows.Forms.Button
        Me.GridControlRecvDiposit = New DevExpress.XtraGrid.GridControl
        Me.GridViewRecvDiposit = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Receivetype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox4 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Daypay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Timepay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Paytype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Paypart = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Accnumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Accday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit16 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Userpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemButtonEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Roundcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Transdays = New DevExpress.XtraGrid.Columns.GridColumn
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnDesignGuestregis = New System.Windows.Forms.Button
        Me.BtnPrintGuestregis = New System.Windows.Forms.Button
        Me.Btncopy = New System.Windows.Forms.Button
        Me.TxtGuestcomment = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.TxtDep = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TxtArr = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.TxtBytrans = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.TxtGuestbirthday = New System.Windows.Forms.MaskedTextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.BtnRemoveGuestitem = New System.Windows.Forms.Button
        Me.BtnAddGuestitem = New System.Windows.Forms.Button
        Me.Label49 = New System.Windows.Forms.Label
        Me.TxtCarregno = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.TxtGuesttel = New System.Windows.Forms.TextBox
        Me.TxtGuestfax = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.BtnSeekNation = New System.Windows.Forms.Button
        Me.BtnSeekOcc = New System.Windows.Forms.Button
        Me.Label44 = New System.Windows.Forms.Label
        Me.TxtVisaNo = New System.Windows.Forms.TextBox
        Me.TxtPassportNo = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TxtNationcode = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.TxtOcccode = New System.Windows.Forms.TextBox
        Me.TxtGuestemail = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.TxtGuestaddr2 = New System.Windows.Forms.TextBox
        Me.TxtGuestaddr1 = New System.Windows.Forms.TextBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.TxtGuestname = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.BtnSeekItemAr = New System.Windows.Forms.Button
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TxtGuestcode = New System.Windows.Forms.TextBox
        Me.TxtGuesttitle = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.ComboRoomcodeGuest = New System.Windows.Forms.ComboBox
        Me.BtnRemoveGuest = New System.Windows.Forms.Button
        Me.GridControlGuest = New DevExpress.XtraGrid.GridControl
        Me.GridViewGuest = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GuestRoomcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guesttitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestaddr1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestaddr2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestfax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guesttel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestemail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Nationcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Occcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IDCard = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PassportNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.VisaNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Carregno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestbirthday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arr = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dep = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Bytrans = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Guestcomment = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox10 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemButtonEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemComboBox9 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TxtSaleday = New DevExpress.XtraEditors.DateEdit
        Me.Label71 = New System.Windows.Forms.Label
        Me.TxtItem = New DevExpress.XtraEditors.CalcEdit
        Me.Label42 = New System.Windows.Forms.Label
        Me.ComboCutlocation = New System.Windows.Forms.ComboBox
        Me.TxtStitem = New DevExpress.XtraEditors.CalcEdit
        Me.TxtIncomecode = New System.Windows.Forms.TextBox
        Me.TxtSumstcost = New DevExpress.XtraEditors.CalcEdit
        Me.TxtStcost = New DevExpress.XtraEditors.CalcEdit
        Me.TxtCutquan = New DevExpress.XtraEditors.CalcEdit
        Me.TxtCosttype = New System.Windows.Forms.TextBox
        Me.TxtCuttype = New System.Windows.Forms.TextBox
        Me.TxtStcut = New DevExpress.XtraEditors.CalcEdit
        Me.TxtSumstprice = New DevExpress.XtraEditors.CalcEdit
        Me.Label67 = New System.Windows.Forms.Label
        Me.TxtStprice = New DevExpress.XtraEditors.CalcEdit
        Me.Label66 = New System.Windows.Forms.Label
        Me.ComboStpricetype = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.TxtStcount = New System.Windows.Forms.TextBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.BtnSeekStcount = New System.Windows.Forms.Button
        Me.BtnRemoveSale = New System.Windows.Forms.Button
        Me.TxtStquan = New DevExpress.XtraEditors.CalcEdit
        Me.Label53 = New System.Windows.Forms.Label
        Me.TxtStdes = New System.Windows.Forms.TextBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.BtnSeekStcode = New System.Windows.Forms.Button
        Me.TxtStcode = New System.Windows.Forms.TextBox
        Me.BtnRemoveSaleitem = New System.Windows.Forms.Button
        Me.BtnAddSaleitem = New System.Windows.Forms.Button
        Me.GridControlSt = New DevExpress.XtraGrid.GridControl
        Me.GridViewSt = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.StRoomecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Itemst = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stdes = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Cutlocation = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcut = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Cuttype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Costtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Cutquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stcost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit17 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Stpricetype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Stprice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Sumstcost = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit21 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Sumstprice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Incomecode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.Saleday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit18 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit19 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit20 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemComboBox14 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
        Me.RepositoryItemComboBox13 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.RepositoryItemButtonEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.RepositoryItemComboBox12 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.ComboRoomcodest = New System.Windows.Forms.ComboBox
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtTotalremain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreducepercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalstamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalrsv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaldiposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalroomamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalsaleamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtServicechartmoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtServicechartpercent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalnight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRoom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridControlRecvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRecvPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlRecvDiposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRecvDiposit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlGuest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewGuest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.TxtSaleday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSaleday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStitem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSumstcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCutquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStcut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtSumstprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtStquan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(793, 524)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(49, 47)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 51
        Me.PictureBoxBg.TabStop = False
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
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripAdd, Me.ToolStripOUT, Me.ToolStripEdit, Me.ToolStripCancel, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(842, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripAdd
        '
        Me.ToolStripAdd.Image = CType(resources.GetObject("ToolStripAdd.Image"), System.Drawing.Image)
        Me.ToolStripAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAdd.Name = "ToolStripAdd"
        Me.ToolStripAdd.Size = New System.Drawing.Size(104, 28)
        Me.ToolStripAdd.Text = "Check in (F2)"
        Me.ToolStripAdd.ToolTipText = "Check in"
        '
        'ToolStripOUT
        '
        Me.ToolStripOUT.Image = CType(resources.GetObject("ToolStripOUT.Image"), System.Drawing.Image)
        Me.ToolStripOUT.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripOUT.Name = "ToolStripOUT"
        Me.ToolStripOUT.Size = New System.Drawing.Size(112, 28)
        Me.ToolStripOUT.Text = "Check out (F2)"
        Me.ToolStripOUT.ToolTipText = "Check out"
        '
        'ToolStripEdit
        '
        Me.ToolStripEdit.Image = CType(resources.GetObject("ToolStripEdit.Image"), System.Drawing.Image)
        Me.ToolStripEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripEdit.Name = "ToolStripEdit"
        Me.ToolStripEdit.Size = New System.Drawing.Size(96, 28)
        Me.ToolStripEdit.Text = "ปรับปรุง (F2)"
        Me.ToolStripEdit.ToolTipText = "ปรับปรุงข้อมูล"
        '
        'ToolStripCancel
        '
        Me.ToolStripCancel.Image = CType(resources.GetObject("ToolStripCancel.Image"), System.Drawing.Image)
        Me.ToolStripCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripCancel.Name = "ToolStripCancel"
        Me.ToolStripCancel.Size = New System.Drawing.Size(90, 28)
        Me.ToolStripCancel.Text = "ยกเลิก (F2)"
        Me.ToolStripCancel.ToolTipText = "ยกเลิกการขายห้องพัก"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(71, 28)
        Me.ToolStripDel.Text = "ลบ (F2)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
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
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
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
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.BtnViewRSV)
        Me.TabPage1.Controls.Add(Me.TxtTotalremain)
        Me.TabPage1.Controls.Add(Me.BtnAddPay)
        Me.TabPage1.Controls.Add(Me.TxtTotalpay)
        Me.TabPage1.Controls.Add(Me.Label38)
        Me.TabPage1.Controls.Add(Me.BtnAdddipsit)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtTotalreducepercent)
        Me.TabPage1.Controls.Add(Me.TxtTotalstamount)
        Me.TabPage1.Controls.Add(Me.TxtTotalrsv)
        Me.TabPage1.Controls.Add(Me.TxtTotaldiposit)
        Me.TabPage1.Controls.Add(Me.Label35)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TxtTotalroomamount)
        Me.TabPage1.Controls.Add(Me.TxtTotalsaleamount)
        Me.TabPage1.Controls.Add(Me.TxtServicechartmoney)
        Me.TabPage1.Controls.Add(Me.Label36)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.TxtAremail)
        Me.TabPage1.Controls.Add(Me.BtnRunBill)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.TxtTaxdoc)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Controls.Add(Me.TxtDateline)
        Me.TabPage1.Controls.Add(Me.ComboSaletype)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.BtnSeekRsvdoc)
        Me.TabPage1.Controls.Add(Me.TxtRsvdocno)
        Me.TabPage1.Controls.Add(Me.TxtEndtime)
        Me.TabPage1.Controls.Add(Me.TxtBegintime)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.TxtServicechartpercent)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.BtnSeekAr)
        Me.TabPage1.Controls.Add(Me.TxtTotalnight)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtEndday)
        Me.TabPage1.Controls.Add(Me.TxtBeginday)
        Me.TabPage1.Controls.Add(Me.ComboChktype)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.BtnRemoveRoom)
        Me.TabPage1.Controls.Add(Me.BtnAddRoom)
        Me.TabPage1.Controls.Add(Me.GridControlRoom)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.ComboArpricetype)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.BtnSeekSale)
        Me.TabPage1.Controls.Add(Me.TxtSalecode)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtArcode)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.BtnSeekDoc)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.Label39)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 514)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "  รายละเอียดการขายห้องพัก "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'BtnViewRSV
        '
        Me.BtnViewRSV.Image = CType(resources.GetObject("BtnViewRSV.Image"), System.Drawing.Image)
        Me.BtnViewRSV.Location = New System.Drawing.Point(557, 31)
        Me.BtnViewRSV.Name = "BtnViewRSV"
        Me.BtnViewRSV.Size = New System.Drawing.Size(27, 23)
        Me.BtnViewRSV.TabIndex = 292
        Me.BtnViewRSV.TabStop = False
        Me.BtnViewRSV.UseVisualStyleBackColor = True
        '
        'TxtTotalremain
        '
        Me.TxtTotalremain.Location = New System.Drawing.Point(721, 481)
        Me.TxtTotalremain.Name = "TxtTotalremain"
        Me.TxtTotalremain.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalremain.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalremain.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalremain.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalremain.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalremain.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalremain.Properties.Mask.EditMask = "n2"
        Me.TxtTotalremain.Properties.NullText = "0.00"
        Me.TxtTotalremain.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalremain.TabIndex = 40
        '
        'BtnAddPay
        '
        Me.BtnAddPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddPay.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddPay.Location = New System.Drawing.Point(593, 480)
        Me.BtnAddPay.Name = "BtnAddPay"
        Me.BtnAddPay.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddPay.TabIndex = 289
        Me.BtnAddPay.TabStop = False
        Me.BtnAddPay.Text = "+"
        Me.BtnAddPay.UseVisualStyleBackColor = True
        '
        'TxtTotalpay
        '
        Me.TxtTotalpay.Location = New System.Drawing.Point(487, 481)
        Me.TxtTotalpay.Name = "TxtTotalpay"
        Me.TxtTotalpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.Mask.EditMask = "n2"
        Me.TxtTotalpay.Properties.NullText = "0.00"
        Me.TxtTotalpay.Properties.ReadOnly = True
        Me.TxtTotalpay.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalpay.TabIndex = 39
        Me.TxtTotalpay.TabStop = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.Location = New System.Drawing.Point(424, 485)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(58, 13)
        Me.Label38.TabIndex = 288
        Me.Label38.Text = "รวมชำระ"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnAdddipsit
        '
        Me.BtnAdddipsit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdddipsit.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdddipsit.Location = New System.Drawing.Point(391, 480)
        Me.BtnAdddipsit.Name = "BtnAdddipsit"
        Me.BtnAdddipsit.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdddipsit.TabIndex = 286
        Me.BtnAdddipsit.TabStop = False
        Me.BtnAdddipsit.Text = "+"
        Me.BtnAdddipsit.UseVisualStyleBackColor = True
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(487, 457)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltax.Properties.NullText = "0.00"
        Me.TxtTotaltax.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotaltax.TabIndex = 35
        '
        'TxtTotalreducepercent
        '
        Me.TxtTotalreducepercent.Location = New System.Drawing.Point(721, 433)
        Me.TxtTotalreducepercent.Name = "TxtTotalreducepercent"
        Me.TxtTotalreducepercent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreducepercent.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreducepercent.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreducepercent.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreducepercent.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreducepercent.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreducepercent.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreducepercent.Properties.NullText = "0.00"
        Me.TxtTotalreducepercent.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalreducepercent.TabIndex = 32
        '
        'TxtTotalstamount
        '
        Me.TxtTotalstamount.Location = New System.Drawing.Point(487, 408)
        Me.TxtTotalstamount.Name = "TxtTotalstamount"
        Me.TxtTotalstamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalstamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalstamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalstamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalstamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalstamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalstamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalstamount.Properties.NullText = "0.00"
        Me.TxtTotalstamount.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalstamount.TabIndex = 28
        '
        'TxtTotalrsv
        '
        Me.TxtTotalrsv.Location = New System.Drawing.Point(88, 481)
        Me.TxtTotalrsv.Name = "TxtTotalrsv"
        Me.TxtTotalrsv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalrsv.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalrsv.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalrsv.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalrsv.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalrsv.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalrsv.Properties.Mask.EditMask = "n2"
        Me.TxtTotalrsv.Properties.NullText = "0.00"
        Me.TxtTotalrsv.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotalrsv.TabIndex = 37
        '
        'TxtTotaldiposit
        '
        Me.TxtTotaldiposit.Location = New System.Drawing.Point(279, 481)
        Me.TxtTotaldiposit.Name = "TxtTotaldiposit"
        '
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()
    End Sub
End Class
