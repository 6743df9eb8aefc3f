Partial Class Frm_main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_main))
        Me.MainRibbonControl = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel4 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnRepOther = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepAppoint = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPrintcontract = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPrintwaring = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuDirectmail = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepBills = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepBill = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepBilltax = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepDeposit = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepService = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepCard = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepArcard = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepArcardremain = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepArcredit = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuArcreditremain = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepArcardhistory = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepLoanCard = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnRepStock = New DevComponents.DotNetBar.ButtonX()
        Me.mnuRepCarstock = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepElectronicstock = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPropertystock = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepOtherstock = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnVehiclereg = New DevComponents.DotNetBar.ButtonX()
        Me.mnuVehiclereg = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOpen = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRecv = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuRepvehiclereg = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReprecvopen = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnOther = New DevComponents.DotNetBar.ButtonX()
        Me.mnuOtherpart = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOtherbrand = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuOther = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnLand = New DevComponents.DotNetBar.ButtonX()
        Me.mnuPropertypart = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuLandzone = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuProperty = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnElectronic = New DevComponents.DotNetBar.ButtonX()
        Me.mnuElectronicpart = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuElectronicbrand = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuElectronic = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnCar = New DevComponents.DotNetBar.ButtonX()
        Me.mnuCarpart = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCarbrand = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAccessorycode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuCar = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnCodeGen = New DevComponents.DotNetBar.ButtonX()
        Me.mnuCardtype = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuZonecode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuLocationcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuServicecode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAppointcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuAssetcode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuReasoncode = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuPromotioncode = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnReduce = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnService = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnDeposit = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnTax = New DevComponents.DotNetBar.ButtonX()
        Me.mnuBilltax = New DevComponents.DotNetBar.ButtonItem()
        Me.mnuBilltaxcalc = New DevComponents.DotNetBar.ButtonItem()
        Me.ToolsBtnBill = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnArcredit = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnAppoint = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnLoancard = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnArcard = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnArhistory = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonPanel5 = New DevComponents.DotNetBar.RibbonPanel()
        Me.ToolsBtnProgramlog = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnDocno = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnCompany = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnPermit = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnUsercode = New DevComponents.DotNetBar.ButtonX()
        Me.ToolsBtnBackup = New DevComponents.DotNetBar.ButtonX()
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem5 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.StartButton = New DevComponents.DotNetBar.Office2007StartButton()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItemConn = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemLogin = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemCal = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemColor = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemUnregis = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemWeb = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItemExit = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnAbout = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnHelp = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnLang = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnCal = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnHide = New DevComponents.DotNetBar.ButtonItem()
        Me.ControlBtnExit = New DevComponents.DotNetBar.ButtonItem()
        Me.MainStatus = New System.Windows.Forms.StatusStrip()
        Me.LangStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.DataStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.UserStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ExplorerBar = New DevComponents.DotNetBar.ExplorerBar()
        Me.MainGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.BtnQ1 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ2 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ3 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ4 = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQ5 = New DevComponents.DotNetBar.ButtonItem()
        Me.UtilityGroup = New DevComponents.DotNetBar.ExplorerBarGroupItem()
        Me.BtnQConnect = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQLogin = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnQWeb = New DevComponents.DotNetBar.ButtonItem()
        Me.TimerLogin = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClose = New System.Windows.Forms.Timer(Me.components)
        Me.TimerShowLang = New System.Windows.Forms.Timer(Me.components)
        Me.DefaultLookAndFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.StyleManager = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.TimerShow = New System.Windows.Forms.Timer(Me.components)
        Me.MainRibbonControl.SuspendLayout()
        Me.RibbonPanel4.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.RibbonPanel5.SuspendLayout()
        Me.MainStatus.SuspendLayout()
        CType(Me.ExplorerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainRibbonControl
        '
        Me.MainRibbonControl.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MainRibbonControl.CaptionVisible = True
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel1)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel4)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel3)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel2)
        Me.MainRibbonControl.Controls.Add(Me.RibbonPanel5)
        Me.MainRibbonControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainRibbonControl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.MainRibbonControl.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabItem1, Me.RibbonTabItem2, Me.RibbonTabItem3, Me.RibbonTabItem4, Me.RibbonTabItem5})
        Me.MainRibbonControl.KeyTipsFont = New System.Drawing.Font("Tahoma", 7.0!)
        Me.MainRibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbonControl.Name = "MainRibbonControl"
        Me.MainRibbonControl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.MainRibbonControl.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.StartButton, Me.ControlBtnAbout, Me.ControlBtnHelp, Me.ControlBtnLang, Me.ControlBtnCal, Me.ControlBtnHide, Me.ControlBtnExit})
        Me.MainRibbonControl.Size = New System.Drawing.Size(1023, 99)
        Me.MainRibbonControl.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.MainRibbonControl.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.MainRibbonControl.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.MainRibbonControl.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.MainRibbonControl.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.MainRibbonControl.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.MainRibbonControl.SystemText.QatDialogAddButton = "&Add >>"
        Me.MainRibbonControl.SystemText.QatDialogCancelButton = "Cancel"
        Me.MainRibbonControl.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.MainRibbonControl.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.MainRibbonControl.SystemText.QatDialogOkButton = "OK"
        Me.MainRibbonControl.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.MainRibbonControl.SystemText.QatDialogRemoveButton = "&Remove"
        Me.MainRibbonControl.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.MainRibbonControl.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.MainRibbonControl.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.MainRibbonControl.TabGroupHeight = 14
        Me.MainRibbonControl.TabIndex = 7
        Me.MainRibbonControl.UseCustomizeDialog = False
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepOther)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepBills)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepCard)
        Me.RibbonPanel4.Controls.Add(Me.ToolsBtnRepStock)
        Me.RibbonPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel4.Location = New System.Drawing.Point(0, 56)
        Me.RibbonPanel4.Name = "RibbonPanel4"
        Me.RibbonPanel4.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel4.Size = New System.Drawing.Size(1023, 41)
        Me.RibbonPanel4.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel4.TabIndex = 8
        Me.RibbonPanel4.Visible = False
        '
        'ToolsBtnRepOther
        '
        Me.ToolsBtnRepOther.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnRepOther.AutoExpandOnClick = True
        Me.ToolsBtnRepOther.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolsBtnRepOther.Image = CType(resources.GetObject("ToolsBtnRepOther.Image"), System.Drawing.Image)
        Me.ToolsBtnRepOther.Location = New System.Drawing.Point(516, 1)
        Me.ToolsBtnRepOther.Name = "ToolsBtnRepOther"
        Me.ToolsBtnRepOther.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnRepOther.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepAppoint, Me.mnuPrintcontract, Me.mnuPrintwaring, Me.mnuDirectmail})
        Me.ToolsBtnRepOther.TabIndex = 8
        Me.ToolsBtnRepOther.Text = "รายงานอื่นๅ"
        '
        'mnuRepAppoint
        '
        Me.mnuRepAppoint.GlobalItem = False
        Me.mnuRepAppoint.Name = "mnuRepAppoint"
        Me.mnuRepAppoint.Text = "รายงานการนัดหมาย"
        '
        'mnuPrintcontract
        '
        Me.mnuPrintcontract.GlobalItem = False
        Me.mnuPrintcontract.Name = "mnuPrintcontract"
        Me.mnuPrintcontract.Text = "พิมพ์สัญญาเช่าชื้อ"
        '
        'mnuPrintwaring
        '
        Me.mnuPrintwaring.GlobalItem = False
        Me.mnuPrintwaring.Name = "mnuPrintwaring"
        Me.mnuPrintwaring.Text = "พิมพ์หนังสือเตือน"
        '
        'mnuDirectmail
        '
        Me.mnuDirectmail.GlobalItem = False
        Me.mnuDirectmail.Name = "mnuDirectmail"
        Me.mnuDirectmail.Text = "พิมพ์จดหมายเวียน"
        '
        'ToolsBtnRepBills
        '
        Me.ToolsBtnRepBills.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnRepBills.AutoExpandOnClick = True
        Me.ToolsBtnRepBills.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolsBtnRepBills.Image = CType(resources.GetObject("ToolsBtnRepBills.Image"), System.Drawing.Image)
        Me.ToolsBtnRepBills.Location = New System.Drawing.Point(347, 1)
        Me.ToolsBtnRepBills.Name = "ToolsBtnRepBills"
        Me.ToolsBtnRepBills.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnRepBills.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepBill, Me.mnuRepBilltax, Me.mnuRepDeposit, Me.mnuRepService})
        Me.ToolsBtnRepBills.TabIndex = 7
        Me.ToolsBtnRepBills.Text = "รายงานการรับเงิน"
        '
        'mnuRepBill
        '
        Me.mnuRepBill.GlobalItem = False
        Me.mnuRepBill.Name = "mnuRepBill"
        Me.mnuRepBill.Text = "รายงานใบเสร็จรับเงิน"
        '
        'mnuRepBilltax
        '
        Me.mnuRepBilltax.GlobalItem = False
        Me.mnuRepBilltax.Name = "mnuRepBilltax"
        Me.mnuRepBilltax.Text = "รายงานใบกำกับภาษี"
        '
        'mnuRepDeposit
        '
        Me.mnuRepDeposit.GlobalItem = False
        Me.mnuRepDeposit.Name = "mnuRepDeposit"
        Me.mnuRepDeposit.Text = "รายงานใบรับฝากเงิน"
        '
        'mnuRepService
        '
        Me.mnuRepService.GlobalItem = False
        Me.mnuRepService.Name = "mnuRepService"
        Me.mnuRepService.Text = "รายงานค่าบริการติดตามหนี้"
        '
        'ToolsBtnRepCard
        '
        Me.ToolsBtnRepCard.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnRepCard.AutoExpandOnClick = True
        Me.ToolsBtnRepCard.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolsBtnRepCard.Image = CType(resources.GetObject("ToolsBtnRepCard.Image"), System.Drawing.Image)
        Me.ToolsBtnRepCard.Location = New System.Drawing.Point(178, 1)
        Me.ToolsBtnRepCard.Name = "ToolsBtnRepCard"
        Me.ToolsBtnRepCard.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnRepCard.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepArcard, Me.mnuRepArcardremain, Me.mnuRepArcredit, Me.mnuArcreditremain, Me.mnuRepArcardhistory, Me.mnuRepLoanCard})
        Me.ToolsBtnRepCard.TabIndex = 6
        Me.ToolsBtnRepCard.Text = "รายงานการ์ดสินเชื่อ"
        '
        'mnuRepArcard
        '
        Me.mnuRepArcard.GlobalItem = False
        Me.mnuRepArcard.Name = "mnuRepArcard"
        Me.mnuRepArcard.Text = "รายงานการ์ดสินเชื่อดอกเบี้ยคงที่"
        '
        'mnuRepArcardremain
        '
        Me.mnuRepArcardremain.GlobalItem = False
        Me.mnuRepArcardremain.Name = "mnuRepArcardremain"
        Me.mnuRepArcardremain.Text = "รายงานการค้างชำระการ์ดสินเชื่อดอกเบี้ยคงที่"
        '
        'mnuRepArcredit
        '
        Me.mnuRepArcredit.GlobalItem = False
        Me.mnuRepArcredit.Name = "mnuRepArcredit"
        Me.mnuRepArcredit.Text = "รายงานการ์ดสินเชื่อลดต้นลดดอก"
        '
        'mnuArcreditremain
        '
        Me.mnuArcreditremain.GlobalItem = False
        Me.mnuArcreditremain.Name = "mnuArcreditremain"
        Me.mnuArcreditremain.Text = "รายงานการค้างชำระการ์ดสินเชื่อลดต้นลดดอก"
        '
        'mnuRepArcardhistory
        '
        Me.mnuRepArcardhistory.GlobalItem = False
        Me.mnuRepArcardhistory.Name = "mnuRepArcardhistory"
        Me.mnuRepArcardhistory.Text = "รายงานประวัติผู้เช่าซื้อและผู้ค้ำประกัน"
        '
        'mnuRepLoanCard
        '
        Me.mnuRepLoanCard.GlobalItem = False
        Me.mnuRepLoanCard.Name = "mnuRepLoanCard"
        Me.mnuRepLoanCard.Text = "รายงานการ์ดสินเชื่อลูกหนี้เงินกู้"
        '
        'ToolsBtnRepStock
        '
        Me.ToolsBtnRepStock.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnRepStock.AutoExpandOnClick = True
        Me.ToolsBtnRepStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolsBtnRepStock.Image = CType(resources.GetObject("ToolsBtnRepStock.Image"), System.Drawing.Image)
        Me.ToolsBtnRepStock.Location = New System.Drawing.Point(9, 1)
        Me.ToolsBtnRepStock.Name = "ToolsBtnRepStock"
        Me.ToolsBtnRepStock.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnRepStock.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuRepCarstock, Me.mnuRepElectronicstock, Me.mnuPropertystock, Me.mnuRepOtherstock})
        Me.ToolsBtnRepStock.TabIndex = 3
        Me.ToolsBtnRepStock.Text = "รายงานสินค้าคงเหลือ"
        '
        'mnuRepCarstock
        '
        Me.mnuRepCarstock.GlobalItem = False
        Me.mnuRepCarstock.Name = "mnuRepCarstock"
        Me.mnuRepCarstock.Text = "รายงานสินค้าประเภทรถ"
        '
        'mnuRepElectronicstock
        '
        Me.mnuRepElectronicstock.GlobalItem = False
        Me.mnuRepElectronicstock.Name = "mnuRepElectronicstock"
        Me.mnuRepElectronicstock.Text = "รายงานสินค้าประเภทเครื่องใช้ไฟฟ้า"
        '
        'mnuPropertystock
        '
        Me.mnuPropertystock.GlobalItem = False
        Me.mnuPropertystock.Name = "mnuPropertystock"
        Me.mnuPropertystock.Text = "รายงานสินค้าประเภทอสังหาริมทรัพย์"
        '
        'mnuRepOtherstock
        '
        Me.mnuRepOtherstock.GlobalItem = False
        Me.mnuRepOtherstock.Name = "mnuRepOtherstock"
        Me.mnuRepOtherstock.Text = "รายงานสินค้าประเภทอื่นๆ"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnVehiclereg)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnOther)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnLand)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnElectronic)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCar)
        Me.RibbonPanel1.Controls.Add(Me.ToolsBtnCodeGen)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 56)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel1.Size = New System.Drawing.Size(1023, 41)
        Me.RibbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.TabIndex = 1
        '
        'ToolsBtnVehiclereg
        '
        Me.ToolsBtnVehiclereg.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnVehiclereg.AutoExpandOnClick = True
        Me.ToolsBtnVehiclereg.Image = CType(resources.GetObject("ToolsBtnVehiclereg.Image"), System.Drawing.Image)
        Me.ToolsBtnVehiclereg.Location = New System.Drawing.Point(854, 1)
        Me.ToolsBtnVehiclereg.Name = "ToolsBtnVehiclereg"
        Me.ToolsBtnVehiclereg.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnVehiclereg.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuVehiclereg, Me.mnuOpen, Me.mnuRecv, Me.mnuRepvehiclereg, Me.mnuReprecvopen})
        Me.ToolsBtnVehiclereg.TabIndex = 10
        Me.ToolsBtnVehiclereg.Text = "หลักทรัพย์เล่มทะเบียน"
        '
        'mnuVehiclereg
        '
        Me.mnuVehiclereg.GlobalItem = False
        Me.mnuVehiclereg.Name = "mnuVehiclereg"
        Me.mnuVehiclereg.Text = "บันทึกหลักทรัพย์เล่มทะเบียนรถ"
        '
        'mnuOpen
        '
        Me.mnuOpen.GlobalItem = False
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Text = "บันทึกการเบิกหลักทรัพย์เล่มทะเบียนรถ"
        '
        'mnuRecv
        '
        Me.mnuRecv.GlobalItem = False
        Me.mnuRecv.Name = "mnuRecv"
        Me.mnuRecv.Text = "บันทึกการรับหลักทรัพย์เล่มทะเบียนรถ"
        '
        'mnuRepvehiclereg
        '
        Me.mnuRepvehiclereg.GlobalItem = False
        Me.mnuRepvehiclereg.Name = "mnuRepvehiclereg"
        Me.mnuRepvehiclereg.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถ"
        '
        'mnuReprecvopen
        '
        Me.mnuReprecvopen.GlobalItem = False
        Me.mnuReprecvopen.Name = "mnuReprecvopen"
        Me.mnuReprecvopen.Text = "รายงานการรับ/เบิกหลักทรัพย์เล่มทะเบียนรถ"
        '
        'ToolsBtnOther
        '
        Me.ToolsBtnOther.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnOther.AutoExpandOnClick = True
        Me.ToolsBtnOther.Image = CType(resources.GetObject("ToolsBtnOther.Image"), System.Drawing.Image)
        Me.ToolsBtnOther.Location = New System.Drawing.Point(685, 1)
        Me.ToolsBtnOther.Name = "ToolsBtnOther"
        Me.ToolsBtnOther.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnOther.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuOtherpart, Me.mnuOtherbrand, Me.mnuOther})
        Me.ToolsBtnOther.TabIndex = 9
        Me.ToolsBtnOther.Text = "หลักทรัพย์ประเภทอื่นๆ"
        '
        'mnuOtherpart
        '
        Me.mnuOtherpart.GlobalItem = False
        Me.mnuOtherpart.Name = "mnuOtherpart"
        Me.mnuOtherpart.Text = "บันทึกรหัสประเภทหลักทรัพย์อื่นๆ"
        '
        'mnuOtherbrand
        '
        Me.mnuOtherbrand.GlobalItem = False
        Me.mnuOtherbrand.Name = "mnuOtherbrand"
        Me.mnuOtherbrand.Text = "บันทึกรหัสยี่ห้อหลักทรัพย์อื่นๆ"
        '
        'mnuOther
        '
        Me.mnuOther.GlobalItem = False
        Me.mnuOther.Name = "mnuOther"
        Me.mnuOther.Text = "บันทึกหลักทรัพย์ประเภทอื่นๆ"
        '
        'ToolsBtnLand
        '
        Me.ToolsBtnLand.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnLand.AutoExpandOnClick = True
        Me.ToolsBtnLand.Image = CType(resources.GetObject("ToolsBtnLand.Image"), System.Drawing.Image)
        Me.ToolsBtnLand.Location = New System.Drawing.Point(516, 1)
        Me.ToolsBtnLand.Name = "ToolsBtnLand"
        Me.ToolsBtnLand.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnLand.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuPropertypart, Me.mnuLandzone, Me.mnuProperty})
        Me.ToolsBtnLand.TabIndex = 8
        Me.ToolsBtnLand.Text = "หลักทรัพย์อสังหาฯ"
        '
        'mnuPropertypart
        '
        Me.mnuPropertypart.GlobalItem = False
        Me.mnuPropertypart.Name = "mnuPropertypart"
        Me.mnuPropertypart.Text = "บันทึกรหัสประเภทอสังหาริมทรัพย์"
        '
        'mnuLandzone
        '
        Me.mnuLandzone.GlobalItem = False
        Me.mnuLandzone.Name = "mnuLandzone"
        Me.mnuLandzone.Text = "บันทึกรหัสที่ตั้งหลักทรัพย์"
        '
        'mnuProperty
        '
        Me.mnuProperty.GlobalItem = False
        Me.mnuProperty.Name = "mnuProperty"
        Me.mnuProperty.Text = "บันทึกหลักทรัพย์ประเภทอสังหาริมทรัพย์"
        '
        'ToolsBtnElectronic
        '
        Me.ToolsBtnElectronic.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnElectronic.AutoExpandOnClick = True
        Me.ToolsBtnElectronic.Image = CType(resources.GetObject("ToolsBtnElectronic.Image"), System.Drawing.Image)
        Me.ToolsBtnElectronic.Location = New System.Drawing.Point(347, 1)
        Me.ToolsBtnElectronic.Name = "ToolsBtnElectronic"
        Me.ToolsBtnElectronic.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnElectronic.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuElectronicpart, Me.mnuElectronicbrand, Me.mnuElectronic})
        Me.ToolsBtnElectronic.TabIndex = 7
        Me.ToolsBtnElectronic.Text = "หลักทรัพย์เครื่องใช้ไฟฟ้า"
        '
        'mnuElectronicpart
        '
        Me.mnuElectronicpart.GlobalItem = False
        Me.mnuElectronicpart.Name = "mnuElectronicpart"
        Me.mnuElectronicpart.Text = "บันทึกรหัสประเภทเครื่องใช้ไฟฟ้า"
        '
        'mnuElectronicbrand
        '
        Me.mnuElectronicbrand.GlobalItem = False
        Me.mnuElectronicbrand.Name = "mnuElectronicbrand"
        Me.mnuElectronicbrand.Text = "บันทึกรหัสยี่ห้อเครื่องใช้ไฟฟ้า"
        '
        'mnuElectronic
        '
        Me.mnuElectronic.GlobalItem = False
        Me.mnuElectronic.Name = "mnuElectronic"
        Me.mnuElectronic.Text = "บันทึกหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า"
        '
        'ToolsBtnCar
        '
        Me.ToolsBtnCar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnCar.AutoExpandOnClick = True
        Me.ToolsBtnCar.Image = CType(resources.GetObject("ToolsBtnCar.Image"), System.Drawing.Image)
        Me.ToolsBtnCar.Location = New System.Drawing.Point(178, 1)
        Me.ToolsBtnCar.Name = "ToolsBtnCar"
        Me.ToolsBtnCar.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnCar.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuCarpart, Me.mnuCarbrand, Me.mnuAccessorycode, Me.mnuCar})
        Me.ToolsBtnCar.TabIndex = 6
        Me.ToolsBtnCar.Text = "หลักทรัพย์ประเภทรถ"
        '
        'mnuCarpart
        '
        Me.mnuCarpart.GlobalItem = False
        Me.mnuCarpart.Name = "mnuCarpart"
        Me.mnuCarpart.Text = "บันทึกรหัสประเภทรถ"
        '
        'mnuCarbrand
        '
        Me.mnuCarbrand.GlobalItem = False
        Me.mnuCarbrand.Name = "mnuCarbrand"
        Me.mnuCarbrand.Text = "บันทึกรหัสยี่ห้อรถ"
        '
        'mnuAccessorycode
        '
        Me.mnuAccessorycode.GlobalItem = False
        Me.mnuAccessorycode.Name = "mnuAccessorycode"
        Me.mnuAccessorycode.Text = "บันทึกรหัสอุปกรณ์ติดรถ"
        '
        'mnuCar
        '
        Me.mnuCar.GlobalItem = False
        Me.mnuCar.Name = "mnuCar"
        Me.mnuCar.Text = "บันทึกหลักทรัพย์ประเภทรภ"
        '
        'ToolsBtnCodeGen
        '
        Me.ToolsBtnCodeGen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnCodeGen.AutoExpandOnClick = True
        Me.ToolsBtnCodeGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.ToolsBtnCodeGen.Image = CType(resources.GetObject("ToolsBtnCodeGen.Image"), System.Drawing.Image)
        Me.ToolsBtnCodeGen.Location = New System.Drawing.Point(9, 1)
        Me.ToolsBtnCodeGen.Name = "ToolsBtnCodeGen"
        Me.ToolsBtnCodeGen.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnCodeGen.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuCardtype, Me.mnuZonecode, Me.mnuLocationcode, Me.mnuServicecode, Me.mnuAppointcode, Me.mnuAssetcode, Me.mnuReasoncode, Me.mnuPromotioncode})
        Me.ToolsBtnCodeGen.TabIndex = 1
        Me.ToolsBtnCodeGen.Text = "บันทึกรหัสพื้นฐาน"
        '
        'mnuCardtype
        '
        Me.mnuCardtype.GlobalItem = False
        Me.mnuCardtype.Name = "mnuCardtype"
        Me.mnuCardtype.Text = "บันทึกรหัสประเภทบัตร"
        '
        'mnuZonecode
        '
        Me.mnuZonecode.GlobalItem = False
        Me.mnuZonecode.Name = "mnuZonecode"
        Me.mnuZonecode.Text = "บันทึกรหัสเขตการเก็บเงิน"
        '
        'mnuLocationcode
        '
        Me.mnuLocationcode.GlobalItem = False
        Me.mnuLocationcode.Name = "mnuLocationcode"
        Me.mnuLocationcode.Text = "บันทึกรหัสสถานที่เก็บหลักทรัพย์"
        '
        'mnuServicecode
        '
        Me.mnuServicecode.GlobalItem = False
        Me.mnuServicecode.Name = "mnuServicecode"
        Me.mnuServicecode.Text = "บันทึกอัตราค่าบริการติดตามหนี้"
        '
        'mnuAppointcode
        '
        Me.mnuAppointcode.GlobalItem = False
        Me.mnuAppointcode.Name = "mnuAppointcode"
        Me.mnuAppointcode.Text = "บันทึกรหัสประเภทการนัดหมาย"
        '
        'mnuAssetcode
        '
        Me.mnuAssetcode.GlobalItem = False
        Me.mnuAssetcode.Name = "mnuAssetcode"
        Me.mnuAssetcode.Text = "บันทึกรหัสหลักทรัพย์ค้ำประกัน"
        '
        'mnuReasoncode
        '
        Me.mnuReasoncode.GlobalItem = False
        Me.mnuReasoncode.Name = "mnuReasoncode"
        Me.mnuReasoncode.Text = "บันทึกรหัสเหตุผลการรับเบิกเล่มทะเบียน"
        '
        'mnuPromotioncode
        '
        Me.mnuPromotioncode.GlobalItem = False
        Me.mnuPromotioncode.Name = "mnuPromotioncode"
        Me.mnuPromotioncode.Text = "บันทึกโปรโมชั่นสำหรับแสดงผล"
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnReduce)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnService)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnDeposit)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnTax)
        Me.RibbonPanel3.Controls.Add(Me.ToolsBtnBill)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 56)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel3.Size = New System.Drawing.Size(1023, 41)
        Me.RibbonPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.TabIndex = 7
        Me.RibbonPanel3.Visible = False
        '
        'ToolsBtnReduce
        '
        Me.ToolsBtnReduce.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnReduce.AutoExpandOnClick = True
        Me.ToolsBtnReduce.Image = CType(resources.GetObject("ToolsBtnReduce.Image"), System.Drawing.Image)
        Me.ToolsBtnReduce.Location = New System.Drawing.Point(685, 1)
        Me.ToolsBtnReduce.Name = "ToolsBtnReduce"
        Me.ToolsBtnReduce.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnReduce.TabIndex = 17
        Me.ToolsBtnReduce.Text = "บันทึกส่วนลดปิดบัญชี"
        '
        'ToolsBtnService
        '
        Me.ToolsBtnService.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnService.AutoExpandOnClick = True
        Me.ToolsBtnService.Image = CType(resources.GetObject("ToolsBtnService.Image"), System.Drawing.Image)
        Me.ToolsBtnService.Location = New System.Drawing.Point(516, 1)
        Me.ToolsBtnService.Name = "ToolsBtnService"
        Me.ToolsBtnService.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnService.TabIndex = 16
        Me.ToolsBtnService.Text = "บันทึกค่าบริการติดตามหนี้"
        '
        'ToolsBtnDeposit
        '
        Me.ToolsBtnDeposit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnDeposit.AutoExpandOnClick = True
        Me.ToolsBtnDeposit.Image = CType(resources.GetObject("ToolsBtnDeposit.Image"), System.Drawing.Image)
        Me.ToolsBtnDeposit.Location = New System.Drawing.Point(347, 1)
        Me.ToolsBtnDeposit.Name = "ToolsBtnDeposit"
        Me.ToolsBtnDeposit.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnDeposit.TabIndex = 15
        Me.ToolsBtnDeposit.Text = "บันทึกใบรับฝากเงิน"
        '
        'ToolsBtnTax
        '
        Me.ToolsBtnTax.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnTax.AutoExpandOnClick = True
        Me.ToolsBtnTax.Image = CType(resources.GetObject("ToolsBtnTax.Image"), System.Drawing.Image)
        Me.ToolsBtnTax.Location = New System.Drawing.Point(178, 1)
        Me.ToolsBtnTax.Name = "ToolsBtnTax"
        Me.ToolsBtnTax.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnTax.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.mnuBilltax, Me.mnuBilltaxcalc})
        Me.ToolsBtnTax.TabIndex = 14
        Me.ToolsBtnTax.Text = "ข้อมูลใบกำกับภาษี"
        '
        'mnuBilltax
        '
        Me.mnuBilltax.GlobalItem = False
        Me.mnuBilltax.Name = "mnuBilltax"
        Me.mnuBilltax.Text = "บันทึกใบกำกับภาษี"
        '
        'mnuBilltaxcalc
        '
        Me.mnuBilltaxcalc.GlobalItem = False
        Me.mnuBilltaxcalc.Name = "mnuBilltaxcalc"
        Me.mnuBilltaxcalc.Text = "ประมวลผลใบกำกับภาษี"
        '
        'ToolsBtnBill
        '
        Me.ToolsBtnBill.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnBill.AutoExpandOnClick = True
        Me.ToolsBtnBill.Image = CType(resources.GetObject("ToolsBtnBill.Image"), System.Drawing.Image)
        Me.ToolsBtnBill.Location = New System.Drawing.Point(9, 1)
        Me.ToolsBtnBill.Name = "ToolsBtnBill"
        Me.ToolsBtnBill.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnBill.TabIndex = 13
        Me.ToolsBtnBill.Text = "บันทึกใบเสร็จรับเงิน"
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArcredit)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnAppoint)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnLoancard)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArcard)
        Me.RibbonPanel2.Controls.Add(Me.ToolsBtnArhistory)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 56)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel2.Size = New System.Drawing.Size(1023, 41)
        Me.RibbonPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.TabIndex = 6
        Me.RibbonPanel2.Visible = False
        '
        'ToolsBtnArcredit
        '
        Me.ToolsBtnArcredit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnArcredit.AutoExpandOnClick = True
        Me.ToolsBtnArcredit.Image = CType(resources.GetObject("ToolsBtnArcredit.Image"), System.Drawing.Image)
        Me.ToolsBtnArcredit.Location = New System.Drawing.Point(347, 1)
        Me.ToolsBtnArcredit.Name = "ToolsBtnArcredit"
        Me.ToolsBtnArcredit.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnArcredit.TabIndex = 13
        Me.ToolsBtnArcredit.Text = "การ์ดสินเชื่อลดต้นลดดอก"
        '
        'ToolsBtnAppoint
        '
        Me.ToolsBtnAppoint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnAppoint.AutoExpandOnClick = True
        Me.ToolsBtnAppoint.Image = CType(resources.GetObject("ToolsBtnAppoint.Image"), System.Drawing.Image)
        Me.ToolsBtnAppoint.Location = New System.Drawing.Point(685, 1)
        Me.ToolsBtnAppoint.Name = "ToolsBtnAppoint"
        Me.ToolsBtnAppoint.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnAppoint.TabIndex = 12
        Me.ToolsBtnAppoint.Text = "บันทึกการนัดหมาย"
        '
        'ToolsBtnLoancard
        '
        Me.ToolsBtnLoancard.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnLoancard.AutoExpandOnClick = True
        Me.ToolsBtnLoancard.Image = CType(resources.GetObject("ToolsBtnLoancard.Image"), System.Drawing.Image)
        Me.ToolsBtnLoancard.Location = New System.Drawing.Point(516, 1)
        Me.ToolsBtnLoancard.Name = "ToolsBtnLoancard"
        Me.ToolsBtnLoancard.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnLoancard.TabIndex = 11
        Me.ToolsBtnLoancard.Text = "การ์ดสินเชื่อลูกหนี้เงินกู้"
        '
        'ToolsBtnArcard
        '
        Me.ToolsBtnArcard.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnArcard.AutoExpandOnClick = True
        Me.ToolsBtnArcard.Image = CType(resources.GetObject("ToolsBtnArcard.Image"), System.Drawing.Image)
        Me.ToolsBtnArcard.Location = New System.Drawing.Point(178, 1)
        Me.ToolsBtnArcard.Name = "ToolsBtnArcard"
        Me.ToolsBtnArcard.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnArcard.TabIndex = 10
        Me.ToolsBtnArcard.Text = "การ์ดสินเชื่อดอกเบี้ยคงที่"
        '
        'ToolsBtnArhistory
        '
        Me.ToolsBtnArhistory.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnArhistory.AutoExpandOnClick = True
        Me.ToolsBtnArhistory.Image = CType(resources.GetObject("ToolsBtnArhistory.Image"), System.Drawing.Image)
        Me.ToolsBtnArhistory.Location = New System.Drawing.Point(9, 1)
        Me.ToolsBtnArhistory.Name = "ToolsBtnArhistory"
        Me.ToolsBtnArhistory.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnArhistory.TabIndex = 6
        Me.ToolsBtnArhistory.Text = "ประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnProgramlog)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnDocno)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnCompany)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnPermit)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnUsercode)
        Me.RibbonPanel5.Controls.Add(Me.ToolsBtnBackup)
        Me.RibbonPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel5.Location = New System.Drawing.Point(0, 56)
        Me.RibbonPanel5.Name = "RibbonPanel5"
        Me.RibbonPanel5.Padding = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.RibbonPanel5.Size = New System.Drawing.Size(1023, 41)
        Me.RibbonPanel5.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel5.TabIndex = 5
        Me.RibbonPanel5.Visible = False
        '
        'ToolsBtnProgramlog
        '
        Me.ToolsBtnProgramlog.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnProgramlog.AutoExpandOnClick = True
        Me.ToolsBtnProgramlog.Image = CType(resources.GetObject("ToolsBtnProgramlog.Image"), System.Drawing.Image)
        Me.ToolsBtnProgramlog.Location = New System.Drawing.Point(854, 1)
        Me.ToolsBtnProgramlog.Name = "ToolsBtnProgramlog"
        Me.ToolsBtnProgramlog.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnProgramlog.TabIndex = 8
        Me.ToolsBtnProgramlog.Text = "Program Log"
        '
        'ToolsBtnDocno
        '
        Me.ToolsBtnDocno.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnDocno.AutoExpandOnClick = True
        Me.ToolsBtnDocno.Image = CType(resources.GetObject("ToolsBtnDocno.Image"), System.Drawing.Image)
        Me.ToolsBtnDocno.Location = New System.Drawing.Point(178, 1)
        Me.ToolsBtnDocno.Name = "ToolsBtnDocno"
        Me.ToolsBtnDocno.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnDocno.TabIndex = 7
        Me.ToolsBtnDocno.Text = "ตั้งเลขที่เอกสาร"
        '
        'ToolsBtnCompany
        '
        Me.ToolsBtnCompany.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnCompany.AutoExpandOnClick = True
        Me.ToolsBtnCompany.Image = CType(resources.GetObject("ToolsBtnCompany.Image"), System.Drawing.Image)
        Me.ToolsBtnCompany.Location = New System.Drawing.Point(9, 1)
        Me.ToolsBtnCompany.Name = "ToolsBtnCompany"
        Me.ToolsBtnCompany.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnCompany.TabIndex = 6
        Me.ToolsBtnCompany.Text = "ค่าเริ่มต้นระบบ"
        '
        'ToolsBtnPermit
        '
        Me.ToolsBtnPermit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnPermit.AutoExpandOnClick = True
        Me.ToolsBtnPermit.Image = CType(resources.GetObject("ToolsBtnPermit.Image"), System.Drawing.Image)
        Me.ToolsBtnPermit.Location = New System.Drawing.Point(516, 1)
        Me.ToolsBtnPermit.Name = "ToolsBtnPermit"
        Me.ToolsBtnPermit.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnPermit.TabIndex = 5
        Me.ToolsBtnPermit.Text = "กำหนดสิทธิ์"
        '
        'ToolsBtnUsercode
        '
        Me.ToolsBtnUsercode.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnUsercode.AutoExpandOnClick = True
        Me.ToolsBtnUsercode.Image = CType(resources.GetObject("ToolsBtnUsercode.Image"), System.Drawing.Image)
        Me.ToolsBtnUsercode.Location = New System.Drawing.Point(347, 1)
        Me.ToolsBtnUsercode.Name = "ToolsBtnUsercode"
        Me.ToolsBtnUsercode.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnUsercode.TabIndex = 4
        Me.ToolsBtnUsercode.Text = "รหัสผู้ใช้งานโปรแกรม"
        '
        'ToolsBtnBackup
        '
        Me.ToolsBtnBackup.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ToolsBtnBackup.AutoExpandOnClick = True
        Me.ToolsBtnBackup.Image = CType(resources.GetObject("ToolsBtnBackup.Image"), System.Drawing.Image)
        Me.ToolsBtnBackup.Location = New System.Drawing.Point(685, 1)
        Me.ToolsBtnBackup.Name = "ToolsBtnBackup"
        Me.ToolsBtnBackup.Size = New System.Drawing.Size(163, 37)
        Me.ToolsBtnBackup.TabIndex = 3
        Me.ToolsBtnBackup.Text = "Backup Database"
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Checked = True
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Text = "ระบบการตั้งรหัส"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Panel = Me.RibbonPanel2
        Me.RibbonTabItem2.Text = " ระบบการ์ดสินเชื่อ"
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Panel = Me.RibbonPanel3
        Me.RibbonTabItem3.Text = "ระบบการเงิน"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Panel = Me.RibbonPanel4
        Me.RibbonTabItem4.Text = "ระบบรายงาน"
        '
        'RibbonTabItem5
        '
        Me.RibbonTabItem5.Name = "RibbonTabItem5"
        Me.RibbonTabItem5.Panel = Me.RibbonPanel5
        Me.RibbonTabItem5.Text = "อรรถประโยชน์"
        '
        'StartButton
        '
        Me.StartButton.AutoExpandOnClick = True
        Me.StartButton.CanCustomize = False
        Me.StartButton.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.StartButton.Image = CType(resources.GetObject("StartButton.Image"), System.Drawing.Image)
        Me.StartButton.ImagePaddingHorizontal = 2
        Me.StartButton.ImagePaddingVertical = 2
        Me.StartButton.Name = "StartButton"
        Me.StartButton.ShowSubItems = False
        Me.StartButton.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.StartButton.Text = "&File"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.Class = "RibbonFileMenuContainer"
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.Class = "RibbonFileMenuTwoColumnContainer"
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.ItemSpacing = 0
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3, Me.ButtonItemExit})
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.Class = "RibbonFileMenuColumnOneContainer"
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.MinimumSize = New System.Drawing.Size(120, 0)
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItemConn, Me.ButtonItemLogin, Me.ButtonItemCal, Me.ButtonItemHelp, Me.ButtonItemAbout, Me.ButtonItemColor, Me.ButtonItemUnregis, Me.ButtonItemWeb})
        Me.ItemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItemConn
        '
        Me.ButtonItemConn.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemConn.Icon = CType(resources.GetObject("ButtonItemConn.Icon"), System.Drawing.Icon)
        Me.ButtonItemConn.Name = "ButtonItemConn"
        Me.ButtonItemConn.SubItemsExpandWidth = 24
        Me.ButtonItemConn.Text = "Connect Database"
        '
        'ButtonItemLogin
        '
        Me.ButtonItemLogin.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemLogin.Icon = CType(resources.GetObject("ButtonItemLogin.Icon"), System.Drawing.Icon)
        Me.ButtonItemLogin.Name = "ButtonItemLogin"
        Me.ButtonItemLogin.SubItemsExpandWidth = 24
        Me.ButtonItemLogin.Text = "User Log in"
        '
        'ButtonItemCal
        '
        Me.ButtonItemCal.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemCal.Icon = CType(resources.GetObject("ButtonItemCal.Icon"), System.Drawing.Icon)
        Me.ButtonItemCal.Name = "ButtonItemCal"
        Me.ButtonItemCal.SubItemsExpandWidth = 24
        Me.ButtonItemCal.Text = "Calculator"
        '
        'ButtonItemHelp
        '
        Me.ButtonItemHelp.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemHelp.Icon = CType(resources.GetObject("ButtonItemHelp.Icon"), System.Drawing.Icon)
        Me.ButtonItemHelp.Name = "ButtonItemHelp"
        Me.ButtonItemHelp.Text = "Help program"
        '
        'ButtonItemAbout
        '
        Me.ButtonItemAbout.BeginGroup = True
        Me.ButtonItemAbout.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemAbout.Icon = CType(resources.GetObject("ButtonItemAbout.Icon"), System.Drawing.Icon)
        Me.ButtonItemAbout.Name = "ButtonItemAbout"
        Me.ButtonItemAbout.SubItemsExpandWidth = 24
        Me.ButtonItemAbout.Text = "About"
        '
        'ButtonItemColor
        '
        Me.ButtonItemColor.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemColor.Icon = CType(resources.GetObject("ButtonItemColor.Icon"), System.Drawing.Icon)
        Me.ButtonItemColor.Name = "ButtonItemColor"
        Me.ButtonItemColor.Text = "Change Color"
        '
        'ButtonItemUnregis
        '
        Me.ButtonItemUnregis.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemUnregis.Image = CType(resources.GetObject("ButtonItemUnregis.Image"), System.Drawing.Image)
        Me.ButtonItemUnregis.Name = "ButtonItemUnregis"
        Me.ButtonItemUnregis.Text = "Unregister Software"
        '
        'ButtonItemWeb
        '
        Me.ButtonItemWeb.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemWeb.Icon = CType(resources.GetObject("ButtonItemWeb.Icon"), System.Drawing.Icon)
        Me.ButtonItemWeb.Name = "ButtonItemWeb"
        Me.ButtonItemWeb.SubItemsExpandWidth = 24
        Me.ButtonItemWeb.Text = "Visit Website : http://www.vendor.example"
        '
        'ButtonItemExit
        '
        Me.ButtonItemExit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItemExit.ForeColor = System.Drawing.Color.Cornsilk
        Me.ButtonItemExit.Image = CType(resources.GetObject("ButtonItemExit.Image"), System.Drawing.Image)
        Me.ButtonItemExit.ImagePaddingHorizontal = 28
        Me.ButtonItemExit.Name = "ButtonItemExit"
        '
        'ControlBtnAbout
        '
        Me.ControlBtnAbout.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ControlBtnAbout.Icon = CType(resources.GetObject("ControlBtnAbout.Icon"), System.Drawing.Icon)
        Me.ControlBtnAbout.Name = "ControlBtnAbout"
        Me.ControlBtnAbout.Text = "About  "
        '
        'ControlBtnHelp
        '
        Me.ControlBtnHelp.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ControlBtnHelp.Icon = CType(resources.GetObject("ControlBtnHelp.Icon"), System.Drawing.Icon)
        Me.ControlBtnHelp.Name = "ControlBtnHelp"
        Me.ControlBtnHelp.Text = "Help   "
        '
        'ControlBtnLang
        '
        Me.ControlBtnLang.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ControlBtnLang.Image = CType(resources.GetObject("ControlBtnLang.Image"), System.Drawing.Image)
        Me.ControlBtnLang.Name = "ControlBtnLang"
        Me.ControlBtnLang.Text = "Language   "
        '
        'ControlBtnCal
        '
        Me.ControlBtnCal.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ControlBtnCal.Icon = CType(resources.GetObject("ControlBtnCal.Icon"), System.Drawing.Icon)
        Me.ControlBtnCal.Name = "ControlBtnCal"
        Me.ControlBtnCal.Text = "Calculator"
        '
        'ControlBtnHide
        '
        Me.ControlBtnHide.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ControlBtnHide.Icon = CType(resources.GetObject("ControlBtnHide.Icon"), System.Drawing.Icon)
        Me.ControlBtnHide.Name = "ControlBtnHide"
        Me.ControlBtnHide.Text = "Hide "
        '
        'ControlBtnExit
        '
        Me.ControlBtnExit.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ControlBtnExit.Icon = CType(resources.GetObject("ControlBtnExit.Icon"), System.Drawing.Icon)
        Me.ControlBtnExit.Name = "ControlBtnExit"
        Me.ControlBtnExit.Text = "Exit"
        '
        'MainStatus
        '
        Me.MainStatus.BackgroundImage = CType(resources.GetObject("MainStatus.BackgroundImage"), System.Drawing.Image)
        Me.MainStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LangStatus, Me.DataStatus, Me.UserStatus})
        Me.MainStatus.Location = New System.Drawing.Point(0, 727)
        Me.MainStatus.Name = "MainStatus"
        Me.MainStatus.Size = New System.Drawing.Size(1023, 22)
        Me.MainStatus.TabIndex = 9
        Me.MainStatus.Text = "StatusStrip1"
        '
        'LangStatus
        '
        Me.LangStatus.BackColor = System.Drawing.Color.Blue
        Me.LangStatus.ForeColor = System.Drawing.Color.White
        Me.LangStatus.Name = "LangStatus"
        Me.LangStatus.Size = New System.Drawing.Size(22, 17)
        Me.LangStatus.Text = "EN"
        '
        'DataStatus
        '
        Me.DataStatus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.DataStatus.BackgroundImage = CType(resources.GetObject("DataStatus.BackgroundImage"), System.Drawing.Image)
        Me.DataStatus.ForeColor = System.Drawing.Color.Red
        Me.DataStatus.Image = CType(resources.GetObject("DataStatus.Image"), System.Drawing.Image)
        Me.DataStatus.ImageTransparentColor = System.Drawing.Color.White
        Me.DataStatus.Name = "DataStatus"
        Me.DataStatus.Size = New System.Drawing.Size(210, 17)
        Me.DataStatus.Text = "N-Database Status : No Connection"
        '
        'UserStatus
        '
        Me.UserStatus.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.UserStatus.BackgroundImage = CType(resources.GetObject("UserStatus.BackgroundImage"), System.Drawing.Image)
        Me.UserStatus.ForeColor = System.Drawing.Color.Green
        Me.UserStatus.Name = "UserStatus"
        Me.UserStatus.Size = New System.Drawing.Size(71, 17)
        Me.UserStatus.Text = "User Name :"
        '
        'ExplorerBar
        '
        Me.ExplorerBar.AccessibleRole = System.Windows.Forms.AccessibleRole.ToolBar
        Me.ExplorerBar.BackColor = System.Drawing.SystemColors.Control
        Me.ExplorerBar.BackStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.ExplorerBar.BackStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.ExplorerBar.BackStyle.BackColorGradientAngle = 90
        Me.ExplorerBar.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ExplorerBar.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExplorerBar.Dock = System.Windows.Forms.DockStyle.Left
        Me.ExplorerBar.GroupImages = Nothing
        Me.ExplorerBar.Groups.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainGroup, Me.UtilityGroup})
        Me.ExplorerBar.Images = Nothing
        Me.ExplorerBar.Location = New System.Drawing.Point(0, 99)
        Me.ExplorerBar.Name = "ExplorerBar"
        Me.ExplorerBar.Size = New System.Drawing.Size(128, 628)
        Me.ExplorerBar.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.SilverSpecial
        Me.ExplorerBar.TabIndex = 10
        Me.ExplorerBar.ThemeAware = True
        '
        'MainGroup
        '
        Me.MainGroup.BackStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.MainGroup.BackStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.MainGroup.BackStyle.BorderBottomWidth = 1
        Me.MainGroup.BackStyle.BorderColor = System.Drawing.Color.White
        Me.MainGroup.BackStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.MainGroup.BackStyle.BorderLeftWidth = 1
        Me.MainGroup.BackStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.MainGroup.BackStyle.BorderRightWidth = 1
        Me.MainGroup.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MainGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainGroup.Expanded = True
        Me.MainGroup.Name = "MainGroup"
        Me.MainGroup.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.SilverSpecial
        Me.MainGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQ1, Me.BtnQ2, Me.BtnQ3, Me.BtnQ4, Me.BtnQ5})
        Me.MainGroup.Text = "Quick Menu"
        Me.MainGroup.TitleHotStyle.BackColor = System.Drawing.Color.White
        Me.MainGroup.TitleHotStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainGroup.TitleHotStyle.CornerDiameter = 3
        Me.MainGroup.TitleHotStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MainGroup.TitleHotStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.MainGroup.TitleHotStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.MainGroup.TitleHotStyle.TextColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.MainGroup.TitleStyle.BackColor = System.Drawing.Color.White
        Me.MainGroup.TitleStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.MainGroup.TitleStyle.CornerDiameter = 3
        Me.MainGroup.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.MainGroup.TitleStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.MainGroup.TitleStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.MainGroup.TitleStyle.TextColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        '
        'BtnQ1
        '
        Me.BtnQ1.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQ1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQ1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQ1.HotFontUnderline = True
        Me.BtnQ1.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQ1.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQ1.Image = CType(resources.GetObject("BtnQ1.Image"), System.Drawing.Image)
        Me.BtnQ1.ImageIndex = 4
        Me.BtnQ1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQ1.Name = "BtnQ1"
        Me.BtnQ1.Text = "ประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        '
        'BtnQ2
        '
        Me.BtnQ2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQ2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQ2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQ2.HotFontUnderline = True
        Me.BtnQ2.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQ2.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQ2.Image = CType(resources.GetObject("BtnQ2.Image"), System.Drawing.Image)
        Me.BtnQ2.ImageIndex = 5
        Me.BtnQ2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQ2.Name = "BtnQ2"
        Me.BtnQ2.Text = "สินเชื่อดอกเบี้ยคงที่"
        '
        'BtnQ3
        '
        Me.BtnQ3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQ3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQ3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQ3.HotFontUnderline = True
        Me.BtnQ3.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQ3.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQ3.Image = CType(resources.GetObject("BtnQ3.Image"), System.Drawing.Image)
        Me.BtnQ3.ImageIndex = 6
        Me.BtnQ3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQ3.Name = "BtnQ3"
        Me.BtnQ3.Text = "สินเชื่อลดต้นลดดอก"
        '
        'BtnQ4
        '
        Me.BtnQ4.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQ4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQ4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQ4.HotFontUnderline = True
        Me.BtnQ4.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQ4.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQ4.Image = CType(resources.GetObject("BtnQ4.Image"), System.Drawing.Image)
        Me.BtnQ4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQ4.Name = "BtnQ4"
        Me.BtnQ4.Text = "สินเชื่อลูกหนี้เงินกู้"
        '
        'BtnQ5
        '
        Me.BtnQ5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQ5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQ5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQ5.HotFontUnderline = True
        Me.BtnQ5.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQ5.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQ5.Image = CType(resources.GetObject("BtnQ5.Image"), System.Drawing.Image)
        Me.BtnQ5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQ5.Name = "BtnQ5"
        Me.BtnQ5.Text = "ข้อมูลเชิงวิเคราะห์"
        '
        'UtilityGroup
        '
        Me.UtilityGroup.BackStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.UtilityGroup.BackStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.UtilityGroup.BackStyle.BorderBottomWidth = 1
        Me.UtilityGroup.BackStyle.BorderColor = System.Drawing.Color.White
        Me.UtilityGroup.BackStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.UtilityGroup.BackStyle.BorderLeftWidth = 1
        Me.UtilityGroup.BackStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.UtilityGroup.BackStyle.BorderRightWidth = 1
        Me.UtilityGroup.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.UtilityGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.UtilityGroup.Expanded = True
        Me.UtilityGroup.Name = "UtilityGroup"
        Me.UtilityGroup.StockStyle = DevComponents.DotNetBar.eExplorerBarStockStyle.SilverSpecial
        Me.UtilityGroup.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BtnQConnect, Me.BtnQLogin, Me.BtnQWeb})
        Me.UtilityGroup.Text = "Utilitys"
        Me.UtilityGroup.TitleHotStyle.BackColor = System.Drawing.Color.White
        Me.UtilityGroup.TitleHotStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.UtilityGroup.TitleHotStyle.CornerDiameter = 3
        Me.UtilityGroup.TitleHotStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.UtilityGroup.TitleHotStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.UtilityGroup.TitleHotStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.UtilityGroup.TitleHotStyle.TextColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.UtilityGroup.TitleStyle.BackColor = System.Drawing.Color.White
        Me.UtilityGroup.TitleStyle.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.UtilityGroup.TitleStyle.CornerDiameter = 3
        Me.UtilityGroup.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.UtilityGroup.TitleStyle.CornerTypeTopLeft = DevComponents.DotNetBar.eCornerType.Rounded
        Me.UtilityGroup.TitleStyle.CornerTypeTopRight = DevComponents.DotNetBar.eCornerType.Rounded
        Me.UtilityGroup.TitleStyle.TextColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        '
        'BtnQConnect
        '
        Me.BtnQConnect.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQConnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQConnect.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQConnect.HotFontUnderline = True
        Me.BtnQConnect.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQConnect.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQConnect.Image = CType(resources.GetObject("BtnQConnect.Image"), System.Drawing.Image)
        Me.BtnQConnect.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQConnect.Name = "BtnQConnect"
        Me.BtnQConnect.Text = "Connect Database"
        '
        'BtnQLogin
        '
        Me.BtnQLogin.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQLogin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQLogin.HotFontUnderline = True
        Me.BtnQLogin.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQLogin.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQLogin.Image = CType(resources.GetObject("BtnQLogin.Image"), System.Drawing.Image)
        Me.BtnQLogin.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQLogin.Name = "BtnQLogin"
        Me.BtnQLogin.Text = "User Log in"
        '
        'BtnQWeb
        '
        Me.BtnQWeb.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BtnQWeb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnQWeb.ForeColor = System.Drawing.Color.FromArgb(CType(CType(63, Byte), Integer), CType(CType(61, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BtnQWeb.HotFontUnderline = True
        Me.BtnQWeb.HotForeColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(124, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.BtnQWeb.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Standard
        Me.BtnQWeb.Image = CType(resources.GetObject("BtnQWeb.Image"), System.Drawing.Image)
        Me.BtnQWeb.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnQWeb.Name = "BtnQWeb"
        Me.BtnQWeb.Text = "Visit Website"
        '
        'TimerLogin
        '
        Me.TimerLogin.Interval = 2000
        '
        'TimerClose
        '
        Me.TimerClose.Interval = 2000
        '
        'TimerShowLang
        '
        Me.TimerShowLang.Enabled = True
        Me.TimerShowLang.Interval = 1500
        '
        'DefaultLookAndFeel
        '
        Me.DefaultLookAndFeel.LookAndFeel.UseWindowsXPTheme = True
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(153, 117)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(90, 72)
        Me.WebBrowser.TabIndex = 12
        Me.WebBrowser.Visible = False
        '
        'StyleManager
        '
        Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
        Me.StyleManager.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(154, Byte), Integer)))
        '
        'Frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1023, 749)
        Me.ControlBox = False
        Me.Controls.Add(Me.WebBrowser)
        Me.Controls.Add(Me.ExplorerBar)
        Me.Controls.Add(Me.MainStatus)
        Me.Controls.Add(Me.MainRibbonControl)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "Frm_main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "NorsaTor.NET "
        Me.MainRibbonControl.ResumeLayout(False)
        Me.MainRibbonControl.PerformLayout()
        Me.RibbonPanel4.ResumeLayout(False)
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.RibbonPanel5.ResumeLayout(False)
        Me.MainStatus.ResumeLayout(False)
        Me.MainStatus.PerformLayout()
        CType(Me.ExplorerBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
