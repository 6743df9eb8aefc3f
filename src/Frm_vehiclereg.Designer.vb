Partial Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_vehiclereg))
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
        Me.TxtRefdays = New DevExpress.XtraEditors.DateEdit()
        Me.LbRefdays = New System.Windows.Forms.Label()
        Me.TxtRefoutdoc = New System.Windows.Forms.TextBox()
        Me.LbRefoutdoc = New System.Windows.Forms.Label()
        Me.TxtRefindoc = New System.Windows.Forms.TextBox()
        Me.LbRefindoc = New System.Windows.Forms.Label()
        Me.TxtDateline = New DevExpress.XtraEditors.DateEdit()
        Me.LbDateline = New System.Windows.Forms.Label()
        Me.LbVehicle_occupantnationality = New System.Windows.Forms.Label()
        Me.TxtVehicle_occupantnationality = New System.Windows.Forms.TextBox()
        Me.LbVehicle_occupanttitle = New System.Windows.Forms.Label()
        Me.TxtVehicle_occupanttitle = New System.Windows.Forms.TextBox()
        Me.LbVehicle_nationality = New System.Windows.Forms.Label()
        Me.TxtVehicle_nationality = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_ownercode = New System.Windows.Forms.TextBox()
        Me.LbVehicle_ownercode = New System.Windows.Forms.Label()
        Me.BtnVehicle_ownercode = New System.Windows.Forms.Button()
        Me.TxtVehicle_regdate = New DevExpress.XtraEditors.DateEdit()
        Me.LbVehicle_regdate = New System.Windows.Forms.Label()
        Me.TxtVehicle_occupantbirthday = New System.Windows.Forms.MaskedTextBox()
        Me.LbVehicle_occupantbirthday = New System.Windows.Forms.Label()
        Me.LbVehicle_occupantreg = New System.Windows.Forms.Label()
        Me.TxtVehicle_occupantreg = New System.Windows.Forms.TextBox()
        Me.LbVehicle_occupanttel = New System.Windows.Forms.Label()
        Me.TxtVehicle_occupanttel = New System.Windows.Forms.TextBox()
        Me.BtnCopyOwn = New System.Windows.Forms.Button()
        Me.TxtVehicle_occupantaddr2 = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_occupantaddr1 = New System.Windows.Forms.TextBox()
        Me.LbVehicle_occupantaddr1 = New System.Windows.Forms.Label()
        Me.TxtVehicle_birthday = New System.Windows.Forms.MaskedTextBox()
        Me.LbVehicle_birthday = New System.Windows.Forms.Label()
        Me.LbVehicle_ownerreg = New System.Windows.Forms.Label()
        Me.TxtVehicle_ownerreg = New System.Windows.Forms.TextBox()
        Me.LbVehicle_tel = New System.Windows.Forms.Label()
        Me.TxtVehicle_tel = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_addr2 = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_addr1 = New System.Windows.Forms.TextBox()
        Me.LbVehicle_addr1 = New System.Windows.Forms.Label()
        Me.TxtVehicle_ownername = New System.Windows.Forms.TextBox()
        Me.LbVehicle_ownername = New System.Windows.Forms.Label()
        Me.LbVehicle_ownertitle = New System.Windows.Forms.Label()
        Me.TxtVehicle_ownertitle = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_occupant = New System.Windows.Forms.TextBox()
        Me.LbVehicle_occupant = New System.Windows.Forms.Label()
        Me.TxtVehicle_occupantcode = New System.Windows.Forms.TextBox()
        Me.LbVehicle_occupantcode = New System.Windows.Forms.Label()
        Me.BtnVehicle_occupantcode = New System.Windows.Forms.Button()
        Me.LbVehicle_gassatatus = New System.Windows.Forms.Label()
        Me.ComboVehicle_gasstatus = New System.Windows.Forms.ComboBox()
        Me.LbVehicle_break = New System.Windows.Forms.Label()
        Me.TxtVehicle_break = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_fueltank = New DevExpress.XtraEditors.CalcEdit()
        Me.LbVehicle_fueltank = New System.Windows.Forms.Label()
        Me.LbVehicle_oiluse = New System.Windows.Forms.Label()
        Me.TxtVehicle_oiluse = New System.Windows.Forms.TextBox()
        Me.LbVehicle_bookno = New System.Windows.Forms.Label()
        Me.TxtVehicle_bookno = New System.Windows.Forms.TextBox()
        Me.LbVehicle_oiltype = New System.Windows.Forms.Label()
        Me.TxtVehicle_oiltype = New System.Windows.Forms.TextBox()
        Me.LbVehicle_drive = New System.Windows.Forms.Label()
        Me.TxtVehicle_drive = New System.Windows.Forms.TextBox()
        Me.LbVehicle_machinedetail = New System.Windows.Forms.Label()
        Me.TxtVehicle_machinedetail = New System.Windows.Forms.TextBox()
        Me.LbVehicle_gear = New System.Windows.Forms.Label()
        Me.ComboVehicle_gear = New System.Windows.Forms.ComboBox()
        Me.TxtVehicle_size = New DevExpress.XtraEditors.CalcEdit()
        Me.LbVehicle_size = New System.Windows.Forms.Label()
        Me.ComboVehicle_insuremonth = New System.Windows.Forms.ComboBox()
        Me.ComboVehicle_expmonth = New System.Windows.Forms.ComboBox()
        Me.ComboVehicle_insureday = New System.Windows.Forms.ComboBox()
        Me.ComboVehicle_expday = New System.Windows.Forms.ComboBox()
        Me.LbVehicle_insuremonth = New System.Windows.Forms.Label()
        Me.LbVehicle_insureday = New System.Windows.Forms.Label()
        Me.LbVehicle_expmonth = New System.Windows.Forms.Label()
        Me.LbVehicle_expday = New System.Windows.Forms.Label()
        Me.TxtVehicle_province = New System.Windows.Forms.TextBox()
        Me.LbVehicle_province = New System.Windows.Forms.Label()
        Me.LbVehicle_regno = New System.Windows.Forms.Label()
        Me.TxtVehicle_regno = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_regis = New DevExpress.XtraEditors.DateEdit()
        Me.LbVehicle_regis = New System.Windows.Forms.Label()
        Me.TxtVehicle_tankno = New System.Windows.Forms.TextBox()
        Me.LbVehicle_tankno = New System.Windows.Forms.Label()
        Me.TxtVehicle_modelyear = New DevExpress.XtraEditors.CalcEdit()
        Me.BtnSeekArcard = New System.Windows.Forms.Button()
        Me.LbLocationdes = New System.Windows.Forms.Label()
        Me.TxtLocationdes = New System.Windows.Forms.TextBox()
        Me.TxtLocationcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekLocationcode = New System.Windows.Forms.Button()
        Me.LbLocationcode = New System.Windows.Forms.Label()
        Me.TxtRefproduct = New System.Windows.Forms.TextBox()
        Me.LbRefproduct = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.LbVehicle_brand = New System.Windows.Forms.Label()
        Me.TxtVehicle_brand = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_brandcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekVehicle_brandcode = New System.Windows.Forms.Button()
        Me.LbVehicle_brandcode = New System.Windows.Forms.Label()
        Me.ComboVehicle_status = New System.Windows.Forms.ComboBox()
        Me.LbVehicle_status = New System.Windows.Forms.Label()
        Me.ComboArcardtype = New System.Windows.Forms.ComboBox()
        Me.LbArcardtype = New System.Windows.Forms.Label()
        Me.LbVehicle_modelyear = New System.Windows.Forms.Label()
        Me.LbVehicle_part = New System.Windows.Forms.Label()
        Me.TxtVehicle_part = New System.Windows.Forms.TextBox()
        Me.LbVehicle_color = New System.Windows.Forms.Label()
        Me.TxtVehicle_model = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_color = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_machineno = New System.Windows.Forms.TextBox()
        Me.TxtVehicle_code = New System.Windows.Forms.TextBox()
        Me.ComboStatus = New System.Windows.Forms.ComboBox()
        Me.BtnSeekVehicle_code = New System.Windows.Forms.Button()
        Me.LbStatus = New System.Windows.Forms.Label()
        Me.LbVehicle_model = New System.Windows.Forms.Label()
        Me.LbVehicle_machineno = New System.Windows.Forms.Label()
        Me.BtnSeekvehicle = New System.Windows.Forms.Button()
        Me.LbVehicle_code = New System.Windows.Forms.Label()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtRefdays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRefdays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_regdate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_regdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_fueltank.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_size.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_regis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_regis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_modelyear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtRefdays)
        Me.TabPage1.Controls.Add(Me.LbRefdays)
        Me.TabPage1.Controls.Add(Me.TxtRefoutdoc)
        Me.TabPage1.Controls.Add(Me.LbRefoutdoc)
        Me.TabPage1.Controls.Add(Me.TxtRefindoc)
        Me.TabPage1.Controls.Add(Me.LbRefindoc)
        Me.TabPage1.Controls.Add(Me.TxtDateline)
        Me.TabPage1.Controls.Add(Me.LbDateline)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupantnationality)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupantnationality)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupanttitle)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupanttitle)
        Me.TabPage1.Controls.Add(Me.LbVehicle_nationality)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_nationality)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_ownercode)
        Me.TabPage1.Controls.Add(Me.LbVehicle_ownercode)
        Me.TabPage1.Controls.Add(Me.BtnVehicle_ownercode)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_regdate)
        Me.TabPage1.Controls.Add(Me.LbVehicle_regdate)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupantbirthday)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupantbirthday)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupantreg)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupantreg)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupanttel)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupanttel)
        Me.TabPage1.Controls.Add(Me.BtnCopyOwn)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupantaddr2)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupantaddr1)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupantaddr1)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_birthday)
        Me.TabPage1.Controls.Add(Me.LbVehicle_birthday)
        Me.TabPage1.Controls.Add(Me.LbVehicle_ownerreg)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_ownerreg)
        Me.TabPage1.Controls.Add(Me.LbVehicle_tel)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_tel)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_addr2)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_addr1)
        Me.TabPage1.Controls.Add(Me.LbVehicle_addr1)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_ownername)
        Me.TabPage1.Controls.Add(Me.LbVehicle_ownername)
        Me.TabPage1.Controls.Add(Me.LbVehicle_ownertitle)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_ownertitle)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupant)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupant)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_occupantcode)
        Me.TabPage1.Controls.Add(Me.LbVehicle_occupantcode)
        Me.TabPage1.Controls.Add(Me.BtnVehicle_occupantcode)
        Me.TabPage1.Controls.Add(Me.LbVehicle_gassatatus)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_gasstatus)
        Me.TabPage1.Controls.Add(Me.LbVehicle_break)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_break)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_fueltank)
        Me.TabPage1.Controls.Add(Me.LbVehicle_fueltank)
        Me.TabPage1.Controls.Add(Me.LbVehicle_oiluse)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_oiluse)
        Me.TabPage1.Controls.Add(Me.LbVehicle_bookno)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_bookno)
        Me.TabPage1.Controls.Add(Me.LbVehicle_oiltype)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_oiltype)
        Me.TabPage1.Controls.Add(Me.LbVehicle_drive)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_drive)
        Me.TabPage1.Controls.Add(Me.LbVehicle_machinedetail)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_machinedetail)
        Me.TabPage1.Controls.Add(Me.LbVehicle_gear)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_gear)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_size)
        Me.TabPage1.Controls.Add(Me.LbVehicle_size)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_insuremonth)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_expmonth)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_insureday)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_expday)
        Me.TabPage1.Controls.Add(Me.LbVehicle_insuremonth)
        Me.TabPage1.Controls.Add(Me.LbVehicle_insureday)
        Me.TabPage1.Controls.Add(Me.LbVehicle_expmonth)
        Me.TabPage1.Controls.Add(Me.LbVehicle_expday)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_province)
        Me.TabPage1.Controls.Add(Me.LbVehicle_province)
        Me.TabPage1.Controls.Add(Me.LbVehicle_regno)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_regno)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_regis)
        Me.TabPage1.Controls.Add(Me.LbVehicle_regis)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_tankno)
        Me.TabPage1.Controls.Add(Me.LbVehicle_tankno)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_modelyear)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcard)
        Me.TabPage1.Controls.Add(Me.LbLocationdes)
        Me.TabPage1.Controls.Add(Me.TxtLocationdes)
        Me.TabPage1.Controls.Add(Me.TxtLocationcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekLocationcode)
        Me.TabPage1.Controls.Add(Me.LbLocationcode)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.LbRefproduct)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.LbVehicle_brand)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_brand)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_brandcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekVehicle_brandcode)
        Me.TabPage1.Controls.Add(Me.LbVehicle_brandcode)
        Me.TabPage1.Controls.Add(Me.ComboVehicle_status)
        Me.TabPage1.Controls.Add(Me.LbVehicle_status)
        Me.TabPage1.Controls.Add(Me.ComboArcardtype)
        Me.TabPage1.Controls.Add(Me.LbArcardtype)
        Me.TabPage1.Controls.Add(Me.LbVehicle_modelyear)
        Me.TabPage1.Controls.Add(Me.LbVehicle_part)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_part)
        Me.TabPage1.Controls.Add(Me.LbVehicle_color)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_model)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_color)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_machineno)
        Me.TabPage1.Controls.Add(Me.TxtVehicle_code)
        Me.TabPage1.Controls.Add(Me.ComboStatus)
        Me.TabPage1.Controls.Add(Me.BtnSeekVehicle_code)
        Me.TabPage1.Controls.Add(Me.LbStatus)
        Me.TabPage1.Controls.Add(Me.LbVehicle_model)
        Me.TabPage1.Controls.Add(Me.LbVehicle_machineno)
        Me.TabPage1.Controls.Add(Me.BtnSeekvehicle)
        Me.TabPage1.Controls.Add(Me.LbVehicle_code)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดหลักทรัพย์เล่มทะเบียนรถ"
        '
        'TxtRefdays
        '
        Me.TxtRefdays.EditValue = New Date(2019, 9, 2, 15, 20, 41, 792)
        Me.TxtRefdays.Location = New System.Drawing.Point(773, 400)
        Me.TxtRefdays.Name = "TxtRefdays"
        Me.TxtRefdays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRefdays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtRefdays.Size = New System.Drawing.Size(215, 20)
        Me.TxtRefdays.TabIndex = 48
        '
        'LbRefdays
        '
        Me.LbRefdays.AutoSize = True
        Me.LbRefdays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefdays.Location = New System.Drawing.Point(685, 403)
        Me.LbRefdays.Name = "LbRefdays"
        Me.LbRefdays.Size = New System.Drawing.Size(69, 13)
        Me.LbRefdays.TabIndex = 684
        Me.LbRefdays.Text = "วันที่ทำสัญญา"
        '
        'TxtRefoutdoc
        '
        Me.TxtRefoutdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefoutdoc.Location = New System.Drawing.Point(484, 452)
        Me.TxtRefoutdoc.MaxLength = 30
        Me.TxtRefoutdoc.Name = "TxtRefoutdoc"
        Me.TxtRefoutdoc.Size = New System.Drawing.Size(192, 20)
        Me.TxtRefoutdoc.TabIndex = 52
        '
        'LbRefoutdoc
        '
        Me.LbRefoutdoc.AutoSize = True
        Me.LbRefoutdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefoutdoc.Location = New System.Drawing.Point(381, 454)
        Me.LbRefoutdoc.Name = "LbRefoutdoc"
        Me.LbRefoutdoc.Size = New System.Drawing.Size(85, 13)
        Me.LbRefoutdoc.TabIndex = 682
        Me.LbRefoutdoc.Text = "เอกสารเบิกล่าสุด"
        '
        'TxtRefindoc
        '
        Me.TxtRefindoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefindoc.Location = New System.Drawing.Point(124, 451)
        Me.TxtRefindoc.MaxLength = 30
        Me.TxtRefindoc.Name = "TxtRefindoc"
        Me.TxtRefindoc.Size = New System.Drawing.Size(168, 20)
        Me.TxtRefindoc.TabIndex = 51
        '
        'LbRefindoc
        '
        Me.LbRefindoc.AutoSize = True
        Me.LbRefindoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefindoc.Location = New System.Drawing.Point(8, 454)
        Me.LbRefindoc.Name = "LbRefindoc"
        Me.LbRefindoc.Size = New System.Drawing.Size(79, 13)
        Me.LbRefindoc.TabIndex = 680
        Me.LbRefindoc.Text = "เอกสารรับล่าสุด"
        '
        'TxtDateline
        '
        Me.TxtDateline.EditValue = New Date(2019, 9, 2, 15, 15, 42, 793)
        Me.TxtDateline.Location = New System.Drawing.Point(773, 452)
        Me.TxtDateline.Name = "TxtDateline"
        Me.TxtDateline.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDateline.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDateline.Size = New System.Drawing.Size(215, 20)
        Me.TxtDateline.TabIndex = 53
        '
        'LbDateline
        '
        Me.LbDateline.AutoSize = True
        Me.LbDateline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDateline.Location = New System.Drawing.Point(686, 455)
        Me.LbDateline.Name = "LbDateline"
        Me.LbDateline.Size = New System.Drawing.Size(74, 13)
        Me.LbDateline.TabIndex = 678
        Me.LbDateline.Text = "วันที่ครบส่งคืน"
        '
        'LbVehicle_occupantnationality
        '
        Me.LbVehicle_occupantnationality.AutoSize = True
        Me.LbVehicle_occupantnationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupantnationality.Location = New System.Drawing.Point(684, 351)
        Me.LbVehicle_occupantnationality.Name = "LbVehicle_occupantnationality"
        Me.LbVehicle_occupantnationality.Size = New System.Drawing.Size(41, 13)
        Me.LbVehicle_occupantnationality.TabIndex = 676
        Me.LbVehicle_occupantnationality.Text = "สัญชาติ"
        '
        'TxtVehicle_occupantnationality
        '
        Me.TxtVehicle_occupantnationality.Location = New System.Drawing.Point(773, 348)
        Me.TxtVehicle_occupantnationality.MaxLength = 200
        Me.TxtVehicle_occupantnationality.Name = "TxtVehicle_occupantnationality"
        Me.TxtVehicle_occupantnationality.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_occupantnationality.TabIndex = 42
        '
        'LbVehicle_occupanttitle
        '
        Me.LbVehicle_occupanttitle.AutoSize = True
        Me.LbVehicle_occupanttitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupanttitle.Location = New System.Drawing.Point(378, 324)
        Me.LbVehicle_occupanttitle.Name = "LbVehicle_occupanttitle"
        Me.LbVehicle_occupanttitle.Size = New System.Drawing.Size(65, 13)
        Me.LbVehicle_occupanttitle.TabIndex = 672
        Me.LbVehicle_occupanttitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtVehicle_occupanttitle
        '
        Me.TxtVehicle_occupanttitle.Location = New System.Drawing.Point(485, 321)
        Me.TxtVehicle_occupanttitle.MaxLength = 30
        Me.TxtVehicle_occupanttitle.Name = "TxtVehicle_occupanttitle"
        Me.TxtVehicle_occupanttitle.Size = New System.Drawing.Size(158, 20)
        Me.TxtVehicle_occupanttitle.TabIndex = 38
        '
        'LbVehicle_nationality
        '
        Me.LbVehicle_nationality.AutoSize = True
        Me.LbVehicle_nationality.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_nationality.Location = New System.Drawing.Point(685, 273)
        Me.LbVehicle_nationality.Name = "LbVehicle_nationality"
        Me.LbVehicle_nationality.Size = New System.Drawing.Size(41, 13)
        Me.LbVehicle_nationality.TabIndex = 670
        Me.LbVehicle_nationality.Text = "สัญชาติ"
        '
        'TxtVehicle_nationality
        '
        Me.TxtVehicle_nationality.Location = New System.Drawing.Point(773, 270)
        Me.TxtVehicle_nationality.MaxLength = 200
        Me.TxtVehicle_nationality.Name = "TxtVehicle_nationality"
        Me.TxtVehicle_nationality.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_nationality.TabIndex = 33
        '
        'TxtVehicle_ownercode
        '
        Me.TxtVehicle_ownercode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVehicle_ownercode.Location = New System.Drawing.Point(125, 243)
        Me.TxtVehicle_ownercode.MaxLength = 30
        Me.TxtVehicle_ownercode.Name = "TxtVehicle_ownercode"
        Me.TxtVehicle_ownercode.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_ownercode.TabIndex = 28
        '
        'LbVehicle_ownercode
        '
        Me.LbVehicle_ownercode.AutoSize = True
        Me.LbVehicle_ownercode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_ownercode.Location = New System.Drawing.Point(7, 246)
        Me.LbVehicle_ownercode.Name = "LbVehicle_ownercode"
        Me.LbVehicle_ownercode.Size = New System.Drawing.Size(91, 13)
        Me.LbVehicle_ownercode.TabIndex = 668
        Me.LbVehicle_ownercode.Text = "รหัสผู้ถือกรรมสิทธิ์"
        '
        'BtnVehicle_ownercode
        '
        Me.BtnVehicle_ownercode.Image = CType(resources.GetObject("BtnVehicle_ownercode.Image"), System.Drawing.Image)
        Me.BtnVehicle_ownercode.Location = New System.Drawing.Point(299, 241)
        Me.BtnVehicle_ownercode.Name = "BtnVehicle_ownercode"
        Me.BtnVehicle_ownercode.Size = New System.Drawing.Size(27, 23)
        Me.BtnVehicle_ownercode.TabIndex = 667
        Me.BtnVehicle_ownercode.TabStop = False
        Me.BtnVehicle_ownercode.UseVisualStyleBackColor = True
        '
        'TxtVehicle_regdate
        '
        Me.TxtVehicle_regdate.EditValue = New Date(2019, 9, 2, 15, 15, 42, 793)
        Me.TxtVehicle_regdate.Location = New System.Drawing.Point(773, 218)
        Me.TxtVehicle_regdate.Name = "TxtVehicle_regdate"
        Me.TxtVehicle_regdate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVehicle_regdate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtVehicle_regdate.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_regdate.TabIndex = 27
        '
        'LbVehicle_regdate
        '
        Me.LbVehicle_regdate.AutoSize = True
        Me.LbVehicle_regdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_regdate.Location = New System.Drawing.Point(686, 219)
        Me.LbVehicle_regdate.Name = "LbVehicle_regdate"
        Me.LbVehicle_regdate.Size = New System.Drawing.Size(78, 13)
        Me.LbVehicle_regdate.TabIndex = 665
        Me.LbVehicle_regdate.Text = "วันที่ครอบครอง"
        '
        'TxtVehicle_occupantbirthday
        '
        Me.TxtVehicle_occupantbirthday.Location = New System.Drawing.Point(486, 347)
        Me.TxtVehicle_occupantbirthday.Mask = "00/00/0000"
        Me.TxtVehicle_occupantbirthday.Name = "TxtVehicle_occupantbirthday"
        Me.TxtVehicle_occupantbirthday.Size = New System.Drawing.Size(157, 20)
        Me.TxtVehicle_occupantbirthday.TabIndex = 41
        Me.TxtVehicle_occupantbirthday.ValidatingType = GetType(Date)
        '
        'LbVehicle_occupantbirthday
        '
        Me.LbVehicle_occupantbirthday.AutoSize = True
        Me.LbVehicle_occupantbirthday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupantbirthday.Location = New System.Drawing.Point(379, 350)
        Me.LbVehicle_occupantbirthday.Name = "LbVehicle_occupantbirthday"
        Me.LbVehicle_occupantbirthday.Size = New System.Drawing.Size(40, 13)
        Me.LbVehicle_occupantbirthday.TabIndex = 663
        Me.LbVehicle_occupantbirthday.Text = "วันเกิด"
        '
        'LbVehicle_occupantreg
        '
        Me.LbVehicle_occupantreg.AutoSize = True
        Me.LbVehicle_occupantreg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupantreg.Location = New System.Drawing.Point(8, 350)
        Me.LbVehicle_occupantreg.Name = "LbVehicle_occupantreg"
        Me.LbVehicle_occupantreg.Size = New System.Drawing.Size(96, 13)
        Me.LbVehicle_occupantreg.TabIndex = 662
        Me.LbVehicle_occupantreg.Text = "เลขที่บัตรประชาชน"
        '
        'TxtVehicle_occupantreg
        '
        Me.TxtVehicle_occupantreg.Location = New System.Drawing.Point(125, 347)
        Me.TxtVehicle_occupantreg.MaxLength = 30
        Me.TxtVehicle_occupantreg.Name = "TxtVehicle_occupantreg"
        Me.TxtVehicle_occupantreg.Size = New System.Drawing.Size(201, 20)
        Me.TxtVehicle_occupantreg.TabIndex = 40
        '
        'LbVehicle_occupanttel
        '
        Me.LbVehicle_occupanttel.AutoSize = True
        Me.LbVehicle_occupanttel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupanttel.Location = New System.Drawing.Point(685, 377)
        Me.LbVehicle_occupanttel.Name = "LbVehicle_occupanttel"
        Me.LbVehicle_occupanttel.Size = New System.Drawing.Size(72, 13)
        Me.LbVehicle_occupanttel.TabIndex = 661
        Me.LbVehicle_occupanttel.Text = "เบอร์โทรศัพท์"
        '
        'TxtVehicle_occupanttel
        '
        Me.TxtVehicle_occupanttel.Location = New System.Drawing.Point(773, 374)
        Me.TxtVehicle_occupanttel.MaxLength = 200
        Me.TxtVehicle_occupanttel.Name = "TxtVehicle_occupanttel"
        Me.TxtVehicle_occupanttel.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_occupanttel.TabIndex = 45
        '
        'BtnCopyOwn
        '
        Me.BtnCopyOwn.Image = CType(resources.GetObject("BtnCopyOwn.Image"), System.Drawing.Image)
        Me.BtnCopyOwn.Location = New System.Drawing.Point(299, 319)
        Me.BtnCopyOwn.Name = "BtnCopyOwn"
        Me.BtnCopyOwn.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopyOwn.TabIndex = 657
        Me.BtnCopyOwn.TabStop = False
        Me.BtnCopyOwn.UseVisualStyleBackColor = True
        '
        'TxtVehicle_occupantaddr2
        '
        Me.TxtVehicle_occupantaddr2.Location = New System.Drawing.Point(382, 373)
        Me.TxtVehicle_occupantaddr2.MaxLength = 200
        Me.TxtVehicle_occupantaddr2.Name = "TxtVehicle_occupantaddr2"
        Me.TxtVehicle_occupantaddr2.Size = New System.Drawing.Size(261, 20)
        Me.TxtVehicle_occupantaddr2.TabIndex = 44
        '
        'TxtVehicle_occupantaddr1
        '
        Me.TxtVehicle_occupantaddr1.Location = New System.Drawing.Point(125, 373)
        Me.TxtVehicle_occupantaddr1.MaxLength = 200
        Me.TxtVehicle_occupantaddr1.Name = "TxtVehicle_occupantaddr1"
        Me.TxtVehicle_occupantaddr1.Size = New System.Drawing.Size(251, 20)
        Me.TxtVehicle_occupantaddr1.TabIndex = 43
        '
        'LbVehicle_occupantaddr1
        '
        Me.LbVehicle_occupantaddr1.AutoSize = True
        Me.LbVehicle_occupantaddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupantaddr1.Location = New System.Drawing.Point(8, 376)
        Me.LbVehicle_occupantaddr1.Name = "LbVehicle_occupantaddr1"
        Me.LbVehicle_occupantaddr1.Size = New System.Drawing.Size(27, 13)
        Me.LbVehicle_occupantaddr1.TabIndex = 656
        Me.LbVehicle_occupantaddr1.Text = "ที่อยู่"
        '
        'TxtVehicle_birthday
        '
        Me.TxtVehicle_birthday.Location = New System.Drawing.Point(486, 269)
        Me.TxtVehicle_birthday.Mask = "00/00/0000"
        Me.TxtVehicle_birthday.Name = "TxtVehicle_birthday"
        Me.TxtVehicle_birthday.Size = New System.Drawing.Size(157, 20)
        Me.TxtVehicle_birthday.TabIndex = 32
        Me.TxtVehicle_birthday.ValidatingType = GetType(Date)
        '
        'LbVehicle_birthday
        '
        Me.LbVehicle_birthday.AutoSize = True
        Me.LbVehicle_birthday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_birthday.Location = New System.Drawing.Point(379, 272)
        Me.LbVehicle_birthday.Name = "LbVehicle_birthday"
        Me.LbVehicle_birthday.Size = New System.Drawing.Size(40, 13)
        Me.LbVehicle_birthday.TabIndex = 650
        Me.LbVehicle_birthday.Text = "วันเกิด"
        '
        'LbVehicle_ownerreg
        '
        Me.LbVehicle_ownerreg.AutoSize = True
        Me.LbVehicle_ownerreg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_ownerreg.Location = New System.Drawing.Point(7, 272)
        Me.LbVehicle_ownerreg.Name = "LbVehicle_ownerreg"
        Me.LbVehicle_ownerreg.Size = New System.Drawing.Size(96, 13)
        Me.LbVehicle_ownerreg.TabIndex = 647
        Me.LbVehicle_ownerreg.Text = "เลขที่บัตรประชาชน"
        '
        'TxtVehicle_ownerreg
        '
        Me.TxtVehicle_ownerreg.Location = New System.Drawing.Point(125, 269)
        Me.TxtVehicle_ownerreg.MaxLength = 30
        Me.TxtVehicle_ownerreg.Name = "TxtVehicle_ownerreg"
        Me.TxtVehicle_ownerreg.Size = New System.Drawing.Size(201, 20)
        Me.TxtVehicle_ownerreg.TabIndex = 31
        '
        'LbVehicle_tel
        '
        Me.LbVehicle_tel.AutoSize = True
        Me.LbVehicle_tel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_tel.Location = New System.Drawing.Point(686, 299)
        Me.LbVehicle_tel.Name = "LbVehicle_tel"
        Me.LbVehicle_tel.Size = New System.Drawing.Size(72, 13)
        Me.LbVehicle_tel.TabIndex = 646
        Me.LbVehicle_tel.Text = "เบอร์โทรศัพท์"
        '
        'TxtVehicle_tel
        '
        Me.TxtVehicle_tel.Location = New System.Drawing.Point(773, 296)
        Me.TxtVehicle_tel.MaxLength = 200
        Me.TxtVehicle_tel.Name = "TxtVehicle_tel"
        Me.TxtVehicle_tel.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_tel.TabIndex = 36
        '
        'TxtVehicle_addr2
        '
        Me.TxtVehicle_addr2.Location = New System.Drawing.Point(382, 295)
        Me.TxtVehicle_addr2.MaxLength = 200
        Me.TxtVehicle_addr2.Name = "TxtVehicle_addr2"
        Me.TxtVehicle_addr2.Size = New System.Drawing.Size(261, 20)
        Me.TxtVehicle_addr2.TabIndex = 35
        '
        'TxtVehicle_addr1
        '
        Me.TxtVehicle_addr1.Location = New System.Drawing.Point(125, 295)
        Me.TxtVehicle_addr1.MaxLength = 200
        Me.TxtVehicle_addr1.Name = "TxtVehicle_addr1"
        Me.TxtVehicle_addr1.Size = New System.Drawing.Size(251, 20)
        Me.TxtVehicle_addr1.TabIndex = 34
        '
        'LbVehicle_addr1
        '
        Me.LbVehicle_addr1.AutoSize = True
        Me.LbVehicle_addr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_addr1.Location = New System.Drawing.Point(8, 298)
        Me.LbVehicle_addr1.Name = "LbVehicle_addr1"
        Me.LbVehicle_addr1.Size = New System.Drawing.Size(27, 13)
        Me.LbVehicle_addr1.TabIndex = 643
        Me.LbVehicle_addr1.Text = "ที่อยู่"
        '
        'TxtVehicle_ownername
        '
        Me.TxtVehicle_ownername.Location = New System.Drawing.Point(773, 243)
        Me.TxtVehicle_ownername.MaxLength = 200
        Me.TxtVehicle_ownername.Name = "TxtVehicle_ownername"
        Me.TxtVehicle_ownername.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_ownername.TabIndex = 30
        '
        'LbVehicle_ownername
        '
        Me.LbVehicle_ownername.AutoSize = True
        Me.LbVehicle_ownername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_ownername.Location = New System.Drawing.Point(686, 247)
        Me.LbVehicle_ownername.Name = "LbVehicle_ownername"
        Me.LbVehicle_ownername.Size = New System.Drawing.Size(20, 13)
        Me.LbVehicle_ownername.TabIndex = 642
        Me.LbVehicle_ownername.Text = "ชื่อ"
        '
        'LbVehicle_ownertitle
        '
        Me.LbVehicle_ownertitle.AutoSize = True
        Me.LbVehicle_ownertitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_ownertitle.Location = New System.Drawing.Point(379, 246)
        Me.LbVehicle_ownertitle.Name = "LbVehicle_ownertitle"
        Me.LbVehicle_ownertitle.Size = New System.Drawing.Size(65, 13)
        Me.LbVehicle_ownertitle.TabIndex = 638
        Me.LbVehicle_ownertitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtVehicle_ownertitle
        '
        Me.TxtVehicle_ownertitle.Location = New System.Drawing.Point(486, 243)
        Me.TxtVehicle_ownertitle.MaxLength = 30
        Me.TxtVehicle_ownertitle.Name = "TxtVehicle_ownertitle"
        Me.TxtVehicle_ownertitle.Size = New System.Drawing.Size(157, 20)
        Me.TxtVehicle_ownertitle.TabIndex = 29
        '
        'TxtVehicle_occupant
        '
        Me.TxtVehicle_occupant.Location = New System.Drawing.Point(773, 322)
        Me.TxtVehicle_occupant.MaxLength = 200
        Me.TxtVehicle_occupant.Name = "TxtVehicle_occupant"
        Me.TxtVehicle_occupant.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_occupant.TabIndex = 39
        '
        'LbVehicle_occupant
        '
        Me.LbVehicle_occupant.AutoSize = True
        Me.LbVehicle_occupant.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupant.Location = New System.Drawing.Point(685, 325)
        Me.LbVehicle_occupant.Name = "LbVehicle_occupant"
        Me.LbVehicle_occupant.Size = New System.Drawing.Size(20, 13)
        Me.LbVehicle_occupant.TabIndex = 637
        Me.LbVehicle_occupant.Text = "ชื่อ"
        '
        'TxtVehicle_occupantcode
        '
        Me.TxtVehicle_occupantcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVehicle_occupantcode.Location = New System.Drawing.Point(125, 321)
        Me.TxtVehicle_occupantcode.MaxLength = 30
        Me.TxtVehicle_occupantcode.Name = "TxtVehicle_occupantcode"
        Me.TxtVehicle_occupantcode.Size = New System.Drawing.Size(134, 20)
        Me.TxtVehicle_occupantcode.TabIndex = 37
        '
        'LbVehicle_occupantcode
        '
        Me.LbVehicle_occupantcode.AutoSize = True
        Me.LbVehicle_occupantcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_occupantcode.Location = New System.Drawing.Point(7, 324)
        Me.LbVehicle_occupantcode.Name = "LbVehicle_occupantcode"
        Me.LbVehicle_occupantcode.Size = New System.Drawing.Size(96, 13)
        Me.LbVehicle_occupantcode.TabIndex = 636
        Me.LbVehicle_occupantcode.Text = "รหัสผู้ครอบครองรถ"
        '
        'BtnVehicle_occupantcode
        '
        Me.BtnVehicle_occupantcode.Image = CType(resources.GetObject("BtnVehicle_occupantcode.Image"), System.Drawing.Image)
        Me.BtnVehicle_occupantcode.Location = New System.Drawing.Point(265, 319)
        Me.BtnVehicle_occupantcode.Name = "BtnVehicle_occupantcode"
        Me.BtnVehicle_occupantcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnVehicle_occupantcode.TabIndex = 635
        Me.BtnVehicle_occupantcode.TabStop = False
        Me.BtnVehicle_occupantcode.UseVisualStyleBackColor = True
        '
        'LbVehicle_gassatatus
        '
        Me.LbVehicle_gassatatus.AutoSize = True
        Me.LbVehicle_gassatatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_gassatatus.Location = New System.Drawing.Point(686, 168)
        Me.LbVehicle_gassatatus.Name = "LbVehicle_gassatatus"
        Me.LbVehicle_gassatatus.Size = New System.Drawing.Size(72, 13)
        Me.LbVehicle_gassatatus.TabIndex = 629
        Me.LbVehicle_gassatatus.Text = "การติดตั้งแก๊ส"
        '
        'ComboVehicle_gasstatus
        '
        Me.ComboVehicle_gasstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_gasstatus.FormattingEnabled = True
        Me.ComboVehicle_gasstatus.Items.AddRange(New Object() {"N = NO", "L = LPG", "G =NGV"})
        Me.ComboVehicle_gasstatus.Location = New System.Drawing.Point(773, 165)
        Me.ComboVehicle_gasstatus.Name = "ComboVehicle_gasstatus"
        Me.ComboVehicle_gasstatus.Size = New System.Drawing.Size(215, 21)
        Me.ComboVehicle_gasstatus.TabIndex = 20
        '
        'LbVehicle_break
        '
        Me.LbVehicle_break.AutoSize = True
        Me.LbVehicle_break.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_break.Location = New System.Drawing.Point(379, 167)
        Me.LbVehicle_break.Name = "LbVehicle_break"
        Me.LbVehicle_break.Size = New System.Drawing.Size(57, 13)
        Me.LbVehicle_break.TabIndex = 627
        Me.LbVehicle_break.Text = "ระบบเบรค"
        '
        'TxtVehicle_break
        '
        Me.TxtVehicle_break.Location = New System.Drawing.Point(486, 164)
        Me.TxtVehicle_break.MaxLength = 200
        Me.TxtVehicle_break.Name = "TxtVehicle_break"
        Me.TxtVehicle_break.Size = New System.Drawing.Size(157, 20)
        Me.TxtVehicle_break.TabIndex = 19
        '
        'TxtVehicle_fueltank
        '
        Me.TxtVehicle_fueltank.Location = New System.Drawing.Point(773, 114)
        Me.TxtVehicle_fueltank.Name = "TxtVehicle_fueltank"
        Me.TxtVehicle_fueltank.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVehicle_fueltank.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtVehicle_fueltank.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtVehicle_fueltank.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVehicle_fueltank.Properties.EditFormat.FormatString = "n2"
        Me.TxtVehicle_fueltank.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVehicle_fueltank.Properties.NullText = "0.00"
        Me.TxtVehicle_fueltank.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_fueltank.TabIndex = 14
        '
        'LbVehicle_fueltank
        '
        Me.LbVehicle_fueltank.AutoSize = True
        Me.LbVehicle_fueltank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_fueltank.Location = New System.Drawing.Point(686, 116)
        Me.LbVehicle_fueltank.Name = "LbVehicle_fueltank"
        Me.LbVehicle_fueltank.Size = New System.Drawing.Size(78, 13)
        Me.LbVehicle_fueltank.TabIndex = 625
        Me.LbVehicle_fueltank.Text = "ความจุถังน้ำมัน"
        Me.LbVehicle_fueltank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbVehicle_oiluse
        '
        Me.LbVehicle_oiluse.AutoSize = True
        Me.LbVehicle_oiluse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_oiluse.Location = New System.Drawing.Point(7, 167)
        Me.LbVehicle_oiluse.Name = "LbVehicle_oiluse"
        Me.LbVehicle_oiluse.Size = New System.Drawing.Size(100, 13)
        Me.LbVehicle_oiluse.TabIndex = 623
        Me.LbVehicle_oiluse.Text = "เชื้อเพลิงที่ใช้งานได้"
        '
        'TxtVehicle_oiluse
        '
        Me.TxtVehicle_oiluse.Location = New System.Drawing.Point(125, 164)
        Me.TxtVehicle_oiluse.MaxLength = 200
        Me.TxtVehicle_oiluse.Name = "TxtVehicle_oiluse"
        Me.TxtVehicle_oiluse.Size = New System.Drawing.Size(201, 20)
        Me.TxtVehicle_oiluse.TabIndex = 18
        '
        'LbVehicle_bookno
        '
        Me.LbVehicle_bookno.AutoSize = True
        Me.LbVehicle_bookno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_bookno.Location = New System.Drawing.Point(7, 36)
        Me.LbVehicle_bookno.Name = "LbVehicle_bookno"
        Me.LbVehicle_bookno.Size = New System.Drawing.Size(101, 13)
        Me.LbVehicle_bookno.TabIndex = 621
        Me.LbVehicle_bookno.Text = "เลขที่เล่มทะเบียนรถ"
        '
        'TxtVehicle_bookno
        '
        Me.TxtVehicle_bookno.Location = New System.Drawing.Point(125, 34)
        Me.TxtVehicle_bookno.MaxLength = 80
        Me.TxtVehicle_bookno.Name = "TxtVehicle_bookno"
        Me.TxtVehicle_bookno.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_bookno.TabIndex = 3
        '
        'LbVehicle_oiltype
        '
        Me.LbVehicle_oiltype.AutoSize = True
        Me.LbVehicle_oiltype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_oiltype.Location = New System.Drawing.Point(686, 142)
        Me.LbVehicle_oiltype.Name = "LbVehicle_oiltype"
        Me.LbVehicle_oiltype.Size = New System.Drawing.Size(78, 13)
        Me.LbVehicle_oiltype.TabIndex = 619
        Me.LbVehicle_oiltype.Text = "ระบบจ่ายน้ำมัน"
        '
        'TxtVehicle_oiltype
        '
        Me.TxtVehicle_oiltype.Location = New System.Drawing.Point(773, 139)
        Me.TxtVehicle_oiltype.MaxLength = 200
        Me.TxtVehicle_oiltype.Name = "TxtVehicle_oiltype"
        Me.TxtVehicle_oiltype.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_oiltype.TabIndex = 17
        '
        'LbVehicle_drive
        '
        Me.LbVehicle_drive.AutoSize = True
        Me.LbVehicle_drive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_drive.Location = New System.Drawing.Point(379, 141)
        Me.LbVehicle_drive.Name = "LbVehicle_drive"
        Me.LbVehicle_drive.Size = New System.Drawing.Size(77, 13)
        Me.LbVehicle_drive.TabIndex = 617
        Me.LbVehicle_drive.Text = "ระบบขับเคลื่อน"
        '
        'TxtVehicle_drive
        '
        Me.TxtVehicle_drive.Location = New System.Drawing.Point(486, 138)
        Me.TxtVehicle_drive.MaxLength = 200
        Me.TxtVehicle_drive.Name = "TxtVehicle_drive"
        Me.TxtVehicle_drive.Size = New System.Drawing.Size(157, 20)
        Me.TxtVehicle_drive.TabIndex = 16
        '
        'LbVehicle_machinedetail
        '
        Me.LbVehicle_machinedetail.AutoSize = True
        Me.LbVehicle_machinedetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_machinedetail.Location = New System.Drawing.Point(7, 141)
        Me.LbVehicle_machinedetail.Name = "LbVehicle_machinedetail"
        Me.LbVehicle_machinedetail.Size = New System.Drawing.Size(112, 13)
        Me.LbVehicle_machinedetail.TabIndex = 615
        Me.LbVehicle_machinedetail.Text = "รายละเอียดเครื่องยนต์"
        '
        'TxtVehicle_machinedetail
        '
        Me.TxtVehicle_machinedetail.Location = New System.Drawing.Point(125, 138)
        Me.TxtVehicle_machinedetail.MaxLength = 200
        Me.TxtVehicle_machinedetail.Name = "TxtVehicle_machinedetail"
        Me.TxtVehicle_machinedetail.Size = New System.Drawing.Size(201, 20)
        Me.TxtVehicle_machinedetail.TabIndex = 15
        '
        'LbVehicle_gear
        '
        Me.LbVehicle_gear.AutoSize = True
        Me.LbVehicle_gear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_gear.Location = New System.Drawing.Point(379, 116)
        Me.LbVehicle_gear.Name = "LbVehicle_gear"
        Me.LbVehicle_gear.Size = New System.Drawing.Size(57, 13)
        Me.LbVehicle_gear.TabIndex = 613
        Me.LbVehicle_gear.Text = "ระบบเกียร์"
        '
        'ComboVehicle_gear
        '
        Me.ComboVehicle_gear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_gear.FormattingEnabled = True
        Me.ComboVehicle_gear.Items.AddRange(New Object() {"M = ธรรมดา", "A = Automatic"})
        Me.ComboVehicle_gear.Location = New System.Drawing.Point(486, 112)
        Me.ComboVehicle_gear.Name = "ComboVehicle_gear"
        Me.ComboVehicle_gear.Size = New System.Drawing.Size(157, 21)
        Me.ComboVehicle_gear.TabIndex = 13
        '
        'TxtVehicle_size
        '
        Me.TxtVehicle_size.Location = New System.Drawing.Point(125, 112)
        Me.TxtVehicle_size.Name = "TxtVehicle_size"
        Me.TxtVehicle_size.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVehicle_size.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtVehicle_size.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtVehicle_size.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVehicle_size.Properties.EditFormat.FormatString = "n2"
        Me.TxtVehicle_size.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVehicle_size.Properties.NullText = "0.00"
        Me.TxtVehicle_size.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_size.TabIndex = 12
        '
        'LbVehicle_size
        '
        Me.LbVehicle_size.AutoSize = True
        Me.LbVehicle_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_size.Location = New System.Drawing.Point(7, 115)
        Me.LbVehicle_size.Name = "LbVehicle_size"
        Me.LbVehicle_size.Size = New System.Drawing.Size(84, 13)
        Me.LbVehicle_size.TabIndex = 611
        Me.LbVehicle_size.Text = "ขนาดเครื่องยนต์"
        Me.LbVehicle_size.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboVehicle_insuremonth
        '
        Me.ComboVehicle_insuremonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_insuremonth.FormattingEnabled = True
        Me.ComboVehicle_insuremonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboVehicle_insuremonth.Location = New System.Drawing.Point(573, 216)
        Me.ComboVehicle_insuremonth.Name = "ComboVehicle_insuremonth"
        Me.ComboVehicle_insuremonth.Size = New System.Drawing.Size(103, 21)
        Me.ComboVehicle_insuremonth.TabIndex = 26
        '
        'ComboVehicle_expmonth
        '
        Me.ComboVehicle_expmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_expmonth.FormattingEnabled = True
        Me.ComboVehicle_expmonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboVehicle_expmonth.Location = New System.Drawing.Point(225, 216)
        Me.ComboVehicle_expmonth.Name = "ComboVehicle_expmonth"
        Me.ComboVehicle_expmonth.Size = New System.Drawing.Size(101, 21)
        Me.ComboVehicle_expmonth.TabIndex = 24
        '
        'ComboVehicle_insureday
        '
        Me.ComboVehicle_insureday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_insureday.FormattingEnabled = True
        Me.ComboVehicle_insureday.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboVehicle_insureday.Location = New System.Drawing.Point(486, 216)
        Me.ComboVehicle_insureday.Name = "ComboVehicle_insureday"
        Me.ComboVehicle_insureday.Size = New System.Drawing.Size(43, 21)
        Me.ComboVehicle_insureday.TabIndex = 25
        '
        'ComboVehicle_expday
        '
        Me.ComboVehicle_expday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_expday.FormattingEnabled = True
        Me.ComboVehicle_expday.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.ComboVehicle_expday.Location = New System.Drawing.Point(125, 216)
        Me.ComboVehicle_expday.Name = "ComboVehicle_expday"
        Me.ComboVehicle_expday.Size = New System.Drawing.Size(55, 21)
        Me.ComboVehicle_expday.TabIndex = 23
        '
        'LbVehicle_insuremonth
        '
        Me.LbVehicle_insuremonth.AutoSize = True
        Me.LbVehicle_insuremonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_insuremonth.Location = New System.Drawing.Point(535, 220)
        Me.LbVehicle_insuremonth.Name = "LbVehicle_insuremonth"
        Me.LbVehicle_insuremonth.Size = New System.Drawing.Size(33, 13)
        Me.LbVehicle_insuremonth.TabIndex = 601
        Me.LbVehicle_insuremonth.Text = "เดือน"
        '
        'LbVehicle_insureday
        '
        Me.LbVehicle_insureday.AutoSize = True
        Me.LbVehicle_insureday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_insureday.Location = New System.Drawing.Point(379, 220)
        Me.LbVehicle_insureday.Name = "LbVehicle_insureday"
        Me.LbVehicle_insureday.Size = New System.Drawing.Size(94, 13)
        Me.LbVehicle_insureday.TabIndex = 599
        Me.LbVehicle_insureday.Text = "วันที่ครบต่อประกัน"
        '
        'LbVehicle_expmonth
        '
        Me.LbVehicle_expmonth.AutoSize = True
        Me.LbVehicle_expmonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_expmonth.Location = New System.Drawing.Point(186, 219)
        Me.LbVehicle_expmonth.Name = "LbVehicle_expmonth"
        Me.LbVehicle_expmonth.Size = New System.Drawing.Size(33, 13)
        Me.LbVehicle_expmonth.TabIndex = 597
        Me.LbVehicle_expmonth.Text = "เดือน"
        '
        'LbVehicle_expday
        '
        Me.LbVehicle_expday.AutoSize = True
        Me.LbVehicle_expday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_expday.Location = New System.Drawing.Point(7, 220)
        Me.LbVehicle_expday.Name = "LbVehicle_expday"
        Me.LbVehicle_expday.Size = New System.Drawing.Size(81, 13)
        Me.LbVehicle_expday.TabIndex = 595
        Me.LbVehicle_expday.Text = "วันที่ครบต่อภาษี"
        '
        'TxtVehicle_province
        '
        Me.TxtVehicle_province.Location = New System.Drawing.Point(485, 190)
        Me.TxtVehicle_province.MaxLength = 100
        Me.TxtVehicle_province.Name = "TxtVehicle_province"
        Me.TxtVehicle_province.Size = New System.Drawing.Size(158, 20)
        Me.TxtVehicle_province.TabIndex = 22
        '
        'LbVehicle_province
        '
        Me.LbVehicle_province.AutoSize = True
        Me.LbVehicle_province.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_province.Location = New System.Drawing.Point(381, 193)
        Me.LbVehicle_province.Name = "LbVehicle_province"
        Me.LbVehicle_province.Size = New System.Drawing.Size(97, 13)
        Me.LbVehicle_province.TabIndex = 593
        Me.LbVehicle_province.Text = "จังหวัดที่จดทะเบียน"
        '
        'LbVehicle_regno
        '
        Me.LbVehicle_regno.AutoSize = True
        Me.LbVehicle_regno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_regno.Location = New System.Drawing.Point(381, 12)
        Me.LbVehicle_regno.Name = "LbVehicle_regno"
        Me.LbVehicle_regno.Size = New System.Drawing.Size(63, 13)
        Me.LbVehicle_regno.TabIndex = 591
        Me.LbVehicle_regno.Text = "เลขทะเบียน"
        '
        'TxtVehicle_regno
        '
        Me.TxtVehicle_regno.Location = New System.Drawing.Point(485, 8)
        Me.TxtVehicle_regno.MaxLength = 80
        Me.TxtVehicle_regno.Name = "TxtVehicle_regno"
        Me.TxtVehicle_regno.Size = New System.Drawing.Size(191, 20)
        Me.TxtVehicle_regno.TabIndex = 1
        '
        'TxtVehicle_regis
        '
        Me.TxtVehicle_regis.EditValue = New Date(2019, 9, 2, 15, 20, 41, 792)
        Me.TxtVehicle_regis.Location = New System.Drawing.Point(125, 190)
        Me.TxtVehicle_regis.Name = "TxtVehicle_regis"
        Me.TxtVehicle_regis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVehicle_regis.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtVehicle_regis.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_regis.TabIndex = 21
        '
        'LbVehicle_regis
        '
        Me.LbVehicle_regis.AutoSize = True
        Me.LbVehicle_regis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_regis.Location = New System.Drawing.Point(7, 193)
        Me.LbVehicle_regis.Name = "LbVehicle_regis"
        Me.LbVehicle_regis.Size = New System.Drawing.Size(80, 13)
        Me.LbVehicle_regis.TabIndex = 588
        Me.LbVehicle_regis.Text = "วันที่จดทะเบียน"
        '
        'TxtVehicle_tankno
        '
        Me.TxtVehicle_tankno.Location = New System.Drawing.Point(773, 88)
        Me.TxtVehicle_tankno.MaxLength = 30
        Me.TxtVehicle_tankno.Name = "TxtVehicle_tankno"
        Me.TxtVehicle_tankno.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_tankno.TabIndex = 11
        '
        'LbVehicle_tankno
        '
        Me.LbVehicle_tankno.AutoSize = True
        Me.LbVehicle_tankno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_tankno.Location = New System.Drawing.Point(686, 90)
        Me.LbVehicle_tankno.Name = "LbVehicle_tankno"
        Me.LbVehicle_tankno.Size = New System.Drawing.Size(50, 13)
        Me.LbVehicle_tankno.TabIndex = 586
        Me.LbVehicle_tankno.Text = "เลขตัวรถ"
        '
        'TxtVehicle_modelyear
        '
        Me.TxtVehicle_modelyear.Location = New System.Drawing.Point(486, 86)
        Me.TxtVehicle_modelyear.Name = "TxtVehicle_modelyear"
        Me.TxtVehicle_modelyear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVehicle_modelyear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtVehicle_modelyear.Properties.DisplayFormat.FormatString = "n0"
        Me.TxtVehicle_modelyear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVehicle_modelyear.Properties.EditFormat.FormatString = "n0"
        Me.TxtVehicle_modelyear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVehicle_modelyear.Properties.Mask.EditMask = "n0"
        Me.TxtVehicle_modelyear.Properties.NullText = "0"
        Me.TxtVehicle_modelyear.Size = New System.Drawing.Size(157, 20)
        Me.TxtVehicle_modelyear.TabIndex = 10
        '
        'BtnSeekArcard
        '
        Me.BtnSeekArcard.Image = CType(resources.GetObject("BtnSeekArcard.Image"), System.Drawing.Image)
        Me.BtnSeekArcard.Location = New System.Drawing.Point(649, 397)
        Me.BtnSeekArcard.Name = "BtnSeekArcard"
        Me.BtnSeekArcard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcard.TabIndex = 583
        Me.BtnSeekArcard.TabStop = False
        Me.BtnSeekArcard.UseVisualStyleBackColor = True
        '
        'LbLocationdes
        '
        Me.LbLocationdes.AutoSize = True
        Me.LbLocationdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLocationdes.Location = New System.Drawing.Point(381, 427)
        Me.LbLocationdes.Name = "LbLocationdes"
        Me.LbLocationdes.Size = New System.Drawing.Size(59, 13)
        Me.LbLocationdes.TabIndex = 582
        Me.LbLocationdes.Text = "สถานที่เก็บ"
        '
        'TxtLocationdes
        '
        Me.TxtLocationdes.Location = New System.Drawing.Point(484, 424)
        Me.TxtLocationdes.MaxLength = 100
        Me.TxtLocationdes.Name = "TxtLocationdes"
        Me.TxtLocationdes.Size = New System.Drawing.Size(504, 20)
        Me.TxtLocationdes.TabIndex = 50
        '
        'TxtLocationcode
        '
        Me.TxtLocationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLocationcode.Location = New System.Drawing.Point(124, 425)
        Me.TxtLocationcode.MaxLength = 30
        Me.TxtLocationcode.Name = "TxtLocationcode"
        Me.TxtLocationcode.Size = New System.Drawing.Size(168, 20)
        Me.TxtLocationcode.TabIndex = 49
        '
        'BtnSeekLocationcode
        '
        Me.BtnSeekLocationcode.Image = CType(resources.GetObject("BtnSeekLocationcode.Image"), System.Drawing.Image)
        Me.BtnSeekLocationcode.Location = New System.Drawing.Point(298, 423)
        Me.BtnSeekLocationcode.Name = "BtnSeekLocationcode"
        Me.BtnSeekLocationcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekLocationcode.TabIndex = 581
        Me.BtnSeekLocationcode.TabStop = False
        Me.BtnSeekLocationcode.UseVisualStyleBackColor = True
        '
        'LbLocationcode
        '
        Me.LbLocationcode.AutoSize = True
        Me.LbLocationcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLocationcode.Location = New System.Drawing.Point(8, 428)
        Me.LbLocationcode.Name = "LbLocationcode"
        Me.LbLocationcode.Size = New System.Drawing.Size(78, 13)
        Me.LbLocationcode.TabIndex = 580
        Me.LbLocationcode.Text = "รหัสสถานที่เก็บ"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefproduct.Location = New System.Drawing.Point(484, 399)
        Me.TxtRefproduct.MaxLength = 30
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(159, 20)
        Me.TxtRefproduct.TabIndex = 47
        '
        'LbRefproduct
        '
        Me.LbRefproduct.AutoSize = True
        Me.LbRefproduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefproduct.Location = New System.Drawing.Point(378, 402)
        Me.LbRefproduct.Name = "LbRefproduct"
        Me.LbRefproduct.Size = New System.Drawing.Size(88, 13)
        Me.LbRefproduct.TabIndex = 579
        Me.LbRefproduct.Text = "อ้างถึงเลขที่สัญญา"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(125, 478)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(551, 20)
        Me.TxtComments.TabIndex = 54
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(8, 480)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 578
        Me.LbComments.Text = "หมายเหตุ"
        '
        'LbVehicle_brand
        '
        Me.LbVehicle_brand.AutoSize = True
        Me.LbVehicle_brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_brand.Location = New System.Drawing.Point(379, 64)
        Me.LbVehicle_brand.Name = "LbVehicle_brand"
        Me.LbVehicle_brand.Size = New System.Drawing.Size(27, 13)
        Me.LbVehicle_brand.TabIndex = 577
        Me.LbVehicle_brand.Text = "ยี่ห้อ"
        '
        'TxtVehicle_brand
        '
        Me.TxtVehicle_brand.Location = New System.Drawing.Point(486, 60)
        Me.TxtVehicle_brand.MaxLength = 100
        Me.TxtVehicle_brand.Name = "TxtVehicle_brand"
        Me.TxtVehicle_brand.Size = New System.Drawing.Size(190, 20)
        Me.TxtVehicle_brand.TabIndex = 7
        '
        'TxtVehicle_brandcode
        '
        Me.TxtVehicle_brandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVehicle_brandcode.Location = New System.Drawing.Point(125, 60)
        Me.TxtVehicle_brandcode.MaxLength = 30
        Me.TxtVehicle_brandcode.Name = "TxtVehicle_brandcode"
        Me.TxtVehicle_brandcode.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_brandcode.TabIndex = 6
        '
        'BtnSeekVehicle_brandcode
        '
        Me.BtnSeekVehicle_brandcode.Image = CType(resources.GetObject("BtnSeekVehicle_brandcode.Image"), System.Drawing.Image)
        Me.BtnSeekVehicle_brandcode.Location = New System.Drawing.Point(299, 59)
        Me.BtnSeekVehicle_brandcode.Name = "BtnSeekVehicle_brandcode"
        Me.BtnSeekVehicle_brandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekVehicle_brandcode.TabIndex = 576
        Me.BtnSeekVehicle_brandcode.TabStop = False
        Me.BtnSeekVehicle_brandcode.UseVisualStyleBackColor = True
        '
        'LbVehicle_brandcode
        '
        Me.LbVehicle_brandcode.AutoSize = True
        Me.LbVehicle_brandcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_brandcode.Location = New System.Drawing.Point(7, 64)
        Me.LbVehicle_brandcode.Name = "LbVehicle_brandcode"
        Me.LbVehicle_brandcode.Size = New System.Drawing.Size(46, 13)
        Me.LbVehicle_brandcode.TabIndex = 575
        Me.LbVehicle_brandcode.Text = "รหัสยี่ห้อ"
        '
        'ComboVehicle_status
        '
        Me.ComboVehicle_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_status.FormattingEnabled = True
        Me.ComboVehicle_status.Items.AddRange(New Object() {"1 = ในระยะสัญญา", "2 = ปิดบัญชี", "3 = ยึดยกเลิกสัญญา"})
        Me.ComboVehicle_status.Location = New System.Drawing.Point(773, 478)
        Me.ComboVehicle_status.Name = "ComboVehicle_status"
        Me.ComboVehicle_status.Size = New System.Drawing.Size(215, 21)
        Me.ComboVehicle_status.TabIndex = 55
        '
        'LbVehicle_status
        '
        Me.LbVehicle_status.AutoSize = True
        Me.LbVehicle_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_status.Location = New System.Drawing.Point(685, 480)
        Me.LbVehicle_status.Name = "LbVehicle_status"
        Me.LbVehicle_status.Size = New System.Drawing.Size(38, 13)
        Me.LbVehicle_status.TabIndex = 574
        Me.LbVehicle_status.Text = "สถานะ"
        '
        'ComboArcardtype
        '
        Me.ComboArcardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArcardtype.FormattingEnabled = True
        Me.ComboArcardtype.Items.AddRange(New Object() {"1 = การ์ดเช่าซื้อ", "2 = การ์ดเงินกู้", "3 = การ์ดจำนำ"})
        Me.ComboArcardtype.Location = New System.Drawing.Point(125, 399)
        Me.ComboArcardtype.Name = "ComboArcardtype"
        Me.ComboArcardtype.Size = New System.Drawing.Size(201, 21)
        Me.ComboArcardtype.TabIndex = 46
        '
        'LbArcardtype
        '
        Me.LbArcardtype.AutoSize = True
        Me.LbArcardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcardtype.Location = New System.Drawing.Point(8, 402)
        Me.LbArcardtype.Name = "LbArcardtype"
        Me.LbArcardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbArcardtype.TabIndex = 573
        Me.LbArcardtype.Text = "ชนิดการ์ด"
        '
        'LbVehicle_modelyear
        '
        Me.LbVehicle_modelyear.AutoSize = True
        Me.LbVehicle_modelyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_modelyear.Location = New System.Drawing.Point(379, 89)
        Me.LbVehicle_modelyear.Name = "LbVehicle_modelyear"
        Me.LbVehicle_modelyear.Size = New System.Drawing.Size(28, 13)
        Me.LbVehicle_modelyear.TabIndex = 571
        Me.LbVehicle_modelyear.Text = "รุ่นปี"
        '
        'LbVehicle_part
        '
        Me.LbVehicle_part.AutoSize = True
        Me.LbVehicle_part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_part.Location = New System.Drawing.Point(686, 38)
        Me.LbVehicle_part.Name = "LbVehicle_part"
        Me.LbVehicle_part.Size = New System.Drawing.Size(57, 13)
        Me.LbVehicle_part.TabIndex = 569
        Me.LbVehicle_part.Text = "ประเภทรถ"
        '
        'TxtVehicle_part
        '
        Me.TxtVehicle_part.Location = New System.Drawing.Point(773, 35)
        Me.TxtVehicle_part.MaxLength = 100
        Me.TxtVehicle_part.Name = "TxtVehicle_part"
        Me.TxtVehicle_part.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_part.TabIndex = 5
        '
        'LbVehicle_color
        '
        Me.LbVehicle_color.AutoSize = True
        Me.LbVehicle_color.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_color.Location = New System.Drawing.Point(7, 89)
        Me.LbVehicle_color.Name = "LbVehicle_color"
        Me.LbVehicle_color.Size = New System.Drawing.Size(13, 13)
        Me.LbVehicle_color.TabIndex = 568
        Me.LbVehicle_color.Text = "สี"
        '
        'TxtVehicle_model
        '
        Me.TxtVehicle_model.Location = New System.Drawing.Point(773, 62)
        Me.TxtVehicle_model.MaxLength = 100
        Me.TxtVehicle_model.Name = "TxtVehicle_model"
        Me.TxtVehicle_model.Size = New System.Drawing.Size(215, 20)
        Me.TxtVehicle_model.TabIndex = 8
        '
        'TxtVehicle_color
        '
        Me.TxtVehicle_color.Location = New System.Drawing.Point(125, 86)
        Me.TxtVehicle_color.MaxLength = 100
        Me.TxtVehicle_color.Name = "TxtVehicle_color"
        Me.TxtVehicle_color.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_color.TabIndex = 9
        '
        'TxtVehicle_machineno
        '
        Me.TxtVehicle_machineno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVehicle_machineno.Location = New System.Drawing.Point(125, 8)
        Me.TxtVehicle_machineno.MaxLength = 30
        Me.TxtVehicle_machineno.Name = "TxtVehicle_machineno"
        Me.TxtVehicle_machineno.Size = New System.Drawing.Size(168, 20)
        Me.TxtVehicle_machineno.TabIndex = 0
        '
        'TxtVehicle_code
        '
        Me.TxtVehicle_code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtVehicle_code.Location = New System.Drawing.Point(485, 33)
        Me.TxtVehicle_code.MaxLength = 30
        Me.TxtVehicle_code.Name = "TxtVehicle_code"
        Me.TxtVehicle_code.Size = New System.Drawing.Size(158, 20)
        Me.TxtVehicle_code.TabIndex = 4
        '
        'ComboStatus
        '
        Me.ComboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStatus.FormattingEnabled = True
        Me.ComboStatus.Items.AddRange(New Object() {"I = IN", "O = OUT"})
        Me.ComboStatus.Location = New System.Drawing.Point(773, 9)
        Me.ComboStatus.Name = "ComboStatus"
        Me.ComboStatus.Size = New System.Drawing.Size(215, 21)
        Me.ComboStatus.TabIndex = 2
        '
        'BtnSeekVehicle_code
        '
        Me.BtnSeekVehicle_code.Image = CType(resources.GetObject("BtnSeekVehicle_code.Image"), System.Drawing.Image)
        Me.BtnSeekVehicle_code.Location = New System.Drawing.Point(649, 31)
        Me.BtnSeekVehicle_code.Name = "BtnSeekVehicle_code"
        Me.BtnSeekVehicle_code.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekVehicle_code.TabIndex = 567
        Me.BtnSeekVehicle_code.TabStop = False
        Me.BtnSeekVehicle_code.UseVisualStyleBackColor = True
        '
        'LbStatus
        '
        Me.LbStatus.AutoSize = True
        Me.LbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus.Location = New System.Drawing.Point(686, 13)
        Me.LbStatus.Name = "LbStatus"
        Me.LbStatus.Size = New System.Drawing.Size(64, 13)
        Me.LbStatus.TabIndex = 566
        Me.LbStatus.Text = "สถานะสต๊อก"
        '
        'LbVehicle_model
        '
        Me.LbVehicle_model.AutoSize = True
        Me.LbVehicle_model.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_model.Location = New System.Drawing.Point(686, 65)
        Me.LbVehicle_model.Name = "LbVehicle_model"
        Me.LbVehicle_model.Size = New System.Drawing.Size(21, 13)
        Me.LbVehicle_model.TabIndex = 565
        Me.LbVehicle_model.Text = "รุ่น"
        '
        'LbVehicle_machineno
        '
        Me.LbVehicle_machineno.AutoSize = True
        Me.LbVehicle_machineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_machineno.Location = New System.Drawing.Point(7, 12)
        Me.LbVehicle_machineno.Name = "LbVehicle_machineno"
        Me.LbVehicle_machineno.Size = New System.Drawing.Size(75, 13)
        Me.LbVehicle_machineno.TabIndex = 563
        Me.LbVehicle_machineno.Text = "เลขเครื่องยนต์"
        '
        'BtnSeekvehicle
        '
        Me.BtnSeekvehicle.Image = CType(resources.GetObject("BtnSeekvehicle.Image"), System.Drawing.Image)
        Me.BtnSeekvehicle.Location = New System.Drawing.Point(299, 7)
        Me.BtnSeekvehicle.Name = "BtnSeekvehicle"
        Me.BtnSeekvehicle.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekvehicle.TabIndex = 562
        Me.BtnSeekvehicle.TabStop = False
        Me.BtnSeekvehicle.UseVisualStyleBackColor = True
        '
        'LbVehicle_code
        '
        Me.LbVehicle_code.AutoSize = True
        Me.LbVehicle_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_code.Location = New System.Drawing.Point(381, 37)
        Me.LbVehicle_code.Name = "LbVehicle_code"
        Me.LbVehicle_code.Size = New System.Drawing.Size(63, 13)
        Me.LbVehicle_code.TabIndex = 564
        Me.LbVehicle_code.Text = "รหัสประเภท"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_vehiclereg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_vehiclereg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกหลักทรัพย์เล่มทะเบียนรถ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtRefdays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRefdays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDateline.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_regdate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_regdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_fueltank.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_size.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_regis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_regis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_modelyear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
