Partial Class Frm_car
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_car))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtProfit = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProfit = New System.Windows.Forms.Label()
        Me.LbCar_gassatatus = New System.Windows.Forms.Label()
        Me.ComboCar_gasstatus = New System.Windows.Forms.ComboBox()
        Me.LbCar_break = New System.Windows.Forms.Label()
        Me.TxtCar_break = New System.Windows.Forms.TextBox()
        Me.TxtCar_fueltank = New DevExpress.XtraEditors.CalcEdit()
        Me.LbCar_fueltank = New System.Windows.Forms.Label()
        Me.LbCar_oiluse = New System.Windows.Forms.Label()
        Me.TxtCar_oiluse = New System.Windows.Forms.TextBox()
        Me.LbCar_bookno = New System.Windows.Forms.Label()
        Me.TxtCar_bookno = New System.Windows.Forms.TextBox()
        Me.LbCar_oiltype = New System.Windows.Forms.Label()
        Me.TxtCar_oiltype = New System.Windows.Forms.TextBox()
        Me.LbCar_drive = New System.Windows.Forms.Label()
        Me.TxtCar_drive = New System.Windows.Forms.TextBox()
        Me.LbCar_machinedetail = New System.Windows.Forms.Label()
        Me.TxtCar_machinedetail = New System.Windows.Forms.TextBox()
        Me.LbCar_gear = New System.Windows.Forms.Label()
        Me.ComboCar_gear = New System.Windows.Forms.ComboBox()
        Me.TxtCar_size = New DevExpress.XtraEditors.CalcEdit()
        Me.LbCar_size = New System.Windows.Forms.Label()
        Me.ComboCar_insuremonth = New System.Windows.Forms.ComboBox()
        Me.ComboCar_expmonth = New System.Windows.Forms.ComboBox()
        Me.ComboCar_insureday = New System.Windows.Forms.ComboBox()
        Me.ComboCar_expday = New System.Windows.Forms.ComboBox()
        Me.TxtTotalprice = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotalprice = New System.Windows.Forms.Label()
        Me.TxtTotalcost = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotalcost = New System.Windows.Forms.Label()
        Me.TxtBroker = New DevExpress.XtraEditors.CalcEdit()
        Me.LbBroker = New System.Windows.Forms.Label()
        Me.TxtOther_cost = New DevExpress.XtraEditors.CalcEdit()
        Me.LbOther_cost = New System.Windows.Forms.Label()
        Me.LbCar_insuremonth = New System.Windows.Forms.Label()
        Me.LbCar_insureday = New System.Windows.Forms.Label()
        Me.LbCar_expmonth = New System.Windows.Forms.Label()
        Me.LbCar_expday = New System.Windows.Forms.Label()
        Me.TxtCar_province = New System.Windows.Forms.TextBox()
        Me.LbCar_province = New System.Windows.Forms.Label()
        Me.LbCar_regno = New System.Windows.Forms.Label()
        Me.TxtCar_regno = New System.Windows.Forms.TextBox()
        Me.TxtCar_regis = New DevExpress.XtraEditors.DateEdit()
        Me.LbCar_regis = New System.Windows.Forms.Label()
        Me.TxtCar_tankno = New System.Windows.Forms.TextBox()
        Me.LbCar_tankno = New System.Windows.Forms.Label()
        Me.TxtCar_modelyear = New DevExpress.XtraEditors.CalcEdit()
        Me.BtnSeekArcard = New System.Windows.Forms.Button()
        Me.LbCar_locationdes = New System.Windows.Forms.Label()
        Me.TxtCar_locationdes = New System.Windows.Forms.TextBox()
        Me.TxtCar_locationcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekCar_locationcode = New System.Windows.Forms.Button()
        Me.LbCar_locationcode = New System.Windows.Forms.Label()
        Me.TxtRefproduct = New System.Windows.Forms.TextBox()
        Me.LbRefproduct = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.LbCar_brand = New System.Windows.Forms.Label()
        Me.TxtCar_brand = New System.Windows.Forms.TextBox()
        Me.TxtCar_brandcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekCar_brandcode = New System.Windows.Forms.Button()
        Me.LbCar_brandcode = New System.Windows.Forms.Label()
        Me.ComboCar_stock = New System.Windows.Forms.ComboBox()
        Me.LbCar_stock = New System.Windows.Forms.Label()
        Me.ComboArcardtype = New System.Windows.Forms.ComboBox()
        Me.LbArcardtype = New System.Windows.Forms.Label()
        Me.TxtFree_cost = New DevExpress.XtraEditors.CalcEdit()
        Me.LbFree_cost = New System.Windows.Forms.Label()
        Me.LbCar_modelyear = New System.Windows.Forms.Label()
        Me.TxtCar_cost = New DevExpress.XtraEditors.CalcEdit()
        Me.LbCar_cost = New System.Windows.Forms.Label()
        Me.LbCar_part = New System.Windows.Forms.Label()
        Me.TxtCar_part = New System.Windows.Forms.TextBox()
        Me.LbCar_color = New System.Windows.Forms.Label()
        Me.TxtCar_model = New System.Windows.Forms.TextBox()
        Me.TxtCar_color = New System.Windows.Forms.TextBox()
        Me.TxtCar_machineno = New System.Windows.Forms.TextBox()
        Me.TxtCar_code = New System.Windows.Forms.TextBox()
        Me.ComboCar_status = New System.Windows.Forms.ComboBox()
        Me.BtnSeekCar_code = New System.Windows.Forms.Button()
        Me.LbCar_status = New System.Windows.Forms.Label()
        Me.LbCar_model = New System.Windows.Forms.Label()
        Me.LbCar_machineno = New System.Windows.Forms.Label()
        Me.BtnSeekCar = New System.Windows.Forms.Button()
        Me.LbCar_code = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnRefresh = New System.Windows.Forms.Button()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.BtnDeleteitempic = New System.Windows.Forms.Button()
        Me.BtnAdditempic = New System.Windows.Forms.Button()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Picturedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Picturepath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPictureadd = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BtnDeleteitemCaraccs = New System.Windows.Forms.Button()
        Me.BtnAdditemCaraccs = New System.Windows.Forms.Button()
        Me.GridControlCaraccs = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCaraccs = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Accscode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemAccscode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Accsdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AccsSN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Accscount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Accsquan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Accsprice = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpAccsprice = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Accsamount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpAccsamount = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.BtnCopyOwn = New System.Windows.Forms.Button()
        Me.TxtGiveidcardexp = New System.Windows.Forms.MaskedTextBox()
        Me.TxtOwnicardexp = New System.Windows.Forms.MaskedTextBox()
        Me.LbGiveidcardexp = New System.Windows.Forms.Label()
        Me.LbGiveidcard = New System.Windows.Forms.Label()
        Me.TxtGiveidcard = New System.Windows.Forms.TextBox()
        Me.LbGivetel = New System.Windows.Forms.Label()
        Me.TxtGivetel = New System.Windows.Forms.TextBox()
        Me.TxtGiveaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtGiveaddr1 = New System.Windows.Forms.TextBox()
        Me.LbGiveaddr = New System.Windows.Forms.Label()
        Me.TxtGivename = New System.Windows.Forms.TextBox()
        Me.LbGivename = New System.Windows.Forms.Label()
        Me.LbGivetitle = New System.Windows.Forms.Label()
        Me.TxtGivetitle = New System.Windows.Forms.TextBox()
        Me.LbOwnicardexp = New System.Windows.Forms.Label()
        Me.LbOwnidcard = New System.Windows.Forms.Label()
        Me.TxtOwnidcard = New System.Windows.Forms.TextBox()
        Me.LbOwntel = New System.Windows.Forms.Label()
        Me.TxtOwntel = New System.Windows.Forms.TextBox()
        Me.TxtOwnaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtOwnaddr1 = New System.Windows.Forms.TextBox()
        Me.LbOwnaddr = New System.Windows.Forms.Label()
        Me.TxtOwnname = New System.Windows.Forms.TextBox()
        Me.LbOwnname = New System.Windows.Forms.Label()
        Me.LbOwntitle = New System.Windows.Forms.Label()
        Me.TxtOwntitle = New System.Windows.Forms.TextBox()
        Me.TxtPersonoccname = New System.Windows.Forms.TextBox()
        Me.LbPersonoccname = New System.Windows.Forms.Label()
        Me.TxtPersonocc = New System.Windows.Forms.TextBox()
        Me.LbPersonocc = New System.Windows.Forms.Label()
        Me.BtnSeekPersonocc = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtProfit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_fueltank.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_size.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBroker.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOther_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_regis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_regis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_modelyear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFree_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCar_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPictureadd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlCaraccs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCaraccs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemAccscode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpAccsprice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpAccsamount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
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
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage4)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList1
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtProfit)
        Me.TabPage1.Controls.Add(Me.LbProfit)
        Me.TabPage1.Controls.Add(Me.LbCar_gassatatus)
        Me.TabPage1.Controls.Add(Me.ComboCar_gasstatus)
        Me.TabPage1.Controls.Add(Me.LbCar_break)
        Me.TabPage1.Controls.Add(Me.TxtCar_break)
        Me.TabPage1.Controls.Add(Me.TxtCar_fueltank)
        Me.TabPage1.Controls.Add(Me.LbCar_fueltank)
        Me.TabPage1.Controls.Add(Me.LbCar_oiluse)
        Me.TabPage1.Controls.Add(Me.TxtCar_oiluse)
        Me.TabPage1.Controls.Add(Me.LbCar_bookno)
        Me.TabPage1.Controls.Add(Me.TxtCar_bookno)
        Me.TabPage1.Controls.Add(Me.LbCar_oiltype)
        Me.TabPage1.Controls.Add(Me.TxtCar_oiltype)
        Me.TabPage1.Controls.Add(Me.LbCar_drive)
        Me.TabPage1.Controls.Add(Me.TxtCar_drive)
        Me.TabPage1.Controls.Add(Me.LbCar_machinedetail)
        Me.TabPage1.Controls.Add(Me.TxtCar_machinedetail)
        Me.TabPage1.Controls.Add(Me.LbCar_gear)
        Me.TabPage1.Controls.Add(Me.ComboCar_gear)
        Me.TabPage1.Controls.Add(Me.TxtCar_size)
        Me.TabPage1.Controls.Add(Me.LbCar_size)
        Me.TabPage1.Controls.Add(Me.ComboCar_insuremonth)
        Me.TabPage1.Controls.Add(Me.ComboCar_expmonth)
        Me.TabPage1.Controls.Add(Me.ComboCar_insureday)
        Me.TabPage1.Controls.Add(Me.ComboCar_expday)
        Me.TabPage1.Controls.Add(Me.TxtTotalprice)
        Me.TabPage1.Controls.Add(Me.LbTotalprice)
        Me.TabPage1.Controls.Add(Me.TxtTotalcost)
        Me.TabPage1.Controls.Add(Me.LbTotalcost)
        Me.TabPage1.Controls.Add(Me.TxtBroker)
        Me.TabPage1.Controls.Add(Me.LbBroker)
        Me.TabPage1.Controls.Add(Me.TxtOther_cost)
        Me.TabPage1.Controls.Add(Me.LbOther_cost)
        Me.TabPage1.Controls.Add(Me.LbCar_insuremonth)
        Me.TabPage1.Controls.Add(Me.LbCar_insureday)
        Me.TabPage1.Controls.Add(Me.LbCar_expmonth)
        Me.TabPage1.Controls.Add(Me.LbCar_expday)
        Me.TabPage1.Controls.Add(Me.TxtCar_province)
        Me.TabPage1.Controls.Add(Me.LbCar_province)
        Me.TabPage1.Controls.Add(Me.LbCar_regno)
        Me.TabPage1.Controls.Add(Me.TxtCar_regno)
        Me.TabPage1.Controls.Add(Me.TxtCar_regis)
        Me.TabPage1.Controls.Add(Me.LbCar_regis)
        Me.TabPage1.Controls.Add(Me.TxtCar_tankno)
        Me.TabPage1.Controls.Add(Me.LbCar_tankno)
        Me.TabPage1.Controls.Add(Me.TxtCar_modelyear)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcard)
        Me.TabPage1.Controls.Add(Me.LbCar_locationdes)
        Me.TabPage1.Controls.Add(Me.TxtCar_locationdes)
        Me.TabPage1.Controls.Add(Me.TxtCar_locationcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar_locationcode)
        Me.TabPage1.Controls.Add(Me.LbCar_locationcode)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.LbRefproduct)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.LbCar_brand)
        Me.TabPage1.Controls.Add(Me.TxtCar_brand)
        Me.TabPage1.Controls.Add(Me.TxtCar_brandcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar_brandcode)
        Me.TabPage1.Controls.Add(Me.LbCar_brandcode)
        Me.TabPage1.Controls.Add(Me.ComboCar_stock)
        Me.TabPage1.Controls.Add(Me.LbCar_stock)
        Me.TabPage1.Controls.Add(Me.ComboArcardtype)
        Me.TabPage1.Controls.Add(Me.LbArcardtype)
        Me.TabPage1.Controls.Add(Me.TxtFree_cost)
        Me.TabPage1.Controls.Add(Me.LbFree_cost)
        Me.TabPage1.Controls.Add(Me.LbCar_modelyear)
        Me.TabPage1.Controls.Add(Me.TxtCar_cost)
        Me.TabPage1.Controls.Add(Me.LbCar_cost)
        Me.TabPage1.Controls.Add(Me.LbCar_part)
        Me.TabPage1.Controls.Add(Me.TxtCar_part)
        Me.TabPage1.Controls.Add(Me.LbCar_color)
        Me.TabPage1.Controls.Add(Me.TxtCar_model)
        Me.TabPage1.Controls.Add(Me.TxtCar_color)
        Me.TabPage1.Controls.Add(Me.TxtCar_machineno)
        Me.TabPage1.Controls.Add(Me.TxtCar_code)
        Me.TabPage1.Controls.Add(Me.ComboCar_status)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar_code)
        Me.TabPage1.Controls.Add(Me.LbCar_status)
        Me.TabPage1.Controls.Add(Me.LbCar_model)
        Me.TabPage1.Controls.Add(Me.LbCar_machineno)
        Me.TabPage1.Controls.Add(Me.BtnSeekCar)
        Me.TabPage1.Controls.Add(Me.LbCar_code)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดหลักทรัพย์ประเภทรถ   "
        '
        'TxtProfit
        '
        Me.TxtProfit.Location = New System.Drawing.Point(852, 348)
        Me.TxtProfit.Name = "TxtProfit"
        Me.TxtProfit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtProfit.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtProfit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProfit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProfit.Properties.EditFormat.FormatString = "n2"
        Me.TxtProfit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProfit.Properties.NullText = "0.00"
        Me.TxtProfit.Size = New System.Drawing.Size(125, 20)
        Me.TxtProfit.TabIndex = 35
        '
        'LbProfit
        '
        Me.LbProfit.AutoSize = True
        Me.LbProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProfit.Location = New System.Drawing.Point(759, 351)
        Me.LbProfit.Name = "LbProfit"
        Me.LbProfit.Size = New System.Drawing.Size(60, 13)
        Me.LbProfit.TabIndex = 631
        Me.LbProfit.Text = "กำไรขั้นต้น"
        Me.LbProfit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCar_gassatatus
        '
        Me.LbCar_gassatatus.AutoSize = True
        Me.LbCar_gassatatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_gassatatus.Location = New System.Drawing.Point(7, 219)
        Me.LbCar_gassatatus.Name = "LbCar_gassatatus"
        Me.LbCar_gassatatus.Size = New System.Drawing.Size(103, 13)
        Me.LbCar_gassatatus.TabIndex = 629
        Me.LbCar_gassatatus.Text = "สถานะการติดตั้งแก๊ส"
        '
        'ComboCar_gasstatus
        '
        Me.ComboCar_gasstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_gasstatus.FormattingEnabled = True
        Me.ComboCar_gasstatus.Items.AddRange(New Object() {"N = NO", "L = LPG", "G =NGV"})
        Me.ComboCar_gasstatus.Location = New System.Drawing.Point(125, 216)
        Me.ComboCar_gasstatus.Name = "ComboCar_gasstatus"
        Me.ComboCar_gasstatus.Size = New System.Drawing.Size(201, 21)
        Me.ComboCar_gasstatus.TabIndex = 17
        '
        'LbCar_break
        '
        Me.LbCar_break.AutoSize = True
        Me.LbCar_break.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_break.Location = New System.Drawing.Point(455, 193)
        Me.LbCar_break.Name = "LbCar_break"
        Me.LbCar_break.Size = New System.Drawing.Size(57, 13)
        Me.LbCar_break.TabIndex = 627
        Me.LbCar_break.Text = "ระบบเบรค"
        '
        'TxtCar_break
        '
        Me.TxtCar_break.Location = New System.Drawing.Point(562, 190)
        Me.TxtCar_break.MaxLength = 200
        Me.TxtCar_break.Name = "TxtCar_break"
        Me.TxtCar_break.Size = New System.Drawing.Size(415, 20)
        Me.TxtCar_break.TabIndex = 16
        '
        'TxtCar_fueltank
        '
        Me.TxtCar_fueltank.Location = New System.Drawing.Point(126, 190)
        Me.TxtCar_fueltank.Name = "TxtCar_fueltank"
        Me.TxtCar_fueltank.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_fueltank.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCar_fueltank.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCar_fueltank.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_fueltank.Properties.EditFormat.FormatString = "n2"
        Me.TxtCar_fueltank.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_fueltank.Properties.NullText = "0.00"
        Me.TxtCar_fueltank.Size = New System.Drawing.Size(200, 20)
        Me.TxtCar_fueltank.TabIndex = 15
        '
        'LbCar_fueltank
        '
        Me.LbCar_fueltank.AutoSize = True
        Me.LbCar_fueltank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_fueltank.Location = New System.Drawing.Point(7, 193)
        Me.LbCar_fueltank.Name = "LbCar_fueltank"
        Me.LbCar_fueltank.Size = New System.Drawing.Size(78, 13)
        Me.LbCar_fueltank.TabIndex = 625
        Me.LbCar_fueltank.Text = "ความจุถังน้ำมัน"
        Me.LbCar_fueltank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCar_oiluse
        '
        Me.LbCar_oiluse.AutoSize = True
        Me.LbCar_oiluse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_oiluse.Location = New System.Drawing.Point(455, 167)
        Me.LbCar_oiluse.Name = "LbCar_oiluse"
        Me.LbCar_oiluse.Size = New System.Drawing.Size(100, 13)
        Me.LbCar_oiluse.TabIndex = 623
        Me.LbCar_oiluse.Text = "เชื้อเพลิงที่ใช้งานได้"
        '
        'TxtCar_oiluse
        '
        Me.TxtCar_oiluse.Location = New System.Drawing.Point(562, 164)
        Me.TxtCar_oiluse.MaxLength = 200
        Me.TxtCar_oiluse.Name = "TxtCar_oiluse"
        Me.TxtCar_oiluse.Size = New System.Drawing.Size(415, 20)
        Me.TxtCar_oiluse.TabIndex = 14
        '
        'LbCar_bookno
        '
        Me.LbCar_bookno.AutoSize = True
        Me.LbCar_bookno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_bookno.Location = New System.Drawing.Point(455, 246)
        Me.LbCar_bookno.Name = "LbCar_bookno"
        Me.LbCar_bookno.Size = New System.Drawing.Size(101, 13)
        Me.LbCar_bookno.TabIndex = 621
        Me.LbCar_bookno.Text = "เลขที่เล่มทะเบียนรถ"
        '
        'TxtCar_bookno
        '
        Me.TxtCar_bookno.Location = New System.Drawing.Point(562, 242)
        Me.TxtCar_bookno.MaxLength = 80
        Me.TxtCar_bookno.Name = "TxtCar_bookno"
        Me.TxtCar_bookno.Size = New System.Drawing.Size(191, 20)
        Me.TxtCar_bookno.TabIndex = 21
        '
        'LbCar_oiltype
        '
        Me.LbCar_oiltype.AutoSize = True
        Me.LbCar_oiltype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_oiltype.Location = New System.Drawing.Point(7, 167)
        Me.LbCar_oiltype.Name = "LbCar_oiltype"
        Me.LbCar_oiltype.Size = New System.Drawing.Size(78, 13)
        Me.LbCar_oiltype.TabIndex = 619
        Me.LbCar_oiltype.Text = "ระบบจ่ายน้ำมัน"
        '
        'TxtCar_oiltype
        '
        Me.TxtCar_oiltype.Location = New System.Drawing.Point(125, 164)
        Me.TxtCar_oiltype.MaxLength = 200
        Me.TxtCar_oiltype.Name = "TxtCar_oiltype"
        Me.TxtCar_oiltype.Size = New System.Drawing.Size(201, 20)
        Me.TxtCar_oiltype.TabIndex = 13
        '
        'LbCar_drive
        '
        Me.LbCar_drive.AutoSize = True
        Me.LbCar_drive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_drive.Location = New System.Drawing.Point(455, 141)
        Me.LbCar_drive.Name = "LbCar_drive"
        Me.LbCar_drive.Size = New System.Drawing.Size(77, 13)
        Me.LbCar_drive.TabIndex = 617
        Me.LbCar_drive.Text = "ระบบขับเคลื่อน"
        '
        'TxtCar_drive
        '
        Me.TxtCar_drive.Location = New System.Drawing.Point(562, 138)
        Me.TxtCar_drive.MaxLength = 200
        Me.TxtCar_drive.Name = "TxtCar_drive"
        Me.TxtCar_drive.Size = New System.Drawing.Size(415, 20)
        Me.TxtCar_drive.TabIndex = 12
        '
        'LbCar_machinedetail
        '
        Me.LbCar_machinedetail.AutoSize = True
        Me.LbCar_machinedetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_machinedetail.Location = New System.Drawing.Point(7, 141)
        Me.LbCar_machinedetail.Name = "LbCar_machinedetail"
        Me.LbCar_machinedetail.Size = New System.Drawing.Size(112, 13)
        Me.LbCar_machinedetail.TabIndex = 615
        Me.LbCar_machinedetail.Text = "รายละเอียดเครื่องยนต์"
        '
        'TxtCar_machinedetail
        '
        Me.TxtCar_machinedetail.Location = New System.Drawing.Point(125, 138)
        Me.TxtCar_machinedetail.MaxLength = 200
        Me.TxtCar_machinedetail.Name = "TxtCar_machinedetail"
        Me.TxtCar_machinedetail.Size = New System.Drawing.Size(201, 20)
        Me.TxtCar_machinedetail.TabIndex = 11
        '
        'LbCar_gear
        '
        Me.LbCar_gear.AutoSize = True
        Me.LbCar_gear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_gear.Location = New System.Drawing.Point(759, 116)
        Me.LbCar_gear.Name = "LbCar_gear"
        Me.LbCar_gear.Size = New System.Drawing.Size(57, 13)
        Me.LbCar_gear.TabIndex = 613
        Me.LbCar_gear.Text = "ระบบเกียร์"
        '
        'ComboCar_gear
        '
        Me.ComboCar_gear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_gear.FormattingEnabled = True
        Me.ComboCar_gear.Items.AddRange(New Object() {"M = ธรรมดา", "A = Automatic"})
        Me.ComboCar_gear.Location = New System.Drawing.Point(852, 113)
        Me.ComboCar_gear.Name = "ComboCar_gear"
        Me.ComboCar_gear.Size = New System.Drawing.Size(125, 21)
        Me.ComboCar_gear.TabIndex = 10
        '
        'TxtCar_size
        '
        Me.TxtCar_size.Location = New System.Drawing.Point(562, 112)
        Me.TxtCar_size.Name = "TxtCar_size"
        Me.TxtCar_size.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_size.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCar_size.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCar_size.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_size.Properties.EditFormat.FormatString = "n2"
        Me.TxtCar_size.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_size.Properties.NullText = "0.00"
        Me.TxtCar_size.Size = New System.Drawing.Size(191, 20)
        Me.TxtCar_size.TabIndex = 9
        '
        'LbCar_size
        '
        Me.LbCar_size.AutoSize = True
        Me.LbCar_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_size.Location = New System.Drawing.Point(455, 115)
        Me.LbCar_size.Name = "LbCar_size"
        Me.LbCar_size.Size = New System.Drawing.Size(84, 13)
        Me.LbCar_size.TabIndex = 611
        Me.LbCar_size.Text = "ขนาดเครื่องยนต์"
        Me.LbCar_size.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboCar_insuremonth
        '
        Me.ComboCar_insuremonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_insuremonth.FormattingEnabled = True
        Me.ComboCar_insuremonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboCar_insuremonth.Location = New System.Drawing.Point(650, 268)
        Me.ComboCar_insuremonth.Name = "ComboCar_insuremonth"
        Me.ComboCar_insuremonth.Size = New System.Drawing.Size(103, 21)
        Me.ComboCar_insuremonth.TabIndex = 25
        '
        'ComboCar_expmonth
        '
        Me.ComboCar_expmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_expmonth.FormattingEnabled = True
        Me.ComboCar_expmonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboCar_expmonth.Location = New System.Drawing.Point(225, 269)
        Me.ComboCar_expmonth.Name = "ComboCar_expmonth"
        Me.ComboCar_expmonth.Size = New System.Drawing.Size(101, 21)
        Me.ComboCar_expmonth.TabIndex = 23
        '
        'ComboCar_insureday
        '
        Me.ComboCar_insureday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_insureday.FormattingEnabled = True
        Me.ComboCar_insureday.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboCar_insureday.Location = New System.Drawing.Point(562, 268)
        Me.ComboCar_insureday.Name = "ComboCar_insureday"
        Me.ComboCar_insureday.Size = New System.Drawing.Size(43, 21)
        Me.ComboCar_insureday.TabIndex = 24
        '
        'ComboCar_expday
        '
        Me.ComboCar_expday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_expday.FormattingEnabled = True
        Me.ComboCar_expday.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboCar_expday.Location = New System.Drawing.Point(125, 269)
        Me.ComboCar_expday.Name = "ComboCar_expday"
        Me.ComboCar_expday.Size = New System.Drawing.Size(55, 21)
        Me.ComboCar_expday.TabIndex = 22
        '
        'TxtTotalprice
        '
        Me.TxtTotalprice.Location = New System.Drawing.Point(562, 348)
        Me.TxtTotalprice.Name = "TxtTotalprice"
        Me.TxtTotalprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalprice.Properties.NullText = "0.00"
        Me.TxtTotalprice.Size = New System.Drawing.Size(191, 20)
        Me.TxtTotalprice.TabIndex = 34
        '
        'LbTotalprice
        '
        Me.LbTotalprice.AutoSize = True
        Me.LbTotalprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalprice.Location = New System.Drawing.Point(455, 351)
        Me.LbTotalprice.Name = "LbTotalprice"
        Me.LbTotalprice.Size = New System.Drawing.Size(48, 13)
        Me.LbTotalprice.TabIndex = 609
        Me.LbTotalprice.Text = "ราคาขาย"
        Me.LbTotalprice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTotalcost
        '
        Me.TxtTotalcost.Location = New System.Drawing.Point(126, 348)
        Me.TxtTotalcost.Name = "TxtTotalcost"
        Me.TxtTotalcost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalcost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalcost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalcost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalcost.Properties.NullText = "0.00"
        Me.TxtTotalcost.Size = New System.Drawing.Size(200, 20)
        Me.TxtTotalcost.TabIndex = 33
        '
        'LbTotalcost
        '
        Me.LbTotalcost.AutoSize = True
        Me.LbTotalcost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalcost.Location = New System.Drawing.Point(7, 351)
        Me.LbTotalcost.Name = "LbTotalcost"
        Me.LbTotalcost.Size = New System.Drawing.Size(64, 13)
        Me.LbTotalcost.TabIndex = 607
        Me.LbTotalcost.Text = "รวมราคาทุน"
        Me.LbTotalcost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBroker
        '
        Me.TxtBroker.Location = New System.Drawing.Point(852, 322)
        Me.TxtBroker.Name = "TxtBroker"
        Me.TxtBroker.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBroker.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBroker.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtBroker.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBroker.Properties.EditFormat.FormatString = "n2"
        Me.TxtBroker.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBroker.Properties.NullText = "0.00"
        Me.TxtBroker.Size = New System.Drawing.Size(125, 20)
        Me.TxtBroker.TabIndex = 32
        '
        'LbBroker
        '
        Me.LbBroker.AutoSize = True
        Me.LbBroker.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBroker.Location = New System.Drawing.Point(759, 325)
        Me.LbBroker.Name = "LbBroker"
        Me.LbBroker.Size = New System.Drawing.Size(59, 13)
        Me.LbBroker.TabIndex = 605
        Me.LbBroker.Text = "ค่านายหน้า"
        Me.LbBroker.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOther_cost
        '
        Me.TxtOther_cost.Location = New System.Drawing.Point(126, 322)
        Me.TxtOther_cost.Name = "TxtOther_cost"
        Me.TxtOther_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOther_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOther_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtOther_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtOther_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_cost.Properties.NullText = "0.00"
        Me.TxtOther_cost.Size = New System.Drawing.Size(200, 20)
        Me.TxtOther_cost.TabIndex = 30
        '
        'LbOther_cost
        '
        Me.LbOther_cost.AutoSize = True
        Me.LbOther_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOther_cost.Location = New System.Drawing.Point(7, 325)
        Me.LbOther_cost.Name = "LbOther_cost"
        Me.LbOther_cost.Size = New System.Drawing.Size(65, 13)
        Me.LbOther_cost.TabIndex = 603
        Me.LbOther_cost.Text = "ราคาทุนอื่นๆ"
        Me.LbOther_cost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCar_insuremonth
        '
        Me.LbCar_insuremonth.AutoSize = True
        Me.LbCar_insuremonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_insuremonth.Location = New System.Drawing.Point(611, 272)
        Me.LbCar_insuremonth.Name = "LbCar_insuremonth"
        Me.LbCar_insuremonth.Size = New System.Drawing.Size(33, 13)
        Me.LbCar_insuremonth.TabIndex = 601
        Me.LbCar_insuremonth.Text = "เดือน"
        '
        'LbCar_insureday
        '
        Me.LbCar_insureday.AutoSize = True
        Me.LbCar_insureday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_insureday.Location = New System.Drawing.Point(455, 272)
        Me.LbCar_insureday.Name = "LbCar_insureday"
        Me.LbCar_insureday.Size = New System.Drawing.Size(94, 13)
        Me.LbCar_insureday.TabIndex = 599
        Me.LbCar_insureday.Text = "วันที่ครบต่อประกัน"
        '
        'LbCar_expmonth
        '
        Me.LbCar_expmonth.AutoSize = True
        Me.LbCar_expmonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_expmonth.Location = New System.Drawing.Point(186, 272)
        Me.LbCar_expmonth.Name = "LbCar_expmonth"
        Me.LbCar_expmonth.Size = New System.Drawing.Size(33, 13)
        Me.LbCar_expmonth.TabIndex = 597
        Me.LbCar_expmonth.Text = "เดือน"
        '
        'LbCar_expday
        '
        Me.LbCar_expday.AutoSize = True
        Me.LbCar_expday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_expday.Location = New System.Drawing.Point(7, 272)
        Me.LbCar_expday.Name = "LbCar_expday"
        Me.LbCar_expday.Size = New System.Drawing.Size(81, 13)
        Me.LbCar_expday.TabIndex = 595
        Me.LbCar_expday.Text = "วันที่ครบต่อภาษี"
        '
        'TxtCar_province
        '
        Me.TxtCar_province.Location = New System.Drawing.Point(125, 243)
        Me.TxtCar_province.MaxLength = 100
        Me.TxtCar_province.Name = "TxtCar_province"
        Me.TxtCar_province.Size = New System.Drawing.Size(201, 20)
        Me.TxtCar_province.TabIndex = 20
        '
        'LbCar_province
        '
        Me.LbCar_province.AutoSize = True
        Me.LbCar_province.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_province.Location = New System.Drawing.Point(7, 247)
        Me.LbCar_province.Name = "LbCar_province"
        Me.LbCar_province.Size = New System.Drawing.Size(97, 13)
        Me.LbCar_province.TabIndex = 593
        Me.LbCar_province.Text = "จังหวัดที่จดทะเบียน"
        '
        'LbCar_regno
        '
        Me.LbCar_regno.AutoSize = True
        Me.LbCar_regno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_regno.Location = New System.Drawing.Point(759, 219)
        Me.LbCar_regno.Name = "LbCar_regno"
        Me.LbCar_regno.Size = New System.Drawing.Size(63, 13)
        Me.LbCar_regno.TabIndex = 591
        Me.LbCar_regno.Text = "เลขทะเบียน"
        '
        'TxtCar_regno
        '
        Me.TxtCar_regno.Location = New System.Drawing.Point(852, 216)
        Me.TxtCar_regno.MaxLength = 80
        Me.TxtCar_regno.Name = "TxtCar_regno"
        Me.TxtCar_regno.Size = New System.Drawing.Size(125, 20)
        Me.TxtCar_regno.TabIndex = 19
        '
        'TxtCar_regis
        '
        Me.TxtCar_regis.EditValue = Nothing
        Me.TxtCar_regis.Location = New System.Drawing.Point(562, 216)
        Me.TxtCar_regis.Name = "TxtCar_regis"
        Me.TxtCar_regis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_regis.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtCar_regis.Size = New System.Drawing.Size(191, 20)
        Me.TxtCar_regis.TabIndex = 18
        '
        'LbCar_regis
        '
        Me.LbCar_regis.AutoSize = True
        Me.LbCar_regis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_regis.Location = New System.Drawing.Point(455, 219)
        Me.LbCar_regis.Name = "LbCar_regis"
        Me.LbCar_regis.Size = New System.Drawing.Size(80, 13)
        Me.LbCar_regis.TabIndex = 588
        Me.LbCar_regis.Text = "วันที่จดทะเบียน"
        '
        'TxtCar_tankno
        '
        Me.TxtCar_tankno.Location = New System.Drawing.Point(125, 112)
        Me.TxtCar_tankno.MaxLength = 30
        Me.TxtCar_tankno.Name = "TxtCar_tankno"
        Me.TxtCar_tankno.Size = New System.Drawing.Size(201, 20)
        Me.TxtCar_tankno.TabIndex = 8
        '
        'LbCar_tankno
        '
        Me.LbCar_tankno.AutoSize = True
        Me.LbCar_tankno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_tankno.Location = New System.Drawing.Point(7, 115)
        Me.LbCar_tankno.Name = "LbCar_tankno"
        Me.LbCar_tankno.Size = New System.Drawing.Size(50, 13)
        Me.LbCar_tankno.TabIndex = 586
        Me.LbCar_tankno.Text = "เลขตัวรถ"
        '
        'TxtCar_modelyear
        '
        Me.TxtCar_modelyear.Location = New System.Drawing.Point(852, 87)
        Me.TxtCar_modelyear.Name = "TxtCar_modelyear"
        Me.TxtCar_modelyear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_modelyear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCar_modelyear.Properties.DisplayFormat.FormatString = "########"
        Me.TxtCar_modelyear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_modelyear.Properties.EditFormat.FormatString = "########"
        Me.TxtCar_modelyear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_modelyear.Properties.Mask.EditMask = "########"
        Me.TxtCar_modelyear.Properties.NullText = "0"
        Me.TxtCar_modelyear.Size = New System.Drawing.Size(125, 20)
        Me.TxtCar_modelyear.TabIndex = 7
        '
        'BtnSeekArcard
        '
        Me.BtnSeekArcard.Image = CType(resources.GetObject("BtnSeekArcard.Image"), System.Drawing.Image)
        Me.BtnSeekArcard.Location = New System.Drawing.Point(299, 294)
        Me.BtnSeekArcard.Name = "BtnSeekArcard"
        Me.BtnSeekArcard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcard.TabIndex = 583
        Me.BtnSeekArcard.TabStop = False
        Me.BtnSeekArcard.UseVisualStyleBackColor = True
        '
        'LbCar_locationdes
        '
        Me.LbCar_locationdes.AutoSize = True
        Me.LbCar_locationdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_locationdes.Location = New System.Drawing.Point(455, 376)
        Me.LbCar_locationdes.Name = "LbCar_locationdes"
        Me.LbCar_locationdes.Size = New System.Drawing.Size(59, 13)
        Me.LbCar_locationdes.TabIndex = 582
        Me.LbCar_locationdes.Text = "สถานที่เก็บ"
        '
        'TxtCar_locationdes
        '
        Me.TxtCar_locationdes.Location = New System.Drawing.Point(562, 374)
        Me.TxtCar_locationdes.MaxLength = 100
        Me.TxtCar_locationdes.Name = "TxtCar_locationdes"
        Me.TxtCar_locationdes.Size = New System.Drawing.Size(415, 20)
        Me.TxtCar_locationdes.TabIndex = 37
        '
        'TxtCar_locationcode
        '
        Me.TxtCar_locationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_locationcode.Location = New System.Drawing.Point(125, 374)
        Me.TxtCar_locationcode.MaxLength = 30
        Me.TxtCar_locationcode.Name = "TxtCar_locationcode"
        Me.TxtCar_locationcode.Size = New System.Drawing.Size(168, 20)
        Me.TxtCar_locationcode.TabIndex = 36
        '
        'BtnSeekCar_locationcode
        '
        Me.BtnSeekCar_locationcode.Image = CType(resources.GetObject("BtnSeekCar_locationcode.Image"), System.Drawing.Image)
        Me.BtnSeekCar_locationcode.Location = New System.Drawing.Point(299, 371)
        Me.BtnSeekCar_locationcode.Name = "BtnSeekCar_locationcode"
        Me.BtnSeekCar_locationcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar_locationcode.TabIndex = 581
        Me.BtnSeekCar_locationcode.TabStop = False
        Me.BtnSeekCar_locationcode.UseVisualStyleBackColor = True
        '
        'LbCar_locationcode
        '
        Me.LbCar_locationcode.AutoSize = True
        Me.LbCar_locationcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_locationcode.Location = New System.Drawing.Point(7, 377)
        Me.LbCar_locationcode.Name = "LbCar_locationcode"
        Me.LbCar_locationcode.Size = New System.Drawing.Size(78, 13)
        Me.LbCar_locationcode.TabIndex = 580
        Me.LbCar_locationcode.Text = "รหัสสถานที่เก็บ"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefproduct.Location = New System.Drawing.Point(125, 296)
        Me.TxtRefproduct.MaxLength = 30
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(168, 20)
        Me.TxtRefproduct.TabIndex = 27
        '
        'LbRefproduct
        '
        Me.LbRefproduct.AutoSize = True
        Me.LbRefproduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefproduct.Location = New System.Drawing.Point(7, 299)
        Me.LbRefproduct.Name = "LbRefproduct"
        Me.LbRefproduct.Size = New System.Drawing.Size(88, 13)
        Me.LbRefproduct.TabIndex = 579
        Me.LbRefproduct.Text = "อ้างถึงเลขที่สัญญา"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(125, 400)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(852, 20)
        Me.TxtComments.TabIndex = 38
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(7, 403)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 578
        Me.LbComments.Text = "หมายเหตุ"
        '
        'LbCar_brand
        '
        Me.LbCar_brand.AutoSize = True
        Me.LbCar_brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_brand.Location = New System.Drawing.Point(455, 64)
        Me.LbCar_brand.Name = "LbCar_brand"
        Me.LbCar_brand.Size = New System.Drawing.Size(27, 13)
        Me.LbCar_brand.TabIndex = 577
        Me.LbCar_brand.Text = "ยี่ห้อ"
        '
        'TxtCar_brand
        '
        Me.TxtCar_brand.Location = New System.Drawing.Point(562, 60)
        Me.TxtCar_brand.MaxLength = 100
        Me.TxtCar_brand.Name = "TxtCar_brand"
        Me.TxtCar_brand.Size = New System.Drawing.Size(415, 20)
        Me.TxtCar_brand.TabIndex = 4
        '
        'TxtCar_brandcode
        '
        Me.TxtCar_brandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_brandcode.Location = New System.Drawing.Point(126, 60)
        Me.TxtCar_brandcode.MaxLength = 30
        Me.TxtCar_brandcode.Name = "TxtCar_brandcode"
        Me.TxtCar_brandcode.Size = New System.Drawing.Size(168, 20)
        Me.TxtCar_brandcode.TabIndex = 3
        '
        'BtnSeekCar_brandcode
        '
        Me.BtnSeekCar_brandcode.Image = CType(resources.GetObject("BtnSeekCar_brandcode.Image"), System.Drawing.Image)
        Me.BtnSeekCar_brandcode.Location = New System.Drawing.Point(299, 59)
        Me.BtnSeekCar_brandcode.Name = "BtnSeekCar_brandcode"
        Me.BtnSeekCar_brandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar_brandcode.TabIndex = 576
        Me.BtnSeekCar_brandcode.TabStop = False
        Me.BtnSeekCar_brandcode.UseVisualStyleBackColor = True
        '
        'LbCar_brandcode
        '
        Me.LbCar_brandcode.AutoSize = True
        Me.LbCar_brandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_brandcode.Location = New System.Drawing.Point(7, 64)
        Me.LbCar_brandcode.Name = "LbCar_brandcode"
        Me.LbCar_brandcode.Size = New System.Drawing.Size(46, 13)
        Me.LbCar_brandcode.TabIndex = 575
        Me.LbCar_brandcode.Text = "รหัสยี่ห้อ"
        '
        'ComboCar_stock
        '
        Me.ComboCar_stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_stock.FormattingEnabled = True
        Me.ComboCar_stock.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboCar_stock.Location = New System.Drawing.Point(125, 426)
        Me.ComboCar_stock.Name = "ComboCar_stock"
        Me.ComboCar_stock.Size = New System.Drawing.Size(200, 21)
        Me.ComboCar_stock.TabIndex = 39
        '
        'LbCar_stock
        '
        Me.LbCar_stock.AutoSize = True
        Me.LbCar_stock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_stock.Location = New System.Drawing.Point(7, 429)
        Me.LbCar_stock.Name = "LbCar_stock"
        Me.LbCar_stock.Size = New System.Drawing.Size(96, 13)
        Me.LbCar_stock.TabIndex = 574
        Me.LbCar_stock.Text = "สถานะการตัดสต๊อก"
        '
        'ComboArcardtype
        '
        Me.ComboArcardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArcardtype.FormattingEnabled = True
        Me.ComboArcardtype.Items.AddRange(New Object() {"1 = สินเชื่อดอกเบี้ยคงที่", "2 = สินเชื่อลดต้นลดดอก", "3 = สินเชื่อเงินกู้"})
        Me.ComboArcardtype.Location = New System.Drawing.Point(562, 296)
        Me.ComboArcardtype.Name = "ComboArcardtype"
        Me.ComboArcardtype.Size = New System.Drawing.Size(191, 21)
        Me.ComboArcardtype.TabIndex = 28
        '
        'LbArcardtype
        '
        Me.LbArcardtype.AutoSize = True
        Me.LbArcardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcardtype.Location = New System.Drawing.Point(455, 299)
        Me.LbArcardtype.Name = "LbArcardtype"
        Me.LbArcardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbArcardtype.TabIndex = 573
        Me.LbArcardtype.Text = "ชนิดการ์ด"
        '
        'TxtFree_cost
        '
        Me.TxtFree_cost.Location = New System.Drawing.Point(562, 322)
        Me.TxtFree_cost.Name = "TxtFree_cost"
        Me.TxtFree_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFree_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFree_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtFree_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFree_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtFree_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFree_cost.Properties.NullText = "0.00"
        Me.TxtFree_cost.Size = New System.Drawing.Size(191, 20)
        Me.TxtFree_cost.TabIndex = 31
        '
        'LbFree_cost
        '
        Me.LbFree_cost.AutoSize = True
        Me.LbFree_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbFree_cost.Location = New System.Drawing.Point(455, 325)
        Me.LbFree_cost.Name = "LbFree_cost"
        Me.LbFree_cost.Size = New System.Drawing.Size(69, 13)
        Me.LbFree_cost.TabIndex = 572
        Me.LbFree_cost.Text = "ราคาของแถม"
        Me.LbFree_cost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCar_modelyear
        '
        Me.LbCar_modelyear.AutoSize = True
        Me.LbCar_modelyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_modelyear.Location = New System.Drawing.Point(759, 90)
        Me.LbCar_modelyear.Name = "LbCar_modelyear"
        Me.LbCar_modelyear.Size = New System.Drawing.Size(28, 13)
        Me.LbCar_modelyear.TabIndex = 571
        Me.LbCar_modelyear.Text = "รุ่นปี"
        '
        'TxtCar_cost
        '
        Me.TxtCar_cost.Location = New System.Drawing.Point(852, 296)
        Me.TxtCar_cost.Name = "TxtCar_cost"
        Me.TxtCar_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCar_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCar_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCar_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtCar_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCar_cost.Properties.NullText = "0.00"
        Me.TxtCar_cost.Size = New System.Drawing.Size(125, 20)
        Me.TxtCar_cost.TabIndex = 29
        '
        'LbCar_cost
        '
        Me.LbCar_cost.AutoSize = True
        Me.LbCar_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_cost.Location = New System.Drawing.Point(759, 299)
        Me.LbCar_cost.Name = "LbCar_cost"
        Me.LbCar_cost.Size = New System.Drawing.Size(45, 13)
        Me.LbCar_cost.TabIndex = 570
        Me.LbCar_cost.Text = "ราคาทุน"
        Me.LbCar_cost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbCar_part
        '
        Me.LbCar_part.AutoSize = True
        Me.LbCar_part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_part.Location = New System.Drawing.Point(455, 37)
        Me.LbCar_part.Name = "LbCar_part"
        Me.LbCar_part.Size = New System.Drawing.Size(57, 13)
        Me.LbCar_part.TabIndex = 569
        Me.LbCar_part.Text = "ประเภทรถ"
        '
        'TxtCar_part
        '
        Me.TxtCar_part.Location = New System.Drawing.Point(562, 34)
        Me.TxtCar_part.MaxLength = 100
        Me.TxtCar_part.Name = "TxtCar_part"
        Me.TxtCar_part.Size = New System.Drawing.Size(415, 20)
        Me.TxtCar_part.TabIndex = 2
        '
        'LbCar_color
        '
        Me.LbCar_color.AutoSize = True
        Me.LbCar_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_color.Location = New System.Drawing.Point(455, 89)
        Me.LbCar_color.Name = "LbCar_color"
        Me.LbCar_color.Size = New System.Drawing.Size(13, 13)
        Me.LbCar_color.TabIndex = 568
        Me.LbCar_color.Text = "สี"
        '
        'TxtCar_model
        '
        Me.TxtCar_model.Location = New System.Drawing.Point(125, 86)
        Me.TxtCar_model.MaxLength = 100
        Me.TxtCar_model.Name = "TxtCar_model"
        Me.TxtCar_model.Size = New System.Drawing.Size(201, 20)
        Me.TxtCar_model.TabIndex = 5
        '
        'TxtCar_color
        '
        Me.TxtCar_color.Location = New System.Drawing.Point(562, 86)
        Me.TxtCar_color.MaxLength = 100
        Me.TxtCar_color.Name = "TxtCar_color"
        Me.TxtCar_color.Size = New System.Drawing.Size(191, 20)
        Me.TxtCar_color.TabIndex = 6
        '
        'TxtCar_machineno
        '
        Me.TxtCar_machineno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_machineno.Location = New System.Drawing.Point(125, 8)
        Me.TxtCar_machineno.MaxLength = 30
        Me.TxtCar_machineno.Name = "TxtCar_machineno"
        Me.TxtCar_machineno.Size = New System.Drawing.Size(168, 20)
        Me.TxtCar_machineno.TabIndex = 0
        '
        'TxtCar_code
        '
        Me.TxtCar_code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCar_code.Location = New System.Drawing.Point(125, 34)
        Me.TxtCar_code.MaxLength = 30
        Me.TxtCar_code.Name = "TxtCar_code"
        Me.TxtCar_code.Size = New System.Drawing.Size(168, 20)
        Me.TxtCar_code.TabIndex = 1
        '
        'ComboCar_status
        '
        Me.ComboCar_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_status.FormattingEnabled = True
        Me.ComboCar_status.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว", "3 = ยึด", "4 = ต่อแลก", "5 = ฝากขาย", "6 = อื่นๆ"})
        Me.ComboCar_status.Location = New System.Drawing.Point(852, 268)
        Me.ComboCar_status.Name = "ComboCar_status"
        Me.ComboCar_status.Size = New System.Drawing.Size(125, 21)
        Me.ComboCar_status.TabIndex = 26
        '
        'BtnSeekCar_code
        '
        Me.BtnSeekCar_code.Image = CType(resources.GetObject("BtnSeekCar_code.Image"), System.Drawing.Image)
        Me.BtnSeekCar_code.Location = New System.Drawing.Point(299, 32)
        Me.BtnSeekCar_code.Name = "BtnSeekCar_code"
        Me.BtnSeekCar_code.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar_code.TabIndex = 567
        Me.BtnSeekCar_code.TabStop = False
        Me.BtnSeekCar_code.UseVisualStyleBackColor = True
        '
        'LbCar_status
        '
        Me.LbCar_status.AutoSize = True
        Me.LbCar_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_status.Location = New System.Drawing.Point(759, 272)
        Me.LbCar_status.Name = "LbCar_status"
        Me.LbCar_status.Size = New System.Drawing.Size(38, 13)
        Me.LbCar_status.TabIndex = 566
        Me.LbCar_status.Text = "สถานะ"
        '
        'LbCar_model
        '
        Me.LbCar_model.AutoSize = True
        Me.LbCar_model.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_model.Location = New System.Drawing.Point(7, 90)
        Me.LbCar_model.Name = "LbCar_model"
        Me.LbCar_model.Size = New System.Drawing.Size(21, 13)
        Me.LbCar_model.TabIndex = 565
        Me.LbCar_model.Text = "รุ่น"
        '
        'LbCar_machineno
        '
        Me.LbCar_machineno.AutoSize = True
        Me.LbCar_machineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_machineno.Location = New System.Drawing.Point(7, 12)
        Me.LbCar_machineno.Name = "LbCar_machineno"
        Me.LbCar_machineno.Size = New System.Drawing.Size(75, 13)
        Me.LbCar_machineno.TabIndex = 563
        Me.LbCar_machineno.Text = "เลขเครื่องยนต์"
        '
        'BtnSeekCar
        '
        Me.BtnSeekCar.Image = CType(resources.GetObject("BtnSeekCar.Image"), System.Drawing.Image)
        Me.BtnSeekCar.Location = New System.Drawing.Point(299, 7)
        Me.BtnSeekCar.Name = "BtnSeekCar"
        Me.BtnSeekCar.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCar.TabIndex = 562
        Me.BtnSeekCar.TabStop = False
        Me.BtnSeekCar.UseVisualStyleBackColor = True
        '
        'LbCar_code
        '
        Me.LbCar_code.AutoSize = True
        Me.LbCar_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_code.Location = New System.Drawing.Point(7, 37)
        Me.LbCar_code.Name = "LbCar_code"
        Me.LbCar_code.Size = New System.Drawing.Size(63, 13)
        Me.LbCar_code.TabIndex = 564
        Me.LbCar_code.Text = "รหัสประเภท"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnRefresh)
        Me.TabPage2.Controls.Add(Me.Picture)
        Me.TabPage2.Controls.Add(Me.BtnDeleteitempic)
        Me.TabPage2.Controls.Add(Me.BtnAdditempic)
        Me.TabPage2.Controls.Add(Me.GridControl)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 518)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "   ที่เก็บแฟ้มรูปภาพ   "
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"), System.Drawing.Image)
        Me.BtnRefresh.Location = New System.Drawing.Point(74, 178)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefresh.TabIndex = 566
        Me.BtnRefresh.TabStop = False
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(107, 179)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(881, 328)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 565
        Me.Picture.TabStop = False
        '
        'BtnDeleteitempic
        '
        Me.BtnDeleteitempic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitempic.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitempic.Location = New System.Drawing.Point(41, 178)
        Me.BtnDeleteitempic.Name = "BtnDeleteitempic"
        Me.BtnDeleteitempic.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitempic.TabIndex = 564
        Me.BtnDeleteitempic.TabStop = False
        Me.BtnDeleteitempic.Text = "-"
        Me.BtnDeleteitempic.UseVisualStyleBackColor = True
        '
        'BtnAdditempic
        '
        Me.BtnAdditempic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditempic.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditempic.Location = New System.Drawing.Point(8, 178)
        Me.BtnAdditempic.Name = "BtnAdditempic"
        Me.BtnAdditempic.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditempic.TabIndex = 563
        Me.BtnAdditempic.TabStop = False
        Me.BtnAdditempic.Text = "+"
        Me.BtnAdditempic.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 6)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2, Me.RepositoryItemButtonEdit1, Me.RpPictureadd})
        Me.GridControl.Size = New System.Drawing.Size(980, 166)
        Me.GridControl.TabIndex = 402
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Picturedes, Me.Picturepath})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowFilter = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Picturedes
        '
        Me.Picturedes.Caption = "รายละเอียดรูปภาพ"
        Me.Picturedes.FieldName = "Picturedes"
        Me.Picturedes.Name = "Picturedes"
        Me.Picturedes.Visible = True
        Me.Picturedes.VisibleIndex = 0
        Me.Picturedes.Width = 389
        '
        'Picturepath
        '
        Me.Picturepath.Caption = "แฟ้มที่เก็บ"
        Me.Picturepath.ColumnEdit = Me.RpPictureadd
        Me.Picturepath.FieldName = "Picturepath"
        Me.Picturepath.Name = "Picturepath"
        Me.Picturepath.Visible = True
        Me.Picturepath.VisibleIndex = 1
        Me.Picturepath.Width = 425
        '
        'RpPictureadd
        '
        Me.RpPictureadd.AutoHeight = False
        Me.RpPictureadd.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpPictureadd.Name = "RpPictureadd"
        '
        'RepositoryItemButtonEdit2
        '
        Me.RepositoryItemButtonEdit2.AutoHeight = False
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AccessibleName = "RepositoryItemAccscode"
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemCaraccs)
        Me.TabPage3.Controls.Add(Me.BtnAdditemCaraccs)
        Me.TabPage3.Controls.Add(Me.GridControlCaraccs)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 518)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "   อุปกรณ์ติดรถ   "
        '
        'BtnDeleteitemCaraccs
        '
        Me.BtnDeleteitemCaraccs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemCaraccs.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemCaraccs.Location = New System.Drawing.Point(39, 487)
        Me.BtnDeleteitemCaraccs.Name = "BtnDeleteitemCaraccs"
        Me.BtnDeleteitemCaraccs.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemCaraccs.TabIndex = 403
        Me.BtnDeleteitemCaraccs.TabStop = False
        Me.BtnDeleteitemCaraccs.Text = "-"
        Me.BtnDeleteitemCaraccs.UseVisualStyleBackColor = True
        '
        'BtnAdditemCaraccs
        '
        Me.BtnAdditemCaraccs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemCaraccs.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemCaraccs.Location = New System.Drawing.Point(6, 487)
        Me.BtnAdditemCaraccs.Name = "BtnAdditemCaraccs"
        Me.BtnAdditemCaraccs.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemCaraccs.TabIndex = 402
        Me.BtnAdditemCaraccs.TabStop = False
        Me.BtnAdditemCaraccs.Text = "+"
        Me.BtnAdditemCaraccs.UseVisualStyleBackColor = True
        '
        'GridControlCaraccs
        '
        Me.GridControlCaraccs.Location = New System.Drawing.Point(6, 6)
        Me.GridControlCaraccs.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCaraccs.MainView = Me.GridViewCaraccs
        Me.GridControlCaraccs.Name = "GridControlCaraccs"
        Me.GridControlCaraccs.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemAccscode, Me.RpAccsprice, Me.RpAccsamount})
        Me.GridControlCaraccs.Size = New System.Drawing.Size(982, 475)
        Me.GridControlCaraccs.TabIndex = 401
        Me.GridControlCaraccs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCaraccs})
        '
        'GridViewCaraccs
        '
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCaraccs.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCaraccs.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCaraccs.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCaraccs.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCaraccs.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCaraccs.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCaraccs.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCaraccs.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCaraccs.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCaraccs.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCaraccs.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCaraccs.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCaraccs.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCaraccs.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCaraccs.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCaraccs.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCaraccs.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Accscode, Me.Accsdes, Me.AccsSN, Me.Accscount, Me.Accsquan, Me.Accsprice, Me.Accsamount})
        Me.GridViewCaraccs.GridControl = Me.GridControlCaraccs
        Me.GridViewCaraccs.Name = "GridViewCaraccs"
        Me.GridViewCaraccs.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCaraccs.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCaraccs.OptionsCustomization.AllowFilter = False
        Me.GridViewCaraccs.OptionsCustomization.AllowGroup = False
        Me.GridViewCaraccs.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCaraccs.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCaraccs.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCaraccs.OptionsView.ShowGroupPanel = False
        Me.GridViewCaraccs.OptionsView.ShowIndicator = False
        Me.GridViewCaraccs.PaintStyleName = "Office2003"
        '
        'Accscode
        '
        Me.Accscode.Caption = "รหัสอุปกรณ์ติดรถ"
        Me.Accscode.ColumnEdit = Me.RepositoryItemAccscode
        Me.Accscode.FieldName = "Accscode"
        Me.Accscode.Name = "Accscode"
        Me.Accscode.Visible = True
        Me.Accscode.VisibleIndex = 0
        Me.Accscode.Width = 113
        '
        'RepositoryItemAccscode
        '
        Me.RepositoryItemAccscode.AccessibleName = "RepositoryItemAccscode"
        Me.RepositoryItemAccscode.AutoHeight = False
        Me.RepositoryItemAccscode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemAccscode.Name = "RepositoryItemAccscode"
        '
        'Accsdes
        '
        Me.Accsdes.Caption = "รายละเอียด"
        Me.Accsdes.FieldName = "Accsdes"
        Me.Accsdes.Name = "Accsdes"
        Me.Accsdes.Visible = True
        Me.Accsdes.VisibleIndex = 1
        Me.Accsdes.Width = 240
        '
        'AccsSN
        '
        Me.AccsSN.Caption = "S/N"
        Me.AccsSN.FieldName = "AccsSN"
        Me.AccsSN.Name = "AccsSN"
        Me.AccsSN.Visible = True
        Me.AccsSN.VisibleIndex = 2
        Me.AccsSN.Width = 120
        '
        'Accscount
        '
        Me.Accscount.Caption = "หน่วยนับ"
        Me.Accscount.FieldName = "Accscount"
        Me.Accscount.Name = "Accscount"
        Me.Accscount.Visible = True
        Me.Accscount.VisibleIndex = 3
        Me.Accscount.Width = 94
        '
        'Accsquan
        '
        Me.Accsquan.Caption = "จำนวน"
        Me.Accsquan.DisplayFormat.FormatString = "n2"
        Me.Accsquan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Accsquan.FieldName = "Accsquan"
        Me.Accsquan.Name = "Accsquan"
        Me.Accsquan.Visible = True
        Me.Accsquan.VisibleIndex = 4
        Me.Accsquan.Width = 100
        '
        'Accsprice
        '
        Me.Accsprice.Caption = "ราคา/@"
        Me.Accsprice.ColumnEdit = Me.RpAccsprice
        Me.Accsprice.FieldName = "Accsprice"
        Me.Accsprice.Name = "Accsprice"
        Me.Accsprice.Visible = True
        Me.Accsprice.VisibleIndex = 5
        Me.Accsprice.Width = 101
        '
        'RpAccsprice
        '
        Me.RpAccsprice.AutoHeight = False
        Me.RpAccsprice.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpAccsprice.DisplayFormat.FormatString = "n2"
        Me.RpAccsprice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAccsprice.EditFormat.FormatString = "n2"
        Me.RpAccsprice.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAccsprice.Mask.EditMask = "n2"
        Me.RpAccsprice.Name = "RpAccsprice"
        '
        'Accsamount
        '
        Me.Accsamount.Caption = "รวมเงิน"
        Me.Accsamount.ColumnEdit = Me.RpAccsamount
        Me.Accsamount.FieldName = "Accsamount"
        Me.Accsamount.Name = "Accsamount"
        Me.Accsamount.Visible = True
        Me.Accsamount.VisibleIndex = 6
        Me.Accsamount.Width = 114
        '
        'RpAccsamount
        '
        Me.RpAccsamount.AutoHeight = False
        Me.RpAccsamount.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpAccsamount.DisplayFormat.FormatString = "n2"
        Me.RpAccsamount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAccsamount.EditFormat.FormatString = "n2"
        Me.RpAccsamount.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RpAccsamount.Mask.EditMask = "n2"
        Me.RpAccsamount.Name = "RpAccsamount"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.BtnCopyOwn)
        Me.TabPage4.Controls.Add(Me.TxtGiveidcardexp)
        Me.TabPage4.Controls.Add(Me.TxtOwnicardexp)
        Me.TabPage4.Controls.Add(Me.LbGiveidcardexp)
        Me.TabPage4.Controls.Add(Me.LbGiveidcard)
        Me.TabPage4.Controls.Add(Me.TxtGiveidcard)
        Me.TabPage4.Controls.Add(Me.LbGivetel)
        Me.TabPage4.Controls.Add(Me.TxtGivetel)
        Me.TabPage4.Controls.Add(Me.TxtGiveaddr2)
        Me.TabPage4.Controls.Add(Me.TxtGiveaddr1)
        Me.TabPage4.Controls.Add(Me.LbGiveaddr)
        Me.TabPage4.Controls.Add(Me.TxtGivename)
        Me.TabPage4.Controls.Add(Me.LbGivename)
        Me.TabPage4.Controls.Add(Me.LbGivetitle)
        Me.TabPage4.Controls.Add(Me.TxtGivetitle)
        Me.TabPage4.Controls.Add(Me.LbOwnicardexp)
        Me.TabPage4.Controls.Add(Me.LbOwnidcard)
        Me.TabPage4.Controls.Add(Me.TxtOwnidcard)
        Me.TabPage4.Controls.Add(Me.LbOwntel)
        Me.TabPage4.Controls.Add(Me.TxtOwntel)
        Me.TabPage4.Controls.Add(Me.TxtOwnaddr2)
        Me.TabPage4.Controls.Add(Me.TxtOwnaddr1)
        Me.TabPage4.Controls.Add(Me.LbOwnaddr)
        Me.TabPage4.Controls.Add(Me.TxtOwnname)
        Me.TabPage4.Controls.Add(Me.LbOwnname)
        Me.TabPage4.Controls.Add(Me.LbOwntitle)
        Me.TabPage4.Controls.Add(Me.TxtOwntitle)
        Me.TabPage4.Controls.Add(Me.TxtPersonoccname)
        Me.TabPage4.Controls.Add(Me.LbPersonoccname)
        Me.TabPage4.Controls.Add(Me.TxtPersonocc)
        Me.TabPage4.Controls.Add(Me.LbPersonocc)
        Me.TabPage4.Controls.Add(Me.BtnSeekPersonocc)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(996, 518)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "   ผู้ครอบครอง    "
        '
        'BtnCopyOwn
        '
        Me.BtnCopyOwn.Image = CType(resources.GetObject("BtnCopyOwn.Image"), System.Drawing.Image)
        Me.BtnCopyOwn.Location = New System.Drawing.Point(306, 249)
        Me.BtnCopyOwn.Name = "BtnCopyOwn"
        Me.BtnCopyOwn.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopyOwn.TabIndex = 529
        Me.BtnCopyOwn.TabStop = False
        Me.BtnCopyOwn.UseVisualStyleBackColor = True
        '
        'TxtGiveidcardexp
        '
        Me.TxtGiveidcardexp.Location = New System.Drawing.Point(122, 413)
        Me.TxtGiveidcardexp.Mask = "00/00/0000"
        Me.TxtGiveidcardexp.Name = "TxtGiveidcardexp"
        Me.TxtGiveidcardexp.Size = New System.Drawing.Size(208, 20)
        Me.TxtGiveidcardexp.TabIndex = 15
        Me.TxtGiveidcardexp.ValidatingType = GetType(Date)
        '
        'TxtOwnicardexp
        '
        Me.TxtOwnicardexp.Location = New System.Drawing.Point(122, 224)
        Me.TxtOwnicardexp.Mask = "00/00/0000"
        Me.TxtOwnicardexp.Name = "TxtOwnicardexp"
        Me.TxtOwnicardexp.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwnicardexp.TabIndex = 8
        Me.TxtOwnicardexp.ValidatingType = GetType(Date)
        '
        'LbGiveidcardexp
        '
        Me.LbGiveidcardexp.AutoSize = True
        Me.LbGiveidcardexp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbGiveidcardexp.Location = New System.Drawing.Point(9, 417)
        Me.LbGiveidcardexp.Name = "LbGiveidcardexp"
        Me.LbGiveidcardexp.Size = New System.Drawing.Size(87, 13)
        Me.LbGiveidcardexp.TabIndex = 527
        Me.LbGiveidcardexp.Text = "วันที่บัตรหมดอายุ"
        '
        'LbGiveidcard
        '
        Me.LbGiveidcard.AutoSize = True
        Me.LbGiveidcard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbGiveidcard.Location = New System.Drawing.Point(9, 390)
        Me.LbGiveidcard.Name = "LbGiveidcard"
        Me.LbGiveidcard.Size = New System.Drawing.Size(96, 13)
        Me.LbGiveidcard.TabIndex = 525
        Me.LbGiveidcard.Text = "เลขที่บัตรประชาชน"
        '
        'TxtGiveidcard
        '
        Me.TxtGiveidcard.Location = New System.Drawing.Point(122, 386)
        Me.TxtGiveidcard.MaxLength = 30
        Me.TxtGiveidcard.Name = "TxtGiveidcard"
        Me.TxtGiveidcard.Size = New System.Drawing.Size(208, 20)
        Me.TxtGiveidcard.TabIndex = 14
        '
        'LbGivetel
        '
        Me.LbGivetel.AutoSize = True
        Me.LbGivetel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbGivetel.Location = New System.Drawing.Point(9, 363)
        Me.LbGivetel.Name = "LbGivetel"
        Me.LbGivetel.Size = New System.Drawing.Size(72, 13)
        Me.LbGivetel.TabIndex = 523
        Me.LbGivetel.Text = "เบอร์โทรศัพท์"
        '
        'TxtGivetel
        '
        Me.TxtGivetel.Location = New System.Drawing.Point(122, 359)
        Me.TxtGivetel.MaxLength = 100
        Me.TxtGivetel.Name = "TxtGivetel"
        Me.TxtGivetel.Size = New System.Drawing.Size(208, 20)
        Me.TxtGivetel.TabIndex = 13
        '
        'TxtGiveaddr2
        '
        Me.TxtGiveaddr2.Location = New System.Drawing.Point(122, 332)
        Me.TxtGiveaddr2.MaxLength = 100
        Me.TxtGiveaddr2.Name = "TxtGiveaddr2"
        Me.TxtGiveaddr2.Size = New System.Drawing.Size(458, 20)
        Me.TxtGiveaddr2.TabIndex = 12
        '
        'TxtGiveaddr1
        '
        Me.TxtGiveaddr1.Location = New System.Drawing.Point(122, 305)
        Me.TxtGiveaddr1.MaxLength = 100
        Me.TxtGiveaddr1.Name = "TxtGiveaddr1"
        Me.TxtGiveaddr1.Size = New System.Drawing.Size(458, 20)
        Me.TxtGiveaddr1.TabIndex = 11
        '
        'LbGiveaddr
        '
        Me.LbGiveaddr.AutoSize = True
        Me.LbGiveaddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbGiveaddr.Location = New System.Drawing.Point(9, 309)
        Me.LbGiveaddr.Name = "LbGiveaddr"
        Me.LbGiveaddr.Size = New System.Drawing.Size(27, 13)
        Me.LbGiveaddr.TabIndex = 521
        Me.LbGiveaddr.Text = "ที่อยู่"
        '
        'TxtGivename
        '
        Me.TxtGivename.Location = New System.Drawing.Point(122, 278)
        Me.TxtGivename.MaxLength = 100
        Me.TxtGivename.Name = "TxtGivename"
        Me.TxtGivename.Size = New System.Drawing.Size(324, 20)
        Me.TxtGivename.TabIndex = 10
        '
        'LbGivename
        '
        Me.LbGivename.AutoSize = True
        Me.LbGivename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbGivename.Location = New System.Drawing.Point(9, 282)
        Me.LbGivename.Name = "LbGivename"
        Me.LbGivename.Size = New System.Drawing.Size(46, 13)
        Me.LbGivename.TabIndex = 518
        Me.LbGivename.Text = "ชื่อผู้ฝาก"
        '
        'LbGivetitle
        '
        Me.LbGivetitle.AutoSize = True
        Me.LbGivetitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbGivetitle.Location = New System.Drawing.Point(9, 255)
        Me.LbGivetitle.Name = "LbGivetitle"
        Me.LbGivetitle.Size = New System.Drawing.Size(91, 13)
        Me.LbGivetitle.TabIndex = 516
        Me.LbGivetitle.Text = "คำนำหน้าชื่อผู้ฝาก"
        '
        'TxtGivetitle
        '
        Me.TxtGivetitle.Location = New System.Drawing.Point(122, 251)
        Me.TxtGivetitle.MaxLength = 30
        Me.TxtGivetitle.Name = "TxtGivetitle"
        Me.TxtGivetitle.Size = New System.Drawing.Size(178, 20)
        Me.TxtGivetitle.TabIndex = 9
        '
        'LbOwnicardexp
        '
        Me.LbOwnicardexp.AutoSize = True
        Me.LbOwnicardexp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwnicardexp.Location = New System.Drawing.Point(9, 228)
        Me.LbOwnicardexp.Name = "LbOwnicardexp"
        Me.LbOwnicardexp.Size = New System.Drawing.Size(87, 13)
        Me.LbOwnicardexp.TabIndex = 514
        Me.LbOwnicardexp.Text = "วันที่บัตรหมดอายุ"
        '
        'LbOwnidcard
        '
        Me.LbOwnidcard.AutoSize = True
        Me.LbOwnidcard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwnidcard.Location = New System.Drawing.Point(9, 201)
        Me.LbOwnidcard.Name = "LbOwnidcard"
        Me.LbOwnidcard.Size = New System.Drawing.Size(96, 13)
        Me.LbOwnidcard.TabIndex = 512
        Me.LbOwnidcard.Text = "เลขที่บัตรประชาชน"
        '
        'TxtOwnidcard
        '
        Me.TxtOwnidcard.Location = New System.Drawing.Point(122, 197)
        Me.TxtOwnidcard.MaxLength = 30
        Me.TxtOwnidcard.Name = "TxtOwnidcard"
        Me.TxtOwnidcard.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwnidcard.TabIndex = 7
        '
        'LbOwntel
        '
        Me.LbOwntel.AutoSize = True
        Me.LbOwntel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwntel.Location = New System.Drawing.Point(9, 174)
        Me.LbOwntel.Name = "LbOwntel"
        Me.LbOwntel.Size = New System.Drawing.Size(72, 13)
        Me.LbOwntel.TabIndex = 510
        Me.LbOwntel.Text = "เบอร์โทรศัพท์"
        '
        'TxtOwntel
        '
        Me.TxtOwntel.Location = New System.Drawing.Point(122, 170)
        Me.TxtOwntel.MaxLength = 100
        Me.TxtOwntel.Name = "TxtOwntel"
        Me.TxtOwntel.Size = New System.Drawing.Size(208, 20)
        Me.TxtOwntel.TabIndex = 6
        '
        'TxtOwnaddr2
        '
        Me.TxtOwnaddr2.Location = New System.Drawing.Point(122, 143)
        Me.TxtOwnaddr2.MaxLength = 200
        Me.TxtOwnaddr2.Name = "TxtOwnaddr2"
        Me.TxtOwnaddr2.Size = New System.Drawing.Size(458, 20)
        Me.TxtOwnaddr2.TabIndex = 5
        '
        'TxtOwnaddr1
        '
        Me.TxtOwnaddr1.Location = New System.Drawing.Point(122, 116)
        Me.TxtOwnaddr1.MaxLength = 200
        Me.TxtOwnaddr1.Name = "TxtOwnaddr1"
        Me.TxtOwnaddr1.Size = New System.Drawing.Size(458, 20)
        Me.TxtOwnaddr1.TabIndex = 4
        '
        'LbOwnaddr
        '
        Me.LbOwnaddr.AutoSize = True
        Me.LbOwnaddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwnaddr.Location = New System.Drawing.Point(9, 120)
        Me.LbOwnaddr.Name = "LbOwnaddr"
        Me.LbOwnaddr.Size = New System.Drawing.Size(27, 13)
        Me.LbOwnaddr.TabIndex = 507
        Me.LbOwnaddr.Text = "ที่อยู่"
        '
        'TxtOwnname
        '
        Me.TxtOwnname.Location = New System.Drawing.Point(122, 89)
        Me.TxtOwnname.MaxLength = 100
        Me.TxtOwnname.Name = "TxtOwnname"
        Me.TxtOwnname.Size = New System.Drawing.Size(324, 20)
        Me.TxtOwnname.TabIndex = 3
        '
        'LbOwnname
        '
        Me.LbOwnname.AutoSize = True
        Me.LbOwnname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwnname.Location = New System.Drawing.Point(9, 93)
        Me.LbOwnname.Name = "LbOwnname"
        Me.LbOwnname.Size = New System.Drawing.Size(66, 13)
        Me.LbOwnname.TabIndex = 482
        Me.LbOwnname.Text = "ชื่อเจ้าของรถ"
        '
        'LbOwntitle
        '
        Me.LbOwntitle.AutoSize = True
        Me.LbOwntitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwntitle.Location = New System.Drawing.Point(9, 66)
        Me.LbOwntitle.Name = "LbOwntitle"
        Me.LbOwntitle.Size = New System.Drawing.Size(111, 13)
        Me.LbOwntitle.TabIndex = 480
        Me.LbOwntitle.Text = "คำนำหน้าชื่อเจ้าของรถ"
        '
        'TxtOwntitle
        '
        Me.TxtOwntitle.Location = New System.Drawing.Point(122, 62)
        Me.TxtOwntitle.MaxLength = 30
        Me.TxtOwntitle.Name = "TxtOwntitle"
        Me.TxtOwntitle.Size = New System.Drawing.Size(178, 20)
        Me.TxtOwntitle.TabIndex = 2
        '
        'TxtPersonoccname
        '
        Me.TxtPersonoccname.Location = New System.Drawing.Point(122, 35)
        Me.TxtPersonoccname.MaxLength = 100
        Me.TxtPersonoccname.Name = "TxtPersonoccname"
        Me.TxtPersonoccname.Size = New System.Drawing.Size(324, 20)
        Me.TxtPersonoccname.TabIndex = 1
        '
        'LbPersonoccname
        '
        Me.LbPersonoccname.AutoSize = True
        Me.LbPersonoccname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonoccname.Location = New System.Drawing.Point(9, 39)
        Me.LbPersonoccname.Name = "LbPersonoccname"
        Me.LbPersonoccname.Size = New System.Drawing.Size(20, 13)
        Me.LbPersonoccname.TabIndex = 437
        Me.LbPersonoccname.Text = "ชื่อ"
        '
        'TxtPersonocc
        '
        Me.TxtPersonocc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersonocc.Location = New System.Drawing.Point(122, 8)
        Me.TxtPersonocc.MaxLength = 30
        Me.TxtPersonocc.Name = "TxtPersonocc"
        Me.TxtPersonocc.Size = New System.Drawing.Size(178, 20)
        Me.TxtPersonocc.TabIndex = 0
        '
        'LbPersonocc
        '
        Me.LbPersonocc.AutoSize = True
        Me.LbPersonocc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonocc.Location = New System.Drawing.Point(9, 12)
        Me.LbPersonocc.Name = "LbPersonocc"
        Me.LbPersonocc.Size = New System.Drawing.Size(96, 13)
        Me.LbPersonocc.TabIndex = 408
        Me.LbPersonocc.Text = "รหัสผู้ครอบครองรถ"
        '
        'BtnSeekPersonocc
        '
        Me.BtnSeekPersonocc.Image = CType(resources.GetObject("BtnSeekPersonocc.Image"), System.Drawing.Image)
        Me.BtnSeekPersonocc.Location = New System.Drawing.Point(306, 7)
        Me.BtnSeekPersonocc.Name = "BtnSeekPersonocc"
        Me.BtnSeekPersonocc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekPersonocc.TabIndex = 407
        Me.BtnSeekPersonocc.TabStop = False
        Me.BtnSeekPersonocc.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList1.Images.SetKeyName(1, "book_green.png")
        Me.ImageList1.Images.SetKeyName(2, "car_compact_orange.png")
        Me.ImageList1.Images.SetKeyName(3, "user1.png")
        '
        'Frm_car
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_car"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกหลักทรัพย์ประเภทรถ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtProfit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_fueltank.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_size.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalcost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBroker.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOther_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_regis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_regis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_modelyear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFree_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCar_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPictureadd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlCaraccs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCaraccs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemAccscode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpAccsprice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpAccsamount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
