Partial Class Frm_property
    Inherits System.Windows.Forms.Form

    'หมายเหตุ: กระบวนการต่อไปนี้จำเป็นสำหรับ Windows Form Designer
    'สามารถปรับเปลี่ยนได้โดยใช้ Windows Form Designer  
    'อย่าปรับเปลี่ยนโดยใช้ตัวแก้ไขโค้ด
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_property))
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
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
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
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbProperty_bank = New System.Windows.Forms.Label()
        Me.TxtProperty_bank = New System.Windows.Forms.TextBox()
        Me.TxtProfit = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProfit = New System.Windows.Forms.Label()
        Me.TxtProperty_pricedes = New System.Windows.Forms.TextBox()
        Me.LbProperty_pricedes = New System.Windows.Forms.Label()
        Me.TxtBank_estprice = New DevExpress.XtraEditors.CalcEdit()
        Me.LbBank_estprice = New System.Windows.Forms.Label()
        Me.TxtBank_estdes = New System.Windows.Forms.TextBox()
        Me.LbBank_estdes = New System.Windows.Forms.Label()
        Me.TxtProperty_bankday = New System.Windows.Forms.MaskedTextBox()
        Me.LbProperty_bankday = New System.Windows.Forms.Label()
        Me.TxtProperty_day = New System.Windows.Forms.MaskedTextBox()
        Me.TxtProperty_estprice = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProperty_estprice = New System.Windows.Forms.Label()
        Me.LbProperty_day = New System.Windows.Forms.Label()
        Me.LbProperty_area = New System.Windows.Forms.Label()
        Me.LbProperty_province = New System.Windows.Forms.Label()
        Me.LbProperty_zone = New System.Windows.Forms.Label()
        Me.TxtProperty_area = New System.Windows.Forms.TextBox()
        Me.TxtProperty_province = New System.Windows.Forms.TextBox()
        Me.TxtProperty_zone = New System.Windows.Forms.TextBox()
        Me.TxtProperty_page = New System.Windows.Forms.TextBox()
        Me.LbProperty_page = New System.Windows.Forms.Label()
        Me.TxtProperty_no = New System.Windows.Forms.TextBox()
        Me.LbProperty_no = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.TxtOwntel = New System.Windows.Forms.TextBox()
        Me.LbOwntel = New System.Windows.Forms.Label()
        Me.TxtOwnaddr2 = New System.Windows.Forms.TextBox()
        Me.LbOwnaddr1 = New System.Windows.Forms.Label()
        Me.TxtOwnaddr1 = New System.Windows.Forms.TextBox()
        Me.TxtOwntitle = New System.Windows.Forms.TextBox()
        Me.LbOwntitle = New System.Windows.Forms.Label()
        Me.LbOwnname = New System.Windows.Forms.Label()
        Me.TxtOwnname = New System.Windows.Forms.TextBox()
        Me.LbLanddes = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TxtLanddes = New System.Windows.Forms.TextBox()
        Me.TxtLanddes5 = New System.Windows.Forms.TextBox()
        Me.TxtLanddes4 = New System.Windows.Forms.TextBox()
        Me.TxtLanddes3 = New System.Windows.Forms.TextBox()
        Me.TxtLanddes2 = New System.Windows.Forms.TextBox()
        Me.LbLanddes1 = New System.Windows.Forms.Label()
        Me.TxtLanddes1 = New System.Windows.Forms.TextBox()
        Me.BtnSeekArcard = New System.Windows.Forms.Button()
        Me.TxtOwncode = New System.Windows.Forms.TextBox()
        Me.BtnSeekOwncode = New System.Windows.Forms.Button()
        Me.LbOwncode = New System.Windows.Forms.Label()
        Me.TxtRefproduct = New System.Windows.Forms.TextBox()
        Me.LbRefproduct = New System.Windows.Forms.Label()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.TxtLandzone = New System.Windows.Forms.TextBox()
        Me.BtnSeekLandzone = New System.Windows.Forms.Button()
        Me.LbLandzone = New System.Windows.Forms.Label()
        Me.ComboProperty_stock = New System.Windows.Forms.ComboBox()
        Me.LbProperty_stock = New System.Windows.Forms.Label()
        Me.ComboArcardtype = New System.Windows.Forms.ComboBox()
        Me.LbArcardtype = New System.Windows.Forms.Label()
        Me.TxtProperty_price = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProperty_price = New System.Windows.Forms.Label()
        Me.TxtProperty_cost = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProperty_cost = New System.Windows.Forms.Label()
        Me.LbProperty_part = New System.Windows.Forms.Label()
        Me.TxtProperty_part = New System.Windows.Forms.TextBox()
        Me.TxtPropertyID = New System.Windows.Forms.TextBox()
        Me.TxtProperty_code = New System.Windows.Forms.TextBox()
        Me.BtnSeekProperty_code = New System.Windows.Forms.Button()
        Me.LbPropertyID = New System.Windows.Forms.Label()
        Me.BtnSeekProperty = New System.Windows.Forms.Button()
        Me.LbProperty_code = New System.Windows.Forms.Label()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.BtnOpenWeb = New System.Windows.Forms.Button()
        Me.BtnSeekMap = New System.Windows.Forms.Button()
        Me.LbLongitude = New System.Windows.Forms.Label()
        Me.LbLatitude = New System.Windows.Forms.Label()
        Me.TxtLongitude = New System.Windows.Forms.TextBox()
        Me.TxtLatitude = New System.Windows.Forms.TextBox()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.CalcEdit1 = New DevExpress.XtraEditors.CalcEdit()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.CalcEdit2 = New DevExpress.XtraEditors.CalcEdit()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.CalcEdit3 = New DevExpress.XtraEditors.CalcEdit()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CalcEdit4 = New DevExpress.XtraEditors.CalcEdit()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CalcEdit5 = New DevExpress.XtraEditors.CalcEdit()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPictureadd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtProfit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBank_estprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtProperty_estprice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtProperty_price.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtProperty_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.CalcEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
        '
        'GridView3
        '
        Me.GridView3.Name = "GridView3"
        '
        'GridView4
        '
        Me.GridView4.Name = "GridView4"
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
        Me.TabPage2.Text = "   ที่เก็บแฟ้มรูปภาพ"
        '
        'BtnRefresh
        '
        Me.BtnRefresh.Image = CType(resources.GetObject("BtnRefresh.Image"), System.Drawing.Image)
        Me.BtnRefresh.Location = New System.Drawing.Point(74, 179)
        Me.BtnRefresh.Name = "BtnRefresh"
        Me.BtnRefresh.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefresh.TabIndex = 571
        Me.BtnRefresh.TabStop = False
        Me.BtnRefresh.UseVisualStyleBackColor = True
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(107, 179)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(881, 333)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 570
        Me.Picture.TabStop = False
        '
        'BtnDeleteitempic
        '
        Me.BtnDeleteitempic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitempic.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitempic.Location = New System.Drawing.Point(41, 179)
        Me.BtnDeleteitempic.Name = "BtnDeleteitempic"
        Me.BtnDeleteitempic.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitempic.TabIndex = 569
        Me.BtnDeleteitempic.TabStop = False
        Me.BtnDeleteitempic.Text = "-"
        Me.BtnDeleteitempic.UseVisualStyleBackColor = True
        '
        'BtnAdditempic
        '
        Me.BtnAdditempic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditempic.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditempic.Location = New System.Drawing.Point(8, 179)
        Me.BtnAdditempic.Name = "BtnAdditempic"
        Me.BtnAdditempic.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditempic.TabIndex = 568
        Me.BtnAdditempic.TabStop = False
        Me.BtnAdditempic.Text = "+"
        Me.BtnAdditempic.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 7)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit2, Me.RepositoryItemButtonEdit1, Me.RpPictureadd})
        Me.GridControl.Size = New System.Drawing.Size(980, 166)
        Me.GridControl.TabIndex = 567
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
        'GridView5
        '
        Me.GridView5.Name = "GridView5"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbProperty_bank)
        Me.TabPage1.Controls.Add(Me.TxtProperty_bank)
        Me.TabPage1.Controls.Add(Me.TxtProfit)
        Me.TabPage1.Controls.Add(Me.LbProfit)
        Me.TabPage1.Controls.Add(Me.TxtProperty_pricedes)
        Me.TabPage1.Controls.Add(Me.LbProperty_pricedes)
        Me.TabPage1.Controls.Add(Me.TxtBank_estprice)
        Me.TabPage1.Controls.Add(Me.LbBank_estprice)
        Me.TabPage1.Controls.Add(Me.TxtBank_estdes)
        Me.TabPage1.Controls.Add(Me.LbBank_estdes)
        Me.TabPage1.Controls.Add(Me.TxtProperty_bankday)
        Me.TabPage1.Controls.Add(Me.LbProperty_bankday)
        Me.TabPage1.Controls.Add(Me.TxtProperty_day)
        Me.TabPage1.Controls.Add(Me.TxtProperty_estprice)
        Me.TabPage1.Controls.Add(Me.LbProperty_estprice)
        Me.TabPage1.Controls.Add(Me.LbProperty_day)
        Me.TabPage1.Controls.Add(Me.LbProperty_area)
        Me.TabPage1.Controls.Add(Me.LbProperty_province)
        Me.TabPage1.Controls.Add(Me.LbProperty_zone)
        Me.TabPage1.Controls.Add(Me.TxtProperty_area)
        Me.TabPage1.Controls.Add(Me.TxtProperty_province)
        Me.TabPage1.Controls.Add(Me.TxtProperty_zone)
        Me.TabPage1.Controls.Add(Me.TxtProperty_page)
        Me.TabPage1.Controls.Add(Me.LbProperty_page)
        Me.TabPage1.Controls.Add(Me.TxtProperty_no)
        Me.TabPage1.Controls.Add(Me.LbProperty_no)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.TxtOwntel)
        Me.TabPage1.Controls.Add(Me.LbOwntel)
        Me.TabPage1.Controls.Add(Me.TxtOwnaddr2)
        Me.TabPage1.Controls.Add(Me.LbOwnaddr1)
        Me.TabPage1.Controls.Add(Me.TxtOwnaddr1)
        Me.TabPage1.Controls.Add(Me.TxtOwntitle)
        Me.TabPage1.Controls.Add(Me.LbOwntitle)
        Me.TabPage1.Controls.Add(Me.LbOwnname)
        Me.TabPage1.Controls.Add(Me.TxtOwnname)
        Me.TabPage1.Controls.Add(Me.LbLanddes)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.TxtLanddes)
        Me.TabPage1.Controls.Add(Me.TxtLanddes5)
        Me.TabPage1.Controls.Add(Me.TxtLanddes4)
        Me.TabPage1.Controls.Add(Me.TxtLanddes3)
        Me.TabPage1.Controls.Add(Me.TxtLanddes2)
        Me.TabPage1.Controls.Add(Me.LbLanddes1)
        Me.TabPage1.Controls.Add(Me.TxtLanddes1)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcard)
        Me.TabPage1.Controls.Add(Me.TxtOwncode)
        Me.TabPage1.Controls.Add(Me.BtnSeekOwncode)
        Me.TabPage1.Controls.Add(Me.LbOwncode)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.LbRefproduct)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.TxtLandzone)
        Me.TabPage1.Controls.Add(Me.BtnSeekLandzone)
        Me.TabPage1.Controls.Add(Me.LbLandzone)
        Me.TabPage1.Controls.Add(Me.ComboProperty_stock)
        Me.TabPage1.Controls.Add(Me.LbProperty_stock)
        Me.TabPage1.Controls.Add(Me.ComboArcardtype)
        Me.TabPage1.Controls.Add(Me.LbArcardtype)
        Me.TabPage1.Controls.Add(Me.TxtProperty_price)
        Me.TabPage1.Controls.Add(Me.LbProperty_price)
        Me.TabPage1.Controls.Add(Me.TxtProperty_cost)
        Me.TabPage1.Controls.Add(Me.LbProperty_cost)
        Me.TabPage1.Controls.Add(Me.LbProperty_part)
        Me.TabPage1.Controls.Add(Me.TxtProperty_part)
        Me.TabPage1.Controls.Add(Me.TxtPropertyID)
        Me.TabPage1.Controls.Add(Me.TxtProperty_code)
        Me.TabPage1.Controls.Add(Me.BtnSeekProperty_code)
        Me.TabPage1.Controls.Add(Me.LbPropertyID)
        Me.TabPage1.Controls.Add(Me.BtnSeekProperty)
        Me.TabPage1.Controls.Add(Me.LbProperty_code)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดหลักทรัพย์ประเภทอสังหาริมทรัพย์  "
        '
        'LbProperty_bank
        '
        Me.LbProperty_bank.AutoSize = True
        Me.LbProperty_bank.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_bank.Location = New System.Drawing.Point(444, 118)
        Me.LbProperty_bank.Name = "LbProperty_bank"
        Me.LbProperty_bank.Size = New System.Drawing.Size(100, 13)
        Me.LbProperty_bank.TabIndex = 590
        Me.LbProperty_bank.Text = "ประเมินจากธนาคาร"
        '
        'TxtProperty_bank
        '
        Me.TxtProperty_bank.Location = New System.Drawing.Point(549, 115)
        Me.TxtProperty_bank.MaxLength = 100
        Me.TxtProperty_bank.Name = "TxtProperty_bank"
        Me.TxtProperty_bank.Size = New System.Drawing.Size(439, 20)
        Me.TxtProperty_bank.TabIndex = 10
        '
        'TxtProfit
        '
        Me.TxtProfit.Location = New System.Drawing.Point(827, 421)
        Me.TxtProfit.Name = "TxtProfit"
        Me.TxtProfit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtProfit.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtProfit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProfit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProfit.Properties.EditFormat.FormatString = "n2"
        Me.TxtProfit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProfit.Properties.NullText = "0.00"
        Me.TxtProfit.Size = New System.Drawing.Size(161, 20)
        Me.TxtProfit.TabIndex = 32
        '
        'LbProfit
        '
        Me.LbProfit.AutoSize = True
        Me.LbProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProfit.Location = New System.Drawing.Point(761, 424)
        Me.LbProfit.Name = "LbProfit"
        Me.LbProfit.Size = New System.Drawing.Size(60, 13)
        Me.LbProfit.TabIndex = 588
        Me.LbProfit.Text = "กำไรขั้นต้น"
        Me.LbProfit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProperty_pricedes
        '
        Me.TxtProperty_pricedes.Location = New System.Drawing.Point(155, 447)
        Me.TxtProperty_pricedes.MaxLength = 50
        Me.TxtProperty_pricedes.Name = "TxtProperty_pricedes"
        Me.TxtProperty_pricedes.Size = New System.Drawing.Size(181, 20)
        Me.TxtProperty_pricedes.TabIndex = 33
        '
        'LbProperty_pricedes
        '
        Me.LbProperty_pricedes.AutoSize = True
        Me.LbProperty_pricedes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_pricedes.Location = New System.Drawing.Point(8, 450)
        Me.LbProperty_pricedes.Name = "LbProperty_pricedes"
        Me.LbProperty_pricedes.Size = New System.Drawing.Size(20, 13)
        Me.LbProperty_pricedes.TabIndex = 586
        Me.LbProperty_pricedes.Text = "ต่อ"
        '
        'TxtBank_estprice
        '
        Me.TxtBank_estprice.Location = New System.Drawing.Point(155, 140)
        Me.TxtBank_estprice.Name = "TxtBank_estprice"
        Me.TxtBank_estprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBank_estprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBank_estprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtBank_estprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBank_estprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtBank_estprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBank_estprice.Properties.NullText = "0.00"
        Me.TxtBank_estprice.Size = New System.Drawing.Size(181, 20)
        Me.TxtBank_estprice.TabIndex = 11
        '
        'LbBank_estprice
        '
        Me.LbBank_estprice.AutoSize = True
        Me.LbBank_estprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBank_estprice.Location = New System.Drawing.Point(8, 143)
        Me.LbBank_estprice.Name = "LbBank_estprice"
        Me.LbBank_estprice.Size = New System.Drawing.Size(123, 13)
        Me.LbBank_estprice.TabIndex = 584
        Me.LbBank_estprice.Text = "ราคาประเมินจากธนาคาร"
        Me.LbBank_estprice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtBank_estdes
        '
        Me.TxtBank_estdes.Location = New System.Drawing.Point(827, 141)
        Me.TxtBank_estdes.MaxLength = 30
        Me.TxtBank_estdes.Name = "TxtBank_estdes"
        Me.TxtBank_estdes.Size = New System.Drawing.Size(161, 20)
        Me.TxtBank_estdes.TabIndex = 13
        '
        'LbBank_estdes
        '
        Me.LbBank_estdes.AutoSize = True
        Me.LbBank_estdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBank_estdes.Location = New System.Drawing.Point(761, 144)
        Me.LbBank_estdes.Name = "LbBank_estdes"
        Me.LbBank_estdes.Size = New System.Drawing.Size(20, 13)
        Me.LbBank_estdes.TabIndex = 582
        Me.LbBank_estdes.Text = "ต่อ"
        '
        'TxtProperty_bankday
        '
        Me.TxtProperty_bankday.Location = New System.Drawing.Point(549, 141)
        Me.TxtProperty_bankday.Mask = "00/00/0000"
        Me.TxtProperty_bankday.Name = "TxtProperty_bankday"
        Me.TxtProperty_bankday.Size = New System.Drawing.Size(154, 20)
        Me.TxtProperty_bankday.TabIndex = 12
        Me.TxtProperty_bankday.ValidatingType = GetType(Date)
        '
        'LbProperty_bankday
        '
        Me.LbProperty_bankday.AutoSize = True
        Me.LbProperty_bankday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_bankday.Location = New System.Drawing.Point(444, 144)
        Me.LbProperty_bankday.Name = "LbProperty_bankday"
        Me.LbProperty_bankday.Size = New System.Drawing.Size(43, 13)
        Me.LbProperty_bankday.TabIndex = 579
        Me.LbProperty_bankday.Text = "ณ. วันที่"
        Me.LbProperty_bankday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProperty_day
        '
        Me.TxtProperty_day.Location = New System.Drawing.Point(549, 89)
        Me.TxtProperty_day.Mask = "00/00/0000"
        Me.TxtProperty_day.Name = "TxtProperty_day"
        Me.TxtProperty_day.Size = New System.Drawing.Size(154, 20)
        Me.TxtProperty_day.TabIndex = 8
        Me.TxtProperty_day.ValidatingType = GetType(Date)
        '
        'TxtProperty_estprice
        '
        Me.TxtProperty_estprice.Location = New System.Drawing.Point(155, 114)
        Me.TxtProperty_estprice.Name = "TxtProperty_estprice"
        Me.TxtProperty_estprice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtProperty_estprice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtProperty_estprice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProperty_estprice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProperty_estprice.Properties.EditFormat.FormatString = "n2"
        Me.TxtProperty_estprice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProperty_estprice.Properties.NullText = "0.00"
        Me.TxtProperty_estprice.Size = New System.Drawing.Size(181, 20)
        Me.TxtProperty_estprice.TabIndex = 9
        '
        'LbProperty_estprice
        '
        Me.LbProperty_estprice.AutoSize = True
        Me.LbProperty_estprice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_estprice.Location = New System.Drawing.Point(8, 117)
        Me.LbProperty_estprice.Name = "LbProperty_estprice"
        Me.LbProperty_estprice.Size = New System.Drawing.Size(128, 13)
        Me.LbProperty_estprice.TabIndex = 577
        Me.LbProperty_estprice.Text = "ราคาประเมินจากกรมที่ดิน"
        Me.LbProperty_estprice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbProperty_day
        '
        Me.LbProperty_day.AutoSize = True
        Me.LbProperty_day.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_day.Location = New System.Drawing.Point(444, 92)
        Me.LbProperty_day.Name = "LbProperty_day"
        Me.LbProperty_day.Size = New System.Drawing.Size(78, 13)
        Me.LbProperty_day.TabIndex = 575
        Me.LbProperty_day.Text = "ออกให้เมื่อวันที่"
        Me.LbProperty_day.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbProperty_area
        '
        Me.LbProperty_area.AutoSize = True
        Me.LbProperty_area.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_area.Location = New System.Drawing.Point(8, 91)
        Me.LbProperty_area.Name = "LbProperty_area"
        Me.LbProperty_area.Size = New System.Drawing.Size(33, 13)
        Me.LbProperty_area.TabIndex = 573
        Me.LbProperty_area.Text = "เนื้อที่"
        '
        'LbProperty_province
        '
        Me.LbProperty_province.AutoSize = True
        Me.LbProperty_province.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_province.Location = New System.Drawing.Point(444, 66)
        Me.LbProperty_province.Name = "LbProperty_province"
        Me.LbProperty_province.Size = New System.Drawing.Size(38, 13)
        Me.LbProperty_province.TabIndex = 572
        Me.LbProperty_province.Text = "จังหวัด"
        '
        'LbProperty_zone
        '
        Me.LbProperty_zone.AutoSize = True
        Me.LbProperty_zone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_zone.Location = New System.Drawing.Point(8, 65)
        Me.LbProperty_zone.Name = "LbProperty_zone"
        Me.LbProperty_zone.Size = New System.Drawing.Size(36, 13)
        Me.LbProperty_zone.TabIndex = 571
        Me.LbProperty_zone.Text = "อำเภอ"
        '
        'TxtProperty_area
        '
        Me.TxtProperty_area.Location = New System.Drawing.Point(155, 88)
        Me.TxtProperty_area.MaxLength = 200
        Me.TxtProperty_area.Name = "TxtProperty_area"
        Me.TxtProperty_area.Size = New System.Drawing.Size(214, 20)
        Me.TxtProperty_area.TabIndex = 7
        '
        'TxtProperty_province
        '
        Me.TxtProperty_province.Location = New System.Drawing.Point(549, 63)
        Me.TxtProperty_province.MaxLength = 200
        Me.TxtProperty_province.Name = "TxtProperty_province"
        Me.TxtProperty_province.Size = New System.Drawing.Size(439, 20)
        Me.TxtProperty_province.TabIndex = 6
        '
        'TxtProperty_zone
        '
        Me.TxtProperty_zone.Location = New System.Drawing.Point(155, 62)
        Me.TxtProperty_zone.MaxLength = 200
        Me.TxtProperty_zone.Name = "TxtProperty_zone"
        Me.TxtProperty_zone.Size = New System.Drawing.Size(214, 20)
        Me.TxtProperty_zone.TabIndex = 5
        '
        'TxtProperty_page
        '
        Me.TxtProperty_page.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProperty_page.Location = New System.Drawing.Point(827, 11)
        Me.TxtProperty_page.MaxLength = 30
        Me.TxtProperty_page.Name = "TxtProperty_page"
        Me.TxtProperty_page.Size = New System.Drawing.Size(161, 20)
        Me.TxtProperty_page.TabIndex = 2
        '
        'LbProperty_page
        '
        Me.LbProperty_page.AutoSize = True
        Me.LbProperty_page.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_page.Location = New System.Drawing.Point(761, 14)
        Me.LbProperty_page.Name = "LbProperty_page"
        Me.LbProperty_page.Size = New System.Drawing.Size(27, 13)
        Me.LbProperty_page.TabIndex = 567
        Me.LbProperty_page.Text = "หน้า"
        '
        'TxtProperty_no
        '
        Me.TxtProperty_no.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProperty_no.Location = New System.Drawing.Point(549, 11)
        Me.TxtProperty_no.MaxLength = 30
        Me.TxtProperty_no.Name = "TxtProperty_no"
        Me.TxtProperty_no.Size = New System.Drawing.Size(154, 20)
        Me.TxtProperty_no.TabIndex = 1
        '
        'LbProperty_no
        '
        Me.LbProperty_no.AutoSize = True
        Me.LbProperty_no.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_no.Location = New System.Drawing.Point(444, 14)
        Me.LbProperty_no.Name = "LbProperty_no"
        Me.LbProperty_no.Size = New System.Drawing.Size(32, 13)
        Me.LbProperty_no.TabIndex = 565
        Me.LbProperty_no.Text = "เล่มที่"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(155, 368)
        Me.TxtComments.MaxLength = 200
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(693, 20)
        Me.TxtComments.TabIndex = 27
        '
        'TxtOwntel
        '
        Me.TxtOwntel.Location = New System.Drawing.Point(155, 342)
        Me.TxtOwntel.MaxLength = 100
        Me.TxtOwntel.Name = "TxtOwntel"
        Me.TxtOwntel.Size = New System.Drawing.Size(385, 20)
        Me.TxtOwntel.TabIndex = 26
        '
        'LbOwntel
        '
        Me.LbOwntel.AutoSize = True
        Me.LbOwntel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwntel.Location = New System.Drawing.Point(6, 346)
        Me.LbOwntel.Name = "LbOwntel"
        Me.LbOwntel.Size = New System.Drawing.Size(48, 13)
        Me.LbOwntel.TabIndex = 563
        Me.LbOwntel.Text = "โทรศัพท์"
        '
        'TxtOwnaddr2
        '
        Me.TxtOwnaddr2.Location = New System.Drawing.Point(549, 317)
        Me.TxtOwnaddr2.MaxLength = 200
        Me.TxtOwnaddr2.Name = "TxtOwnaddr2"
        Me.TxtOwnaddr2.Size = New System.Drawing.Size(439, 20)
        Me.TxtOwnaddr2.TabIndex = 25
        '
        'LbOwnaddr1
        '
        Me.LbOwnaddr1.AutoSize = True
        Me.LbOwnaddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwnaddr1.Location = New System.Drawing.Point(6, 321)
        Me.LbOwnaddr1.Name = "LbOwnaddr1"
        Me.LbOwnaddr1.Size = New System.Drawing.Size(27, 13)
        Me.LbOwnaddr1.TabIndex = 559
        Me.LbOwnaddr1.Text = "ที่อยู่"
        '
        'TxtOwnaddr1
        '
        Me.TxtOwnaddr1.Location = New System.Drawing.Point(155, 317)
        Me.TxtOwnaddr1.MaxLength = 200
        Me.TxtOwnaddr1.Name = "TxtOwnaddr1"
        Me.TxtOwnaddr1.Size = New System.Drawing.Size(385, 20)
        Me.TxtOwnaddr1.TabIndex = 24
        '
        'TxtOwntitle
        '
        Me.TxtOwntitle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOwntitle.Location = New System.Drawing.Point(155, 292)
        Me.TxtOwntitle.MaxLength = 30
        Me.TxtOwntitle.Name = "TxtOwntitle"
        Me.TxtOwntitle.Size = New System.Drawing.Size(214, 20)
        Me.TxtOwntitle.TabIndex = 22
        '
        'LbOwntitle
        '
        Me.LbOwntitle.AutoSize = True
        Me.LbOwntitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwntitle.Location = New System.Drawing.Point(6, 296)
        Me.LbOwntitle.Name = "LbOwntitle"
        Me.LbOwntitle.Size = New System.Drawing.Size(65, 13)
        Me.LbOwntitle.TabIndex = 557
        Me.LbOwntitle.Text = "คำนำหน้าชื่อ"
        '
        'LbOwnname
        '
        Me.LbOwnname.AutoSize = True
        Me.LbOwnname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwnname.Location = New System.Drawing.Point(444, 295)
        Me.LbOwnname.Name = "LbOwnname"
        Me.LbOwnname.Size = New System.Drawing.Size(20, 13)
        Me.LbOwnname.TabIndex = 555
        Me.LbOwnname.Text = "ชื่อ"
        '
        'TxtOwnname
        '
        Me.TxtOwnname.Location = New System.Drawing.Point(549, 292)
        Me.TxtOwnname.MaxLength = 100
        Me.TxtOwnname.Name = "TxtOwnname"
        Me.TxtOwnname.Size = New System.Drawing.Size(439, 20)
        Me.TxtOwnname.TabIndex = 23
        '
        'LbLanddes
        '
        Me.LbLanddes.AutoSize = True
        Me.LbLanddes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLanddes.Location = New System.Drawing.Point(444, 245)
        Me.LbLanddes.Name = "LbLanddes"
        Me.LbLanddes.Size = New System.Drawing.Size(61, 13)
        Me.LbLanddes.TabIndex = 553
        Me.LbLanddes.Text = "รายละเอียด"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label63.Location = New System.Drawing.Point(170, -43)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(61, 13)
        Me.Label63.TabIndex = 552
        Me.Label63.Text = "รายละเอียด"
        '
        'TxtLanddes
        '
        Me.TxtLanddes.Location = New System.Drawing.Point(549, 242)
        Me.TxtLanddes.MaxLength = 100
        Me.TxtLanddes.Name = "TxtLanddes"
        Me.TxtLanddes.Size = New System.Drawing.Size(439, 20)
        Me.TxtLanddes.TabIndex = 20
        '
        'TxtLanddes5
        '
        Me.TxtLanddes5.Location = New System.Drawing.Point(155, 216)
        Me.TxtLanddes5.MaxLength = 150
        Me.TxtLanddes5.Name = "TxtLanddes5"
        Me.TxtLanddes5.Size = New System.Drawing.Size(385, 20)
        Me.TxtLanddes5.TabIndex = 18
        '
        'TxtLanddes4
        '
        Me.TxtLanddes4.Location = New System.Drawing.Point(549, 191)
        Me.TxtLanddes4.MaxLength = 150
        Me.TxtLanddes4.Name = "TxtLanddes4"
        Me.TxtLanddes4.Size = New System.Drawing.Size(439, 20)
        Me.TxtLanddes4.TabIndex = 17
        '
        'TxtLanddes3
        '
        Me.TxtLanddes3.Location = New System.Drawing.Point(155, 191)
        Me.TxtLanddes3.MaxLength = 150
        Me.TxtLanddes3.Name = "TxtLanddes3"
        Me.TxtLanddes3.Size = New System.Drawing.Size(385, 20)
        Me.TxtLanddes3.TabIndex = 16
        '
        'TxtLanddes2
        '
        Me.TxtLanddes2.Location = New System.Drawing.Point(549, 167)
        Me.TxtLanddes2.MaxLength = 150
        Me.TxtLanddes2.Name = "TxtLanddes2"
        Me.TxtLanddes2.Size = New System.Drawing.Size(439, 20)
        Me.TxtLanddes2.TabIndex = 15
        '
        'LbLanddes1
        '
        Me.LbLanddes1.AutoSize = True
        Me.LbLanddes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLanddes1.Location = New System.Drawing.Point(6, 170)
        Me.LbLanddes1.Name = "LbLanddes1"
        Me.LbLanddes1.Size = New System.Drawing.Size(131, 13)
        Me.LbLanddes1.TabIndex = 546
        Me.LbLanddes1.Text = "รายละเอียดอสังหาริมทรัพย์"
        '
        'TxtLanddes1
        '
        Me.TxtLanddes1.Location = New System.Drawing.Point(155, 166)
        Me.TxtLanddes1.MaxLength = 150
        Me.TxtLanddes1.Name = "TxtLanddes1"
        Me.TxtLanddes1.Size = New System.Drawing.Size(385, 20)
        Me.TxtLanddes1.TabIndex = 14
        '
        'BtnSeekArcard
        '
        Me.BtnSeekArcard.Image = CType(resources.GetObject("BtnSeekArcard.Image"), System.Drawing.Image)
        Me.BtnSeekArcard.Location = New System.Drawing.Point(712, 392)
        Me.BtnSeekArcard.Name = "BtnSeekArcard"
        Me.BtnSeekArcard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcard.TabIndex = 544
        Me.BtnSeekArcard.TabStop = False
        Me.BtnSeekArcard.UseVisualStyleBackColor = True
        '
        'TxtOwncode
        '
        Me.TxtOwncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOwncode.Location = New System.Drawing.Point(155, 267)
        Me.TxtOwncode.MaxLength = 30
        Me.TxtOwncode.Name = "TxtOwncode"
        Me.TxtOwncode.Size = New System.Drawing.Size(181, 20)
        Me.TxtOwncode.TabIndex = 21
        '
        'BtnSeekOwncode
        '
        Me.BtnSeekOwncode.Image = CType(resources.GetObject("BtnSeekOwncode.Image"), System.Drawing.Image)
        Me.BtnSeekOwncode.Location = New System.Drawing.Point(342, 266)
        Me.BtnSeekOwncode.Name = "BtnSeekOwncode"
        Me.BtnSeekOwncode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekOwncode.TabIndex = 542
        Me.BtnSeekOwncode.TabStop = False
        Me.BtnSeekOwncode.UseVisualStyleBackColor = True
        '
        'LbOwncode
        '
        Me.LbOwncode.AutoSize = True
        Me.LbOwncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwncode.Location = New System.Drawing.Point(6, 271)
        Me.LbOwncode.Name = "LbOwncode"
        Me.LbOwncode.Size = New System.Drawing.Size(83, 13)
        Me.LbOwncode.TabIndex = 541
        Me.LbOwncode.Text = "รหัสผู้ครอบครอง"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefproduct.Location = New System.Drawing.Point(549, 394)
        Me.TxtRefproduct.MaxLength = 30
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(154, 20)
        Me.TxtRefproduct.TabIndex = 29
        '
        'LbRefproduct
        '
        Me.LbRefproduct.AutoSize = True
        Me.LbRefproduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefproduct.Location = New System.Drawing.Point(444, 400)
        Me.LbRefproduct.Name = "LbRefproduct"
        Me.LbRefproduct.Size = New System.Drawing.Size(60, 13)
        Me.LbRefproduct.TabIndex = 538
        Me.LbRefproduct.Text = "เลขที่สัญญา"
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(6, 372)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 535
        Me.LbComments.Text = "หมายเหตุ"
        '
        'TxtLandzone
        '
        Me.TxtLandzone.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtLandzone.Location = New System.Drawing.Point(155, 242)
        Me.TxtLandzone.MaxLength = 30
        Me.TxtLandzone.Name = "TxtLandzone"
        Me.TxtLandzone.Size = New System.Drawing.Size(181, 20)
        Me.TxtLandzone.TabIndex = 19
        '
        'BtnSeekLandzone
        '
        Me.BtnSeekLandzone.Image = CType(resources.GetObject("BtnSeekLandzone.Image"), System.Drawing.Image)
        Me.BtnSeekLandzone.Location = New System.Drawing.Point(342, 241)
        Me.BtnSeekLandzone.Name = "BtnSeekLandzone"
        Me.BtnSeekLandzone.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekLandzone.TabIndex = 532
        Me.BtnSeekLandzone.TabStop = False
        Me.BtnSeekLandzone.UseVisualStyleBackColor = True
        '
        'LbLandzone
        '
        Me.LbLandzone.AutoSize = True
        Me.LbLandzone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLandzone.Location = New System.Drawing.Point(6, 246)
        Me.LbLandzone.Name = "LbLandzone"
        Me.LbLandzone.Size = New System.Drawing.Size(93, 13)
        Me.LbLandzone.TabIndex = 531
        Me.LbLandzone.Text = "รหัสที่ตั้งหลักทรัพย์"
        '
        'ComboProperty_stock
        '
        Me.ComboProperty_stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboProperty_stock.FormattingEnabled = True
        Me.ComboProperty_stock.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboProperty_stock.Location = New System.Drawing.Point(549, 446)
        Me.ComboProperty_stock.Name = "ComboProperty_stock"
        Me.ComboProperty_stock.Size = New System.Drawing.Size(154, 21)
        Me.ComboProperty_stock.TabIndex = 34
        '
        'LbProperty_stock
        '
        Me.LbProperty_stock.AutoSize = True
        Me.LbProperty_stock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_stock.Location = New System.Drawing.Point(444, 450)
        Me.LbProperty_stock.Name = "LbProperty_stock"
        Me.LbProperty_stock.Size = New System.Drawing.Size(96, 13)
        Me.LbProperty_stock.TabIndex = 524
        Me.LbProperty_stock.Text = "สถานะการตัดสต๊อก"
        '
        'ComboArcardtype
        '
        Me.ComboArcardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArcardtype.FormattingEnabled = True
        Me.ComboArcardtype.Items.AddRange(New Object() {"1 = สินเชื่อดอกเบี้ยคงที่", "2 = สินเชื่อลดต้นลดดอก", "3 = สินเชื่อเงินกู้"})
        Me.ComboArcardtype.Location = New System.Drawing.Point(155, 394)
        Me.ComboArcardtype.Name = "ComboArcardtype"
        Me.ComboArcardtype.Size = New System.Drawing.Size(181, 21)
        Me.ComboArcardtype.TabIndex = 28
        '
        'LbArcardtype
        '
        Me.LbArcardtype.AutoSize = True
        Me.LbArcardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArcardtype.Location = New System.Drawing.Point(6, 397)
        Me.LbArcardtype.Name = "LbArcardtype"
        Me.LbArcardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbArcardtype.TabIndex = 522
        Me.LbArcardtype.Text = "ชนิดการ์ด"
        '
        'TxtProperty_price
        '
        Me.TxtProperty_price.Location = New System.Drawing.Point(155, 421)
        Me.TxtProperty_price.Name = "TxtProperty_price"
        Me.TxtProperty_price.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtProperty_price.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtProperty_price.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProperty_price.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProperty_price.Properties.EditFormat.FormatString = "n2"
        Me.TxtProperty_price.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProperty_price.Properties.NullText = "0.00"
        Me.TxtProperty_price.Size = New System.Drawing.Size(181, 20)
        Me.TxtProperty_price.TabIndex = 30
        '
        'LbProperty_price
        '
        Me.LbProperty_price.AutoSize = True
        Me.LbProperty_price.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_price.Location = New System.Drawing.Point(6, 424)
        Me.LbProperty_price.Name = "LbProperty_price"
        Me.LbProperty_price.Size = New System.Drawing.Size(48, 13)
        Me.LbProperty_price.TabIndex = 503
        Me.LbProperty_price.Text = "ราคาขาย"
        Me.LbProperty_price.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtProperty_cost
        '
        Me.TxtProperty_cost.Location = New System.Drawing.Point(549, 420)
        Me.TxtProperty_cost.Name = "TxtProperty_cost"
        Me.TxtProperty_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtProperty_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtProperty_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProperty_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProperty_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtProperty_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProperty_cost.Properties.NullText = "0.00"
        Me.TxtProperty_cost.Size = New System.Drawing.Size(154, 20)
        Me.TxtProperty_cost.TabIndex = 31
        '
        'LbProperty_cost
        '
        Me.LbProperty_cost.AutoSize = True
        Me.LbProperty_cost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_cost.Location = New System.Drawing.Point(444, 424)
        Me.LbProperty_cost.Name = "LbProperty_cost"
        Me.LbProperty_cost.Size = New System.Drawing.Size(45, 13)
        Me.LbProperty_cost.TabIndex = 490
        Me.LbProperty_cost.Text = "ราคาทุน"
        Me.LbProperty_cost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbProperty_part
        '
        Me.LbProperty_part.AutoSize = True
        Me.LbProperty_part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_part.Location = New System.Drawing.Point(444, 40)
        Me.LbProperty_part.Name = "LbProperty_part"
        Me.LbProperty_part.Size = New System.Drawing.Size(44, 13)
        Me.LbProperty_part.TabIndex = 484
        Me.LbProperty_part.Text = "ประเภท"
        '
        'TxtProperty_part
        '
        Me.TxtProperty_part.Location = New System.Drawing.Point(549, 37)
        Me.TxtProperty_part.MaxLength = 100
        Me.TxtProperty_part.Name = "TxtProperty_part"
        Me.TxtProperty_part.Size = New System.Drawing.Size(439, 20)
        Me.TxtProperty_part.TabIndex = 4
        '
        'TxtPropertyID
        '
        Me.TxtPropertyID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPropertyID.Location = New System.Drawing.Point(155, 10)
        Me.TxtPropertyID.MaxLength = 30
        Me.TxtPropertyID.Name = "TxtPropertyID"
        Me.TxtPropertyID.Size = New System.Drawing.Size(181, 20)
        Me.TxtPropertyID.TabIndex = 0
        '
        'TxtProperty_code
        '
        Me.TxtProperty_code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtProperty_code.Location = New System.Drawing.Point(155, 36)
        Me.TxtProperty_code.MaxLength = 30
        Me.TxtProperty_code.Name = "TxtProperty_code"
        Me.TxtProperty_code.Size = New System.Drawing.Size(181, 20)
        Me.TxtProperty_code.TabIndex = 3
        '
        'BtnSeekProperty_code
        '
        Me.BtnSeekProperty_code.Image = CType(resources.GetObject("BtnSeekProperty_code.Image"), System.Drawing.Image)
        Me.BtnSeekProperty_code.Location = New System.Drawing.Point(342, 35)
        Me.BtnSeekProperty_code.Name = "BtnSeekProperty_code"
        Me.BtnSeekProperty_code.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekProperty_code.TabIndex = 442
        Me.BtnSeekProperty_code.TabStop = False
        Me.BtnSeekProperty_code.UseVisualStyleBackColor = True
        '
        'LbPropertyID
        '
        Me.LbPropertyID.AutoSize = True
        Me.LbPropertyID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPropertyID.Location = New System.Drawing.Point(6, 13)
        Me.LbPropertyID.Name = "LbPropertyID"
        Me.LbPropertyID.Size = New System.Drawing.Size(79, 13)
        Me.LbPropertyID.TabIndex = 405
        Me.LbPropertyID.Text = "เลขที่หลักทรัพย์"
        '
        'BtnSeekProperty
        '
        Me.BtnSeekProperty.Image = CType(resources.GetObject("BtnSeekProperty.Image"), System.Drawing.Image)
        Me.BtnSeekProperty.Location = New System.Drawing.Point(342, 9)
        Me.BtnSeekProperty.Name = "BtnSeekProperty"
        Me.BtnSeekProperty.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekProperty.TabIndex = 401
        Me.BtnSeekProperty.TabStop = False
        Me.BtnSeekProperty.UseVisualStyleBackColor = True
        '
        'LbProperty_code
        '
        Me.LbProperty_code.AutoSize = True
        Me.LbProperty_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProperty_code.Location = New System.Drawing.Point(6, 40)
        Me.LbProperty_code.Name = "LbProperty_code"
        Me.LbProperty_code.Size = New System.Drawing.Size(63, 13)
        Me.LbProperty_code.TabIndex = 409
        Me.LbProperty_code.Text = "รหัสประเภท"
        '
        'GridView6
        '
        Me.GridView6.Name = "GridView6"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.BtnOpenWeb)
        Me.TabPage3.Controls.Add(Me.BtnSeekMap)
        Me.TabPage3.Controls.Add(Me.LbLongitude)
        Me.TabPage3.Controls.Add(Me.LbLatitude)
        Me.TabPage3.Controls.Add(Me.TxtLongitude)
        Me.TabPage3.Controls.Add(Me.TxtLatitude)
        Me.TabPage3.Controls.Add(Me.WebBrowser)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 518)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "    แผนที่    "
        '
        'BtnOpenWeb
        '
        Me.BtnOpenWeb.Image = CType(resources.GetObject("BtnOpenWeb.Image"), System.Drawing.Image)
        Me.BtnOpenWeb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenWeb.Location = New System.Drawing.Point(684, 10)
        Me.BtnOpenWeb.Name = "BtnOpenWeb"
        Me.BtnOpenWeb.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenWeb.TabIndex = 18
        Me.BtnOpenWeb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenWeb.UseVisualStyleBackColor = True
        '
        'BtnSeekMap
        '
        Me.BtnSeekMap.Image = CType(resources.GetObject("BtnSeekMap.Image"), System.Drawing.Image)
        Me.BtnSeekMap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekMap.Location = New System.Drawing.Point(651, 10)
        Me.BtnSeekMap.Name = "BtnSeekMap"
        Me.BtnSeekMap.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMap.TabIndex = 17
        Me.BtnSeekMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekMap.UseVisualStyleBackColor = True
        '
        'LbLongitude
        '
        Me.LbLongitude.AutoSize = True
        Me.LbLongitude.Location = New System.Drawing.Point(330, 15)
        Me.LbLongitude.Name = "LbLongitude"
        Me.LbLongitude.Size = New System.Drawing.Size(44, 13)
        Me.LbLongitude.TabIndex = 16
        Me.LbLongitude.Text = "ลองติจูด"
        '
        'LbLatitude
        '
        Me.LbLatitude.AutoSize = True
        Me.LbLatitude.Location = New System.Drawing.Point(15, 15)
        Me.LbLatitude.Name = "LbLatitude"
        Me.LbLatitude.Size = New System.Drawing.Size(38, 13)
        Me.LbLatitude.TabIndex = 15
        Me.LbLatitude.Text = "ละติจูด"
        '
        'TxtLongitude
        '
        Me.TxtLongitude.Location = New System.Drawing.Point(390, 12)
        Me.TxtLongitude.MaxLength = 50
        Me.TxtLongitude.Name = "TxtLongitude"
        Me.TxtLongitude.Size = New System.Drawing.Size(255, 20)
        Me.TxtLongitude.TabIndex = 13
        '
        'TxtLatitude
        '
        Me.TxtLatitude.Location = New System.Drawing.Point(71, 12)
        Me.TxtLatitude.MaxLength = 50
        Me.TxtLatitude.Name = "TxtLatitude"
        Me.TxtLatitude.Size = New System.Drawing.Size(253, 20)
        Me.TxtLatitude.TabIndex = 12
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(8, 39)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(980, 471)
        Me.WebBrowser.TabIndex = 14
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "book_green.png")
        Me.ImageList.Images.SetKeyName(2, "earth_view.png")
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(369, 65)
        Me.TextBox4.MaxLength = 100
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(451, 20)
        Me.TextBox4.TabIndex = 534
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(302, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 533
        Me.Label4.Text = "บัตร"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(369, 37)
        Me.TextBox5.MaxLength = 80
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(181, 20)
        Me.TextBox5.TabIndex = 530
        '
        'TextBox6
        '
        Me.TextBox6.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox6.Location = New System.Drawing.Point(102, 36)
        Me.TextBox6.MaxLength = 15
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(147, 20)
        Me.TextBox6.TabIndex = 529
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(255, 35)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(27, 23)
        Me.Button2.TabIndex = 532
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label27.Location = New System.Drawing.Point(8, 40)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 13)
        Me.Label27.TabIndex = 531
        Me.Label27.Text = "รหัสยี่ห้อ"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label28.Location = New System.Drawing.Point(7, 316)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(36, 13)
        Me.Label28.TabIndex = 528
        Me.Label28.Text = "E-Mail"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(116, 312)
        Me.TextBox7.MaxLength = 80
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(314, 20)
        Me.TextBox7.TabIndex = 19
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(337, 424)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 526
        Me.Label29.Text = "เตือนด้วย SMS"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(438, 420)
        Me.TextBox8.MaxLength = 30
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(383, 20)
        Me.TextBox8.TabIndex = 27
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboBox1.Location = New System.Drawing.Point(116, 448)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox1.TabIndex = 28
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label30.Location = New System.Drawing.Point(7, 452)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(57, 13)
        Me.Label30.TabIndex = 524
        Me.Label30.Text = "ระดับลูกค้า"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"1 = บ้านตัวเอง", "2 = เช่า", "3 = อาศัย", "4 = อื่นๆ"})
        Me.ComboBox2.Location = New System.Drawing.Point(116, 420)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox2.TabIndex = 26
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label33.Location = New System.Drawing.Point(7, 424)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(62, 13)
        Me.Label33.TabIndex = 522
        Me.Label33.Text = "ลักษณะที่อยู่"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label34.Location = New System.Drawing.Point(337, 397)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(98, 13)
        Me.Label34.TabIndex = 520
        Me.Label34.Text = "เบอร์แฟกซ์ที่ทำงาน"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(438, 393)
        Me.TextBox9.MaxLength = 50
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(383, 20)
        Me.TextBox9.TabIndex = 25
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label35.Location = New System.Drawing.Point(7, 397)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 13)
        Me.Label35.TabIndex = 518
        Me.Label35.Text = "เบอร์โทรศัพท์ที่ทำงาน"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(116, 393)
        Me.TextBox10.MaxLength = 50
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(180, 20)
        Me.TextBox10.TabIndex = 24
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(438, 366)
        Me.TextBox11.MaxLength = 100
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(383, 20)
        Me.TextBox11.TabIndex = 23
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(116, 366)
        Me.TextBox12.MaxLength = 100
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(314, 20)
        Me.TextBox12.TabIndex = 22
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label36.Location = New System.Drawing.Point(7, 370)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(64, 13)
        Me.Label36.TabIndex = 514
        Me.Label36.Text = "ที่อยู่ที่ทำงาน"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(438, 339)
        Me.TextBox13.MaxLength = 100
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(383, 20)
        Me.TextBox13.TabIndex = 21
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(116, 339)
        Me.TextBox14.MaxLength = 100
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(314, 20)
        Me.TextBox14.TabIndex = 20
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label37.Location = New System.Drawing.Point(7, 343)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(66, 13)
        Me.Label37.TabIndex = 511
        Me.Label37.Text = "ที่อยู่ตามบัตร"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label38.Location = New System.Drawing.Point(337, 289)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(61, 13)
        Me.Label38.TabIndex = 510
        Me.Label38.Text = "เบอร์แฟกซ์"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(438, 285)
        Me.TextBox15.MaxLength = 50
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(383, 20)
        Me.TextBox15.TabIndex = 18
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label39.Location = New System.Drawing.Point(7, 289)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(72, 13)
        Me.Label39.TabIndex = 508
        Me.Label39.Text = "เบอร์โทรศัพท์"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(116, 285)
        Me.TextBox16.MaxLength = 50
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(180, 20)
        Me.TextBox16.TabIndex = 17
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(438, 258)
        Me.TextBox17.MaxLength = 100
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(383, 20)
        Me.TextBox17.TabIndex = 16
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(116, 258)
        Me.TextBox18.MaxLength = 100
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(314, 20)
        Me.TextBox18.TabIndex = 15
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label40.Location = New System.Drawing.Point(7, 262)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(74, 13)
        Me.Label40.TabIndex = 504
        Me.Label40.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'CalcEdit1
        '
        Me.CalcEdit1.Location = New System.Drawing.Point(116, 231)
        Me.CalcEdit1.Name = "CalcEdit1"
        Me.CalcEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEdit1.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.CalcEdit1.Properties.DisplayFormat.FormatString = "n2"
        Me.CalcEdit1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit1.Properties.EditFormat.FormatString = "n2"
        Me.CalcEdit1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit1.Properties.NullText = "0.00"
        Me.CalcEdit1.Size = New System.Drawing.Size(180, 20)
        Me.CalcEdit1.TabIndex = 14
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label41.Location = New System.Drawing.Point(7, 235)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(99, 13)
        Me.Label41.TabIndex = 503
        Me.Label41.Text = "รายได้ต่อเดือน"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(438, 204)
        Me.TextBox19.MaxLength = 80
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(184, 20)
        Me.TextBox19.TabIndex = 13
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label42.Location = New System.Drawing.Point(337, 208)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(33, 13)
        Me.Label42.TabIndex = 500
        Me.Label42.Text = "อาชีพ"
        '
        'CalcEdit2
        '
        Me.CalcEdit2.Location = New System.Drawing.Point(116, 204)
        Me.CalcEdit2.Name = "CalcEdit2"
        Me.CalcEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEdit2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.CalcEdit2.Properties.DisplayFormat.FormatString = "n2"
        Me.CalcEdit2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit2.Properties.EditFormat.FormatString = "n2"
        Me.CalcEdit2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit2.Properties.NullText = "0.00"
        Me.CalcEdit2.Size = New System.Drawing.Size(180, 20)
        Me.CalcEdit2.TabIndex = 12
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label43.Location = New System.Drawing.Point(7, 208)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(99, 13)
        Me.Label43.TabIndex = 499
        Me.Label43.Text = "จำนวนบุตร"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(438, 177)
        Me.TextBox20.MaxLength = 80
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(184, 20)
        Me.TextBox20.TabIndex = 11
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label44.Location = New System.Drawing.Point(306, 68)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(62, 13)
        Me.Label44.TabIndex = 496
        Me.Label44.Text = "ลักษณะอื่นๆ"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label45.Location = New System.Drawing.Point(337, 181)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(52, 13)
        Me.Label45.TabIndex = 494
        Me.Label45.Text = "ชื่อคู่สมรส"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label46.Location = New System.Drawing.Point(7, 181)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(97, 13)
        Me.Label46.TabIndex = 492
        Me.Label46.Text = "คำนำหน้าชื่อคู่สมรส"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(116, 177)
        Me.TextBox21.MaxLength = 30
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(180, 20)
        Me.TextBox21.TabIndex = 10
        '
        'CalcEdit3
        '
        Me.CalcEdit3.Location = New System.Drawing.Point(116, 150)
        Me.CalcEdit3.Name = "CalcEdit3"
        Me.CalcEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEdit3.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.CalcEdit3.Properties.DisplayFormat.FormatString = "n2"
        Me.CalcEdit3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit3.Properties.EditFormat.FormatString = "n2"
        Me.CalcEdit3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit3.Properties.NullText = "0.00"
        Me.CalcEdit3.Size = New System.Drawing.Size(180, 20)
        Me.CalcEdit3.TabIndex = 8
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label47.Location = New System.Drawing.Point(7, 154)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(99, 13)
        Me.Label47.TabIndex = 490
        Me.Label47.Text = "อายุ"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label48.Location = New System.Drawing.Point(567, 15)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(70, 13)
        Me.Label48.TabIndex = 484
        Me.Label48.Text = "ประเภทสินค้า"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(647, 11)
        Me.TextBox22.MaxLength = 80
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(174, 20)
        Me.TextBox22.TabIndex = 2
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label49.Location = New System.Drawing.Point(8, 67)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(13, 13)
        Me.Label49.TabIndex = 478
        Me.Label49.Text = "สี"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(647, 40)
        Me.TextBox23.MaxLength = 80
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(174, 20)
        Me.TextBox23.TabIndex = 5
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(103, 64)
        Me.TextBox24.MaxLength = 30
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(180, 20)
        Me.TextBox24.TabIndex = 4
        '
        'TextBox25
        '
        Me.TextBox25.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox25.Location = New System.Drawing.Point(102, 10)
        Me.TextBox25.MaxLength = 20
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(147, 20)
        Me.TextBox25.TabIndex = 0
        '
        'TextBox26
        '
        Me.TextBox26.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox26.Location = New System.Drawing.Point(369, 10)
        Me.TextBox26.MaxLength = 15
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(147, 20)
        Me.TextBox26.TabIndex = 1
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"1 = โสด", "2 = สมรส", "3 = หย่า"})
        Me.ComboBox3.Location = New System.Drawing.Point(102, 90)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(180, 21)
        Me.ComboBox3.TabIndex = 9
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(523, 9)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(27, 23)
        Me.Button3.TabIndex = 442
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label50.Location = New System.Drawing.Point(11, 93)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(38, 13)
        Me.Label50.TabIndex = 436
        Me.Label50.Text = "สถานะ"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label51.Location = New System.Drawing.Point(567, 47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(21, 13)
        Me.Label51.TabIndex = 435
        Me.Label51.Text = "รุ่น"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label52.Location = New System.Drawing.Point(6, 14)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(79, 13)
        Me.Label52.TabIndex = 405
        Me.Label52.Text = "หมายเลขเครื่อง"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(256, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(27, 23)
        Me.Button4.TabIndex = 401
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label53.Location = New System.Drawing.Point(302, 15)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(63, 13)
        Me.Label53.TabIndex = 409
        Me.Label53.Text = "รหัสประเภท"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(256, 287)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 544
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(575, 348)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 13)
        Me.Label12.TabIndex = 543
        Me.Label12.Text = "สถานที่เก็บ"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(646, 344)
        Me.TextBox1.MaxLength = 100
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(174, 20)
        Me.TextBox1.TabIndex = 16
        '
        'TextBox2
        '
        Me.TextBox2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox2.Location = New System.Drawing.Point(378, 344)
        Me.TextBox2.MaxLength = 15
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(139, 20)
        Me.TextBox2.TabIndex = 15
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(522, 343)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(27, 23)
        Me.Button5.TabIndex = 542
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label13.Location = New System.Drawing.Point(299, 348)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 541
        Me.Label13.Text = "รหัสสถานที่เก็บ"
        '
        'TextBox3
        '
        Me.TextBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox3.Location = New System.Drawing.Point(103, 288)
        Me.TextBox3.MaxLength = 20
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(147, 20)
        Me.TextBox3.TabIndex = 10
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 292)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 538
        Me.Label15.Text = "เลขที่สัญญา"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(378, 259)
        Me.TextBox27.MaxLength = 100
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(443, 20)
        Me.TextBox27.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(299, 263)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 13)
        Me.Label16.TabIndex = 535
        Me.Label16.Text = "หมายเหตุ"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(378, 231)
        Me.TextBox28.MaxLength = 100
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(443, 20)
        Me.TextBox28.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(299, 207)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 533
        Me.Label17.Text = "ยี่ห้อ"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(378, 203)
        Me.TextBox29.MaxLength = 80
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(171, 20)
        Me.TextBox29.TabIndex = 4
        '
        'TextBox30
        '
        Me.TextBox30.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox30.Location = New System.Drawing.Point(103, 203)
        Me.TextBox30.MaxLength = 15
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(147, 20)
        Me.TextBox30.TabIndex = 3
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(256, 202)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(27, 23)
        Me.Button6.TabIndex = 532
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 207)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 531
        Me.Label18.Text = "รหัสยี่ห้อ"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboBox4.Location = New System.Drawing.Point(103, 344)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(179, 21)
        Me.ComboBox4.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 348)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 13)
        Me.Label19.TabIndex = 524
        Me.Label19.Text = "สถานะการตัดสต๊อก"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"1 = การ์ดเช่าซื้อ", "2 = การ์ดเงินกู้"})
        Me.ComboBox5.Location = New System.Drawing.Point(378, 288)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(171, 21)
        Me.ComboBox5.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(299, 292)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 13)
        Me.Label20.TabIndex = 522
        Me.Label20.Text = "ชนิดการ์ด"
        '
        'CalcEdit4
        '
        Me.CalcEdit4.Location = New System.Drawing.Point(378, 316)
        Me.CalcEdit4.Name = "CalcEdit4"
        Me.CalcEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEdit4.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.CalcEdit4.Properties.DisplayFormat.FormatString = "n2"
        Me.CalcEdit4.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit4.Properties.EditFormat.FormatString = "n2"
        Me.CalcEdit4.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit4.Properties.NullText = "0.00"
        Me.CalcEdit4.Size = New System.Drawing.Size(171, 20)
        Me.CalcEdit4.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(299, 320)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(99, 13)
        Me.Label21.TabIndex = 503
        Me.Label21.Text = "ราคาขาย"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label24.Location = New System.Drawing.Point(299, 235)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(62, 13)
        Me.Label24.TabIndex = 496
        Me.Label24.Text = "ลักษณะอื่นๆ"
        '
        'CalcEdit5
        '
        Me.CalcEdit5.Location = New System.Drawing.Point(103, 316)
        Me.CalcEdit5.Name = "CalcEdit5"
        Me.CalcEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CalcEdit5.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.CalcEdit5.Properties.DisplayFormat.FormatString = "n2"
        Me.CalcEdit5.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit5.Properties.EditFormat.FormatString = "n2"
        Me.CalcEdit5.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CalcEdit5.Properties.NullText = "0.00"
        Me.CalcEdit5.Size = New System.Drawing.Size(179, 20)
        Me.CalcEdit5.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 320)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 13)
        Me.Label25.TabIndex = 490
        Me.Label25.Text = "ราคาทุน"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label56.Location = New System.Drawing.Point(299, 39)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(44, 13)
        Me.Label56.TabIndex = 484
        Me.Label56.Text = "ประเภท"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(375, 35)
        Me.TextBox31.MaxLength = 80
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(445, 20)
        Me.TextBox31.TabIndex = 2
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label57.Location = New System.Drawing.Point(8, 209)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(13, 13)
        Me.Label57.TabIndex = 478
        Me.Label57.Text = "สี"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(647, 203)
        Me.TextBox32.MaxLength = 50
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(174, 20)
        Me.TextBox32.TabIndex = 5
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(103, 231)
        Me.TextBox33.MaxLength = 50
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(179, 20)
        Me.TextBox33.TabIndex = 6
        '
        'TextBox34
        '
        Me.TextBox34.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox34.Location = New System.Drawing.Point(103, 10)
        Me.TextBox34.MaxLength = 30
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(147, 20)
        Me.TextBox34.TabIndex = 0
        '
        'TextBox35
        '
        Me.TextBox35.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox35.Location = New System.Drawing.Point(103, 35)
        Me.TextBox35.MaxLength = 15
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(147, 20)
        Me.TextBox35.TabIndex = 1
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว"})
        Me.ComboBox6.Location = New System.Drawing.Point(103, 259)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(179, 21)
        Me.ComboBox6.TabIndex = 8
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(256, 34)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(27, 23)
        Me.Button7.TabIndex = 442
        Me.Button7.TabStop = False
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label58.Location = New System.Drawing.Point(6, 263)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(38, 13)
        Me.Label58.TabIndex = 436
        Me.Label58.Text = "สถานะ"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label59.Location = New System.Drawing.Point(575, 207)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(21, 13)
        Me.Label59.TabIndex = 435
        Me.Label59.Text = "รุ่น"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label60.Location = New System.Drawing.Point(6, 14)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(79, 13)
        Me.Label60.TabIndex = 405
        Me.Label60.Text = "เลขที่หลักทรัพย์"
        '
        'Button8
        '
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(256, 9)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(27, 23)
        Me.Button8.TabIndex = 401
        Me.Button8.TabStop = False
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label61.Location = New System.Drawing.Point(6, 39)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(63, 13)
        Me.Label61.TabIndex = 409
        Me.Label61.Text = "รหัสประเภท"
        '
        'Frm_property
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_property"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกหลักทรัพย์ประเภทอสังหาริมทรัพย์"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPictureadd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtProfit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBank_estprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtProperty_estprice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtProperty_price.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtProperty_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.CalcEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
