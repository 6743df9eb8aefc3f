Partial Class Frm_printcontract
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_printcontract))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LbRegday = New System.Windows.Forms.Label
        Me.LbProvince = New System.Windows.Forms.Label
        Me.LbCarregno = New System.Windows.Forms.Label
        Me.LbEngineno = New System.Windows.Forms.Label
        Me.LbCarno = New System.Windows.Forms.Label
        Me.LbClassyear = New System.Windows.Forms.Label
        Me.Lbmachineno = New System.Windows.Forms.Label
        Me.LbColor = New System.Windows.Forms.Label
        Me.LbClass = New System.Windows.Forms.Label
        Me.LbBrand = New System.Windows.Forms.Label
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox
        Me.TxtCompanyaddr2 = New System.Windows.Forms.TextBox
        Me.TxtCompanyaddr1 = New System.Windows.Forms.TextBox
        Me.TxtCompanyname = New System.Windows.Forms.TextBox
        Me.TxtCompanyTitle = New System.Windows.Forms.TextBox
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboSecuID = New System.Windows.Forms.ComboBox
        Me.LbArcode = New System.Windows.Forms.Label
        Me.ComboCardtype = New System.Windows.Forms.ComboBox
        Me.LabelRefproduct = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.LabelDes = New System.Windows.Forms.Label
        Me.TxtIDCard2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TxtArage2 = New DevExpress.XtraEditors.CalcEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtCarddes2 = New System.Windows.Forms.TextBox
        Me.TxtAraddr2_raw2 = New System.Windows.Forms.TextBox
        Me.TxtAraddr1_raw2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtArname2 = New System.Windows.Forms.TextBox
        Me.TxtArtitle2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtPayday = New DevExpress.XtraEditors.CalcEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.TxtPayment = New DevExpress.XtraEditors.CalcEdit
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtPayround = New DevExpress.XtraEditors.CalcEdit
        Me.Label53 = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtInteresting = New DevExpress.XtraEditors.CalcEdit
        Me.Label48 = New System.Windows.Forms.Label
        Me.TxtLoan = New DevExpress.XtraEditors.CalcEdit
        Me.Label47 = New System.Windows.Forms.Label
        Me.TxtDown = New DevExpress.XtraEditors.CalcEdit
        Me.Label46 = New System.Windows.Forms.Label
        Me.TxtPrice = New DevExpress.XtraEditors.CalcEdit
        Me.Txtdes3 = New System.Windows.Forms.TextBox
        Me.Txtdes2 = New System.Windows.Forms.TextBox
        Me.Txtdes1 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtArage = New DevExpress.XtraEditors.CalcEdit
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCarddes = New System.Windows.Forms.TextBox
        Me.TxtAraddr2_raw = New System.Windows.Forms.TextBox
        Me.TxtAraddr1_raw = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtFirstpayday = New DevExpress.XtraEditors.DateEdit
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtContractno = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BtnSeekCon = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.ToolStrip.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtArage2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPayday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPayround.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtInteresting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLoan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFirstpayday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFirstpayday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint1, Me.ToolStripPrint2, Me.ToolStripPrint3, Me.ToolStripSeparator1, Me.ToolStripDesign, Me.ToolStripClear, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripPrint1
        '
        Me.ToolStripPrint1.Image = CType(resources.GetObject("ToolStripPrint1.Image"), System.Drawing.Image)
        Me.ToolStripPrint1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint1.Name = "ToolStripPrint1"
        Me.ToolStripPrint1.Size = New System.Drawing.Size(117, 28)
        Me.ToolStripPrint1.Text = "พิมพ์สัญญาหน้า 1"
        Me.ToolStripPrint1.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripPrint2
        '
        Me.ToolStripPrint2.Image = CType(resources.GetObject("ToolStripPrint2.Image"), System.Drawing.Image)
        Me.ToolStripPrint2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint2.Name = "ToolStripPrint2"
        Me.ToolStripPrint2.Size = New System.Drawing.Size(117, 28)
        Me.ToolStripPrint2.Text = "พิมพ์สัญญาหน้า 2"
        Me.ToolStripPrint2.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripPrint3
        '
        Me.ToolStripPrint3.Image = CType(resources.GetObject("ToolStripPrint3.Image"), System.Drawing.Image)
        Me.ToolStripPrint3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint3.Name = "ToolStripPrint3"
        Me.ToolStripPrint3.Size = New System.Drawing.Size(131, 28)
        Me.ToolStripPrint3.Text = "พิมพ์สัญญาค้ำประกัน"
        Me.ToolStripPrint3.ToolTipText = "พิมพ์ข้อมูล"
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
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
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
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.LbRegday)
        Me.TabPage2.Controls.Add(Me.LbProvince)
        Me.TabPage2.Controls.Add(Me.LbCarregno)
        Me.TabPage2.Controls.Add(Me.LbEngineno)
        Me.TabPage2.Controls.Add(Me.LbCarno)
        Me.TabPage2.Controls.Add(Me.LbClassyear)
        Me.TabPage2.Controls.Add(Me.Lbmachineno)
        Me.TabPage2.Controls.Add(Me.LbColor)
        Me.TabPage2.Controls.Add(Me.LbClass)
        Me.TabPage2.Controls.Add(Me.LbBrand)
        Me.TabPage2.Controls.Add(Me.TxtAraddr2)
        Me.TabPage2.Controls.Add(Me.TxtCompanyaddr2)
        Me.TabPage2.Controls.Add(Me.TxtCompanyaddr1)
        Me.TabPage2.Controls.Add(Me.TxtCompanyname)
        Me.TabPage2.Controls.Add(Me.TxtCompanyTitle)
        Me.TabPage2.Controls.Add(Me.TxtAraddr1)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label29)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "   ข้อมูลผู้ขาย"
        '
        'LbRegday
        '
        Me.LbRegday.AutoSize = True
        Me.LbRegday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRegday.Location = New System.Drawing.Point(598, 140)
        Me.LbRegday.Name = "LbRegday"
        Me.LbRegday.Size = New System.Drawing.Size(80, 13)
        Me.LbRegday.TabIndex = 517
        Me.LbRegday.Text = "วันที่จดทะเบียน"
        Me.LbRegday.Visible = False
        '
        'LbProvince
        '
        Me.LbProvince.AutoSize = True
        Me.LbProvince.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProvince.Location = New System.Drawing.Point(545, 140)
        Me.LbProvince.Name = "LbProvince"
        Me.LbProvince.Size = New System.Drawing.Size(38, 13)
        Me.LbProvince.TabIndex = 516
        Me.LbProvince.Text = "จังหวัด"
        Me.LbProvince.Visible = False
        '
        'LbCarregno
        '
        Me.LbCarregno.AutoSize = True
        Me.LbCarregno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCarregno.Location = New System.Drawing.Point(437, 140)
        Me.LbCarregno.Name = "LbCarregno"
        Me.LbCarregno.Size = New System.Drawing.Size(102, 13)
        Me.LbCarregno.TabIndex = 515
        Me.LbCarregno.Text = "หมายเลขทะเบียนรถ"
        Me.LbCarregno.Visible = False
        '
        'LbEngineno
        '
        Me.LbEngineno.AutoSize = True
        Me.LbEngineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEngineno.Location = New System.Drawing.Point(328, 140)
        Me.LbEngineno.Name = "LbEngineno"
        Me.LbEngineno.Size = New System.Drawing.Size(101, 13)
        Me.LbEngineno.TabIndex = 514
        Me.LbEngineno.Text = "หมายเลขเครื่องยนต์"
        Me.LbEngineno.Visible = False
        '
        'LbCarno
        '
        Me.LbCarno.AutoSize = True
        Me.LbCarno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCarno.Location = New System.Drawing.Point(246, 140)
        Me.LbCarno.Name = "LbCarno"
        Me.LbCarno.Size = New System.Drawing.Size(76, 13)
        Me.LbCarno.TabIndex = 513
        Me.LbCarno.Text = "หมายเลขตัวรถ"
        Me.LbCarno.Visible = False
        '
        'LbClassyear
        '
        Me.LbClassyear.AutoSize = True
        Me.LbClassyear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbClassyear.Location = New System.Drawing.Point(202, 140)
        Me.LbClassyear.Name = "LbClassyear"
        Me.LbClassyear.Size = New System.Drawing.Size(28, 13)
        Me.LbClassyear.TabIndex = 512
        Me.LbClassyear.Text = "รุ่นปี"
        Me.LbClassyear.Visible = False
        '
        'Lbmachineno
        '
        Me.Lbmachineno.AutoSize = True
        Me.Lbmachineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lbmachineno.Location = New System.Drawing.Point(117, 140)
        Me.Lbmachineno.Name = "Lbmachineno"
        Me.Lbmachineno.Size = New System.Drawing.Size(79, 13)
        Me.Lbmachineno.TabIndex = 511
        Me.Lbmachineno.Text = "หมายเลขเครื่อง"
        Me.Lbmachineno.Visible = False
        '
        'LbColor
        '
        Me.LbColor.AutoSize = True
        Me.LbColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbColor.Location = New System.Drawing.Point(85, 140)
        Me.LbColor.Name = "LbColor"
        Me.LbColor.Size = New System.Drawing.Size(13, 13)
        Me.LbColor.TabIndex = 510
        Me.LbColor.Text = "สี"
        Me.LbColor.Visible = False
        '
        'LbClass
        '
        Me.LbClass.AutoSize = True
        Me.LbClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbClass.Location = New System.Drawing.Point(47, 140)
        Me.LbClass.Name = "LbClass"
        Me.LbClass.Size = New System.Drawing.Size(21, 13)
        Me.LbClass.TabIndex = 509
        Me.LbClass.Text = "รุ่น"
        Me.LbClass.Visible = False
        '
        'LbBrand
        '
        Me.LbBrand.AutoSize = True
        Me.LbBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrand.Location = New System.Drawing.Point(9, 140)
        Me.LbBrand.Name = "LbBrand"
        Me.LbBrand.Size = New System.Drawing.Size(27, 13)
        Me.LbBrand.TabIndex = 508
        Me.LbBrand.Text = "ยี่ห้อ"
        Me.LbBrand.Visible = False
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(440, 15)
        Me.TxtAraddr2.MaxLength = 100
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(377, 20)
        Me.TxtAraddr2.TabIndex = 1
        '
        'TxtCompanyaddr2
        '
        Me.TxtCompanyaddr2.Location = New System.Drawing.Point(440, 68)
        Me.TxtCompanyaddr2.MaxLength = 100
        Me.TxtCompanyaddr2.Name = "TxtCompanyaddr2"
        Me.TxtCompanyaddr2.Size = New System.Drawing.Size(377, 20)
        Me.TxtCompanyaddr2.TabIndex = 5
        '
        'TxtCompanyaddr1
        '
        Me.TxtCompanyaddr1.Location = New System.Drawing.Point(110, 68)
        Me.TxtCompanyaddr1.MaxLength = 100
        Me.TxtCompanyaddr1.Name = "TxtCompanyaddr1"
        Me.TxtCompanyaddr1.Size = New System.Drawing.Size(324, 20)
        Me.TxtCompanyaddr1.TabIndex = 4
        '
        'TxtCompanyname
        '
        Me.TxtCompanyname.Location = New System.Drawing.Point(440, 41)
        Me.TxtCompanyname.MaxLength = 80
        Me.TxtCompanyname.Name = "TxtCompanyname"
        Me.TxtCompanyname.Size = New System.Drawing.Size(377, 20)
        Me.TxtCompanyname.TabIndex = 3
        '
        'TxtCompanyTitle
        '
        Me.TxtCompanyTitle.Location = New System.Drawing.Point(110, 41)
        Me.TxtCompanyTitle.MaxLength = 30
        Me.TxtCompanyTitle.Name = "TxtCompanyTitle"
        Me.TxtCompanyTitle.Size = New System.Drawing.Size(244, 20)
        Me.TxtCompanyTitle.TabIndex = 2
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(110, 14)
        Me.TxtAraddr1.MaxLength = 100
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(324, 20)
        Me.TxtAraddr1.TabIndex = 0
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(9, 72)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(27, 13)
        Me.Label33.TabIndex = 507
        Me.Label33.Text = "ที่อยู่"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(373, 45)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(45, 13)
        Me.Label30.TabIndex = 482
        Me.Label30.Text = "ชื่อผู้ขาย"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(9, 45)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 13)
        Me.Label29.TabIndex = 480
        Me.Label29.Text = "คำนำหน้าชื่อ"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(9, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 13)
        Me.Label28.TabIndex = 437
        Me.Label28.Text = "สถานที่ทำสัญญา"
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboSecuID)
        Me.TabPage1.Controls.Add(Me.LbArcode)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LabelRefproduct)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.LabelDes)
        Me.TabPage1.Controls.Add(Me.TxtIDCard2)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtArage2)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.TxtCarddes2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2_raw2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1_raw2)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtArname2)
        Me.TabPage1.Controls.Add(Me.TxtArtitle2)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.TxtPayday)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TxtPayment)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TxtPayround)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtInteresting)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.Controls.Add(Me.TxtLoan)
        Me.TabPage1.Controls.Add(Me.Label47)
        Me.TabPage1.Controls.Add(Me.TxtDown)
        Me.TabPage1.Controls.Add(Me.Label46)
        Me.TabPage1.Controls.Add(Me.TxtPrice)
        Me.TabPage1.Controls.Add(Me.Txtdes3)
        Me.TabPage1.Controls.Add(Me.Txtdes2)
        Me.TabPage1.Controls.Add(Me.Txtdes1)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtArage)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TxtCarddes)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2_raw)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1_raw)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtFirstpayday)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSeekCon)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดสัญญา  "
        '
        'ComboSecuID
        '
        Me.ComboSecuID.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSecuID.FormattingEnabled = True
        Me.ComboSecuID.Items.AddRange(New Object() {"A"})
        Me.ComboSecuID.Location = New System.Drawing.Point(107, 368)
        Me.ComboSecuID.Name = "ComboSecuID"
        Me.ComboSecuID.Size = New System.Drawing.Size(218, 21)
        Me.ComboSecuID.TabIndex = 633
        '
        'LbArcode
        '
        Me.LbArcode.AutoSize = True
        Me.LbArcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcode.Location = New System.Drawing.Point(8, 371)
        Me.LbArcode.Name = "LbArcode"
        Me.LbArcode.Size = New System.Drawing.Size(78, 13)
        Me.LbArcode.TabIndex = 632
        Me.LbArcode.Text = "รหัสผู้ค้ำประกัน"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(455, 13)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(188, 21)
        Me.ComboCardtype.TabIndex = 569
        '
        'LabelRefproduct
        '
        Me.LabelRefproduct.AutoSize = True
        Me.LabelRefproduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelRefproduct.Location = New System.Drawing.Point(7, 244)
        Me.LabelRefproduct.Name = "LabelRefproduct"
        Me.LabelRefproduct.Size = New System.Drawing.Size(35, 13)
        Me.LabelRefproduct.TabIndex = 631
        Me.LabelRefproduct.Text = "XXXX"
        Me.LabelRefproduct.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(347, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 13)
        Me.Label21.TabIndex = 568
        Me.Label21.Text = "ชนิดการ์ด"
        '
        'LabelDes
        '
        Me.LabelDes.AutoSize = True
        Me.LabelDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDes.Location = New System.Drawing.Point(7, 222)
        Me.LabelDes.Name = "LabelDes"
        Me.LabelDes.Size = New System.Drawing.Size(35, 13)
        Me.LabelDes.TabIndex = 630
        Me.LabelDes.Text = "XXXX"
        Me.LabelDes.Visible = False
        '
        'TxtIDCard2
        '
        Me.TxtIDCard2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard2.Location = New System.Drawing.Point(455, 476)
        Me.TxtIDCard2.MaxLength = 80
        Me.TxtIDCard2.Name = "TxtIDCard2"
        Me.TxtIDCard2.Size = New System.Drawing.Size(188, 20)
        Me.TxtIDCard2.TabIndex = 27
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(347, 479)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 629
        Me.Label19.Text = "เลขที่บัตร"
        '
        'TxtArage2
        '
        Me.TxtArage2.Location = New System.Drawing.Point(107, 450)
        Me.TxtArage2.Name = "TxtArage2"
        Me.TxtArage2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArage2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArage2.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArage2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage2.Properties.EditFormat.FormatString = "n2"
        Me.TxtArage2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage2.Properties.NullText = "0.00"
        Me.TxtArage2.Size = New System.Drawing.Size(218, 20)
        Me.TxtArage2.TabIndex = 25
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 454)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(99, 13)
        Me.Label16.TabIndex = 627
        Me.Label16.Text = "อายุ"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 480)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 626
        Me.Label17.Text = "บัตร"
        '
        'TxtCarddes2
        '
        Me.TxtCarddes2.Location = New System.Drawing.Point(107, 476)
        Me.TxtCarddes2.MaxLength = 80
        Me.TxtCarddes2.Name = "TxtCarddes2"
        Me.TxtCarddes2.Size = New System.Drawing.Size(218, 20)
        Me.TxtCarddes2.TabIndex = 26
        '
        'TxtAraddr2_raw2
        '
        Me.TxtAraddr2_raw2.Location = New System.Drawing.Point(455, 423)
        Me.TxtAraddr2_raw2.MaxLength = 100
        Me.TxtAraddr2_raw2.Name = "TxtAraddr2_raw2"
        Me.TxtAraddr2_raw2.Size = New System.Drawing.Size(382, 20)
        Me.TxtAraddr2_raw2.TabIndex = 24
        '
        'TxtAraddr1_raw2
        '
        Me.TxtAraddr1_raw2.Location = New System.Drawing.Point(107, 423)
        Me.TxtAraddr1_raw2.MaxLength = 100
        Me.TxtAraddr1_raw2.Name = "TxtAraddr1_raw2"
        Me.TxtAraddr1_raw2.Size = New System.Drawing.Size(342, 20)
        Me.TxtAraddr1_raw2.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 427)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 621
        Me.Label2.Text = "ที่อยู่ตามบัตร"
        '
        'TxtArname2
        '
        Me.TxtArname2.Location = New System.Drawing.Point(455, 397)
        Me.TxtArname2.MaxLength = 100
        Me.TxtArname2.Name = "TxtArname2"
        Me.TxtArname2.Size = New System.Drawing.Size(381, 20)
        Me.TxtArname2.TabIndex = 22
        '
        'TxtArtitle2
        '
        Me.TxtArtitle2.Location = New System.Drawing.Point(107, 397)
        Me.TxtArtitle2.MaxLength = 30
        Me.TxtArtitle2.Name = "TxtArtitle2"
        Me.TxtArtitle2.Size = New System.Drawing.Size(218, 20)
        Me.TxtArtitle2.TabIndex = 21
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(347, 401)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 13)
        Me.Label14.TabIndex = 618
        Me.Label14.Text = "ชื่อผู้ค้ำประกัน"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 400)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 13)
        Me.Label15.TabIndex = 617
        Me.Label15.Text = "คำนำหน้าชื่อ"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(347, 345)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(64, 13)
        Me.Label20.TabIndex = 614
        Me.Label20.Text = "กำหนดชำระ"
        '
        'TxtPayday
        '
        Me.TxtPayday.Location = New System.Drawing.Point(455, 343)
        Me.TxtPayday.Name = "TxtPayday"
        Me.TxtPayday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPayday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPayday.Size = New System.Drawing.Size(188, 20)
        Me.TxtPayday.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 346)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 612
        Me.Label13.Text = "จำนวนงวด"
        '
        'TxtPayment
        '
        Me.TxtPayment.Location = New System.Drawing.Point(107, 342)
        Me.TxtPayment.Name = "TxtPayment"
        Me.TxtPayment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPayment.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPayment.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPayment.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayment.Properties.EditFormat.FormatString = "n2"
        Me.TxtPayment.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayment.Size = New System.Drawing.Size(218, 20)
        Me.TxtPayment.TabIndex = 19
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(347, 321)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(63, 13)
        Me.Label12.TabIndex = 610
        Me.Label12.Text = "ค่าผ่อน/งวด"
        '
        'TxtPayround
        '
        Me.TxtPayround.Location = New System.Drawing.Point(455, 317)
        Me.TxtPayround.Name = "TxtPayround"
        Me.TxtPayround.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPayround.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPayround.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPayround.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayround.Properties.EditFormat.FormatString = "n2"
        Me.TxtPayround.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayround.Properties.Mask.EditMask = "n2"
        Me.TxtPayround.Size = New System.Drawing.Size(188, 20)
        Me.TxtPayround.TabIndex = 18
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(7, 321)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 13)
        Me.Label53.TabIndex = 608
        Me.Label53.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(107, 317)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Size = New System.Drawing.Size(218, 20)
        Me.TxtTotalall.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(347, 294)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 606
        Me.Label9.Text = "ดอกเบี้ย"
        '
        'TxtInteresting
        '
        Me.TxtInteresting.Location = New System.Drawing.Point(455, 291)
        Me.TxtInteresting.Name = "TxtInteresting"
        Me.TxtInteresting.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtInteresting.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtInteresting.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInteresting.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInteresting.Properties.EditFormat.FormatString = "n2"
        Me.TxtInteresting.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInteresting.Size = New System.Drawing.Size(188, 20)
        Me.TxtInteresting.TabIndex = 16
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.Location = New System.Drawing.Point(7, 295)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 13)
        Me.Label48.TabIndex = 604
        Me.Label48.Text = "เงินต้น"
        '
        'TxtLoan
        '
        Me.TxtLoan.Location = New System.Drawing.Point(107, 291)
        Me.TxtLoan.Name = "TxtLoan"
        Me.TxtLoan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLoan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLoan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLoan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoan.Properties.EditFormat.FormatString = "n2"
        Me.TxtLoan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoan.Size = New System.Drawing.Size(218, 20)
        Me.TxtLoan.TabIndex = 15
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.Location = New System.Drawing.Point(347, 269)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(51, 13)
        Me.Label47.TabIndex = 603
        Me.Label47.Text = "เงินดาวน์"
        '
        'TxtDown
        '
        Me.TxtDown.Location = New System.Drawing.Point(455, 265)
        Me.TxtDown.Name = "TxtDown"
        Me.TxtDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDown.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDown.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtDown.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDown.Properties.EditFormat.FormatString = "n2"
        Me.TxtDown.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDown.Size = New System.Drawing.Size(188, 20)
        Me.TxtDown.TabIndex = 14
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.Location = New System.Drawing.Point(7, 270)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(60, 13)
        Me.Label46.TabIndex = 600
        Me.Label46.Text = "ราคาตั้งขาย"
        '
        'TxtPrice
        '
        Me.TxtPrice.Location = New System.Drawing.Point(107, 266)
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPrice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPrice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPrice.Properties.EditFormat.FormatString = "n2"
        Me.TxtPrice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPrice.Size = New System.Drawing.Size(218, 20)
        Me.TxtPrice.TabIndex = 13
        '
        'Txtdes3
        '
        Me.Txtdes3.Location = New System.Drawing.Point(107, 241)
        Me.Txtdes3.MaxLength = 100
        Me.Txtdes3.Name = "Txtdes3"
        Me.Txtdes3.Size = New System.Drawing.Size(729, 20)
        Me.Txtdes3.TabIndex = 12
        '
        'Txtdes2
        '
        Me.Txtdes2.Location = New System.Drawing.Point(107, 215)
        Me.Txtdes2.MaxLength = 100
        Me.Txtdes2.Name = "Txtdes2"
        Me.Txtdes2.Size = New System.Drawing.Size(729, 20)
        Me.Txtdes2.TabIndex = 11
        '
        'Txtdes1
        '
        Me.Txtdes1.Location = New System.Drawing.Point(107, 189)
        Me.Txtdes1.MaxLength = 100
        Me.Txtdes1.Name = "Txtdes1"
        Me.Txtdes1.Size = New System.Drawing.Size(729, 20)
        Me.Txtdes1.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 13)
        Me.Label11.TabIndex = 597
        Me.Label11.Text = "รายละเอียดสินค้า"
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(455, 164)
        Me.TxtIDCard.MaxLength = 80
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(188, 20)
        Me.TxtIDCard.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(347, 167)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 594
        Me.Label10.Text = "เลขที่บัตร"
        '
        'TxtArage
        '
        Me.TxtArage.Location = New System.Drawing.Point(107, 139)
        Me.TxtArage.Name = "TxtArage"
        Me.TxtArage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArage.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArage.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage.Properties.EditFormat.FormatString = "n2"
        Me.TxtArage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage.Properties.NullText = "0.00"
        Me.TxtArage.Size = New System.Drawing.Size(218, 20)
        Me.TxtArage.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 592
        Me.Label7.Text = "อายุ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 168)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 590
        Me.Label5.Text = "บัตร"
        '
        'TxtCarddes
        '
        Me.TxtCarddes.Location = New System.Drawing.Point(107, 164)
        Me.TxtCarddes.MaxLength = 80
        Me.TxtCarddes.Name = "TxtCarddes"
        Me.TxtCarddes.Size = New System.Drawing.Size(218, 20)
        Me.TxtCarddes.TabIndex = 8
        '
        'TxtAraddr2_raw
        '
        Me.TxtAraddr2_raw.Location = New System.Drawing.Point(107, 113)
        Me.TxtAraddr2_raw.MaxLength = 100
        Me.TxtAraddr2_raw.Name = "TxtAraddr2_raw"
        Me.TxtAraddr2_raw.Size = New System.Drawing.Size(729, 20)
        Me.TxtAraddr2_raw.TabIndex = 6
        '
        'TxtAraddr1_raw
        '
        Me.TxtAraddr1_raw.Location = New System.Drawing.Point(107, 88)
        Me.TxtAraddr1_raw.MaxLength = 100
        Me.TxtAraddr1_raw.Name = "TxtAraddr1_raw"
        Me.TxtAraddr1_raw.Size = New System.Drawing.Size(729, 20)
        Me.TxtAraddr1_raw.TabIndex = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 92)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 588
        Me.Label18.Text = "ที่อยู่ตามบัตร"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(455, 62)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(381, 20)
        Me.TxtArname.TabIndex = 4
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(107, 63)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(218, 20)
        Me.TxtArtitle.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(347, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 585
        Me.Label3.Text = "ชื่อผู้ทำสัญญา"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 584
        Me.Label8.Text = "คำนำหน้าชื่อ"
        '
        'TxtFirstpayday
        '
        Me.TxtFirstpayday.EditValue = Nothing
        Me.TxtFirstpayday.Location = New System.Drawing.Point(455, 39)
        Me.TxtFirstpayday.Name = "TxtFirstpayday"
        Me.TxtFirstpayday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFirstpayday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtFirstpayday.Size = New System.Drawing.Size(188, 20)
        Me.TxtFirstpayday.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(347, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 581
        Me.Label6.Text = "วันที่ครบกำหนด"
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(108, 38)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(218, 20)
        Me.TxtDays.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 579
        Me.Label4.Text = "วันที่ทำสัญญา"
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(107, 13)
        Me.TxtContractno.MaxLength = 30
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(186, 20)
        Me.TxtContractno.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 563
        Me.Label1.Text = "เลขที่สัญญา"
        '
        'BtnSeekCon
        '
        Me.BtnSeekCon.Image = CType(resources.GetObject("BtnSeekCon.Image"), System.Drawing.Image)
        Me.BtnSeekCon.Location = New System.Drawing.Point(299, 12)
        Me.BtnSeekCon.Name = "BtnSeekCon"
        Me.BtnSeekCon.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCon.TabIndex = 562
        Me.BtnSeekCon.TabStop = False
        Me.BtnSeekCon.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 400
        '
        'Frm_printcontract
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_printcontract"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "พิมพ์สัญญาเช่าชื้อ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtArage2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPayday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPayround.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtInteresting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLoan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFirstpayday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFirstpayday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
