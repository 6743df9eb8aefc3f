Partial Class Frm_other
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_other))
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
        Me.BtnRef = New System.Windows.Forms.Button()
        Me.BtnRemove = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Picturedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Picturepath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpPictureadd = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Pictures = New System.Windows.Forms.PictureBox()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtProfit = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProfit = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TxtOtherdes5 = New System.Windows.Forms.TextBox()
        Me.TxtOther_count = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtOtherdes4 = New System.Windows.Forms.TextBox()
        Me.BtnSeekArcard = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtOther_locationdes = New System.Windows.Forms.TextBox()
        Me.TxtOther_locationcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekOther_locationcode = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtRefproduct = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TxtOtherdes3 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtOther_brand = New System.Windows.Forms.TextBox()
        Me.TxtOther_brandcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekOther_brandcode = New System.Windows.Forms.Button()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ComboOther_stock = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.ComboArcardtype = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TxtOther_price = New DevExpress.XtraEditors.CalcEdit()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtOther_cost = New DevExpress.XtraEditors.CalcEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtOther_part = New System.Windows.Forms.TextBox()
        Me.TxtOtherdes1 = New System.Windows.Forms.TextBox()
        Me.TxtOtherdes2 = New System.Windows.Forms.TextBox()
        Me.TxtOtherID = New System.Windows.Forms.TextBox()
        Me.TxtOther_code = New System.Windows.Forms.TextBox()
        Me.ComboOther_status = New System.Windows.Forms.ComboBox()
        Me.BtnSeekOther_code = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnSeekOtherID = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabControl = New System.Windows.Forms.TabControl()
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
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPictureadd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pictures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtProfit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOther_price.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtOther_cost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        CType(Me.CalcEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalcEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabPage2.Controls.Add(Me.BtnRef)
        Me.TabPage2.Controls.Add(Me.BtnRemove)
        Me.TabPage2.Controls.Add(Me.BtnAdd)
        Me.TabPage2.Controls.Add(Me.GridControl)
        Me.TabPage2.Controls.Add(Me.Pictures)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 518)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "   ที่เก็บแฟ้มรูปภาพ"
        '
        'BtnRef
        '
        Me.BtnRef.Image = CType(resources.GetObject("BtnRef.Image"), System.Drawing.Image)
        Me.BtnRef.Location = New System.Drawing.Point(74, 166)
        Me.BtnRef.Name = "BtnRef"
        Me.BtnRef.Size = New System.Drawing.Size(27, 23)
        Me.BtnRef.TabIndex = 192
        Me.BtnRef.TabStop = False
        Me.BtnRef.UseVisualStyleBackColor = True
        '
        'BtnRemove
        '
        Me.BtnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemove.ForeColor = System.Drawing.Color.Red
        Me.BtnRemove.Location = New System.Drawing.Point(41, 166)
        Me.BtnRemove.Name = "BtnRemove"
        Me.BtnRemove.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemove.TabIndex = 190
        Me.BtnRemove.TabStop = False
        Me.BtnRemove.Text = "-"
        Me.BtnRemove.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdd.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdd.Location = New System.Drawing.Point(8, 166)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdd.TabIndex = 189
        Me.BtnAdd.TabStop = False
        Me.BtnAdd.Text = "+"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 9)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPictureadd})
        Me.GridControl.Size = New System.Drawing.Size(980, 151)
        Me.GridControl.TabIndex = 188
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
        Me.Picturedes.Width = 394
        '
        'Picturepath
        '
        Me.Picturepath.Caption = "แฟ้มที่เก็บ"
        Me.Picturepath.ColumnEdit = Me.RpPictureadd
        Me.Picturepath.FieldName = "Picturepath"
        Me.Picturepath.Name = "Picturepath"
        Me.Picturepath.Visible = True
        Me.Picturepath.VisibleIndex = 1
        Me.Picturepath.Width = 418
        '
        'RpPictureadd
        '
        Me.RpPictureadd.AutoHeight = False
        Me.RpPictureadd.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpPictureadd.Name = "RpPictureadd"
        '
        'Pictures
        '
        Me.Pictures.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Pictures.Location = New System.Drawing.Point(107, 166)
        Me.Pictures.Name = "Pictures"
        Me.Pictures.Size = New System.Drawing.Size(881, 345)
        Me.Pictures.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pictures.TabIndex = 191
        Me.Pictures.TabStop = False
        '
        'GridView5
        '
        Me.GridView5.Name = "GridView5"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtProfit)
        Me.TabPage1.Controls.Add(Me.LbProfit)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtOtherdes5)
        Me.TabPage1.Controls.Add(Me.TxtOther_count)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtOtherdes4)
        Me.TabPage1.Controls.Add(Me.BtnSeekArcard)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.TxtOther_locationdes)
        Me.TabPage1.Controls.Add(Me.TxtOther_locationcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekOther_locationcode)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.TxtOtherdes3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtOther_brand)
        Me.TabPage1.Controls.Add(Me.TxtOther_brandcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekOther_brandcode)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.ComboOther_stock)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.ComboArcardtype)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.TxtOther_price)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtOther_cost)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtOther_part)
        Me.TabPage1.Controls.Add(Me.TxtOtherdes1)
        Me.TabPage1.Controls.Add(Me.TxtOtherdes2)
        Me.TabPage1.Controls.Add(Me.TxtOtherID)
        Me.TabPage1.Controls.Add(Me.TxtOther_code)
        Me.TabPage1.Controls.Add(Me.ComboOther_status)
        Me.TabPage1.Controls.Add(Me.BtnSeekOther_code)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.BtnSeekOtherID)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดหลักทรัพย์ประเภทอื่นๆ  "
        '
        'TxtProfit
        '
        Me.TxtProfit.Location = New System.Drawing.Point(117, 379)
        Me.TxtProfit.Name = "TxtProfit"
        Me.TxtProfit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtProfit.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtProfit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProfit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProfit.Properties.EditFormat.FormatString = "n2"
        Me.TxtProfit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtProfit.Properties.NullText = "0.00"
        Me.TxtProfit.Size = New System.Drawing.Size(202, 20)
        Me.TxtProfit.TabIndex = 556
        '
        'LbProfit
        '
        Me.LbProfit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbProfit.Location = New System.Drawing.Point(8, 382)
        Me.LbProfit.Name = "LbProfit"
        Me.LbProfit.Size = New System.Drawing.Size(65, 13)
        Me.LbProfit.TabIndex = 557
        Me.LbProfit.Text = "กำไรขั้นต้น"
        Me.LbProfit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 145)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 555
        Me.Label15.Text = "รายละเอียด"
        '
        'TxtOtherdes5
        '
        Me.TxtOtherdes5.Location = New System.Drawing.Point(117, 246)
        Me.TxtOtherdes5.MaxLength = 150
        Me.TxtOtherdes5.Name = "TxtOtherdes5"
        Me.TxtOtherdes5.Size = New System.Drawing.Size(557, 20)
        Me.TxtOtherdes5.TabIndex = 9
        '
        'TxtOther_count
        '
        Me.TxtOther_count.Location = New System.Drawing.Point(470, 379)
        Me.TxtOther_count.MaxLength = 30
        Me.TxtOther_count.Name = "TxtOther_count"
        Me.TxtOther_count.Size = New System.Drawing.Size(204, 20)
        Me.TxtOther_count.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(372, 382)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 547
        Me.Label9.Text = "หน่วยนับ"
        '
        'TxtOtherdes4
        '
        Me.TxtOtherdes4.Location = New System.Drawing.Point(117, 220)
        Me.TxtOtherdes4.MaxLength = 150
        Me.TxtOtherdes4.Name = "TxtOtherdes4"
        Me.TxtOtherdes4.Size = New System.Drawing.Size(557, 20)
        Me.TxtOtherdes4.TabIndex = 8
        '
        'BtnSeekArcard
        '
        Me.BtnSeekArcard.Image = CType(resources.GetObject("BtnSeekArcard.Image"), System.Drawing.Image)
        Me.BtnSeekArcard.Location = New System.Drawing.Point(292, 324)
        Me.BtnSeekArcard.Name = "BtnSeekArcard"
        Me.BtnSeekArcard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekArcard.TabIndex = 544
        Me.BtnSeekArcard.TabStop = False
        Me.BtnSeekArcard.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 462)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 543
        Me.Label7.Text = "สถานที่เก็บ"
        '
        'TxtOther_locationdes
        '
        Me.TxtOther_locationdes.Location = New System.Drawing.Point(117, 459)
        Me.TxtOther_locationdes.MaxLength = 100
        Me.TxtOther_locationdes.Name = "TxtOther_locationdes"
        Me.TxtOther_locationdes.Size = New System.Drawing.Size(557, 20)
        Me.TxtOther_locationdes.TabIndex = 22
        '
        'TxtOther_locationcode
        '
        Me.TxtOther_locationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOther_locationcode.Location = New System.Drawing.Point(117, 432)
        Me.TxtOther_locationcode.MaxLength = 30
        Me.TxtOther_locationcode.Name = "TxtOther_locationcode"
        Me.TxtOther_locationcode.Size = New System.Drawing.Size(169, 20)
        Me.TxtOther_locationcode.TabIndex = 21
        '
        'BtnSeekOther_locationcode
        '
        Me.BtnSeekOther_locationcode.Image = CType(resources.GetObject("BtnSeekOther_locationcode.Image"), System.Drawing.Image)
        Me.BtnSeekOther_locationcode.Location = New System.Drawing.Point(292, 430)
        Me.BtnSeekOther_locationcode.Name = "BtnSeekOther_locationcode"
        Me.BtnSeekOther_locationcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekOther_locationcode.TabIndex = 542
        Me.BtnSeekOther_locationcode.TabStop = False
        Me.BtnSeekOther_locationcode.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 435)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 541
        Me.Label8.Text = "รหัสสถานที่เก็บ"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefproduct.Location = New System.Drawing.Point(117, 326)
        Me.TxtRefproduct.MaxLength = 30
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(169, 20)
        Me.TxtRefproduct.TabIndex = 13
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label55.Location = New System.Drawing.Point(8, 329)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(60, 13)
        Me.Label55.TabIndex = 538
        Me.Label55.Text = "เลขที่สัญญา"
        '
        'TxtOtherdes3
        '
        Me.TxtOtherdes3.Location = New System.Drawing.Point(117, 194)
        Me.TxtOtherdes3.MaxLength = 150
        Me.TxtOtherdes3.Name = "TxtOtherdes3"
        Me.TxtOtherdes3.Size = New System.Drawing.Size(557, 20)
        Me.TxtOtherdes3.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 533
        Me.Label2.Text = "ยี่ห้อ"
        '
        'TxtOther_brand
        '
        Me.TxtOther_brand.Location = New System.Drawing.Point(117, 116)
        Me.TxtOther_brand.MaxLength = 100
        Me.TxtOther_brand.Name = "TxtOther_brand"
        Me.TxtOther_brand.Size = New System.Drawing.Size(557, 20)
        Me.TxtOther_brand.TabIndex = 4
        '
        'TxtOther_brandcode
        '
        Me.TxtOther_brandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOther_brandcode.Location = New System.Drawing.Point(117, 89)
        Me.TxtOther_brandcode.MaxLength = 30
        Me.TxtOther_brandcode.Name = "TxtOther_brandcode"
        Me.TxtOther_brandcode.Size = New System.Drawing.Size(169, 20)
        Me.TxtOther_brandcode.TabIndex = 3
        '
        'BtnSeekOther_brandcode
        '
        Me.BtnSeekOther_brandcode.Image = CType(resources.GetObject("BtnSeekOther_brandcode.Image"), System.Drawing.Image)
        Me.BtnSeekOther_brandcode.Location = New System.Drawing.Point(292, 87)
        Me.BtnSeekOther_brandcode.Name = "BtnSeekOther_brandcode"
        Me.BtnSeekOther_brandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekOther_brandcode.TabIndex = 532
        Me.BtnSeekOther_brandcode.TabStop = False
        Me.BtnSeekOther_brandcode.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 92)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 13)
        Me.Label26.TabIndex = 531
        Me.Label26.Text = "รหัสยี่ห้อ"
        '
        'ComboOther_stock
        '
        Me.ComboOther_stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOther_stock.FormattingEnabled = True
        Me.ComboOther_stock.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboOther_stock.Location = New System.Drawing.Point(117, 405)
        Me.ComboOther_stock.Name = "ComboOther_stock"
        Me.ComboOther_stock.Size = New System.Drawing.Size(202, 21)
        Me.ComboOther_stock.TabIndex = 20
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 408)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(96, 13)
        Me.Label23.TabIndex = 524
        Me.Label23.Text = "สถานะการตัดสต๊อก"
        '
        'ComboArcardtype
        '
        Me.ComboArcardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArcardtype.FormattingEnabled = True
        Me.ComboArcardtype.Items.AddRange(New Object() {"1 = สินเชื่อดอกเบี้ยคงที่", "2 = สินเชื่อลดต้นลดดอก", "3 = สินเชื่อเงินกู้"})
        Me.ComboArcardtype.Location = New System.Drawing.Point(117, 299)
        Me.ComboArcardtype.Name = "ComboArcardtype"
        Me.ComboArcardtype.Size = New System.Drawing.Size(204, 21)
        Me.ComboArcardtype.TabIndex = 12
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(8, 302)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 13)
        Me.Label22.TabIndex = 522
        Me.Label22.Text = "ชนิดการ์ด"
        '
        'TxtOther_price
        '
        Me.TxtOther_price.Location = New System.Drawing.Point(470, 353)
        Me.TxtOther_price.Name = "TxtOther_price"
        Me.TxtOther_price.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOther_price.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOther_price.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtOther_price.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_price.Properties.EditFormat.FormatString = "n2"
        Me.TxtOther_price.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_price.Properties.NullText = "0.00"
        Me.TxtOther_price.Size = New System.Drawing.Size(204, 20)
        Me.TxtOther_price.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(372, 356)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 503
        Me.Label14.Text = "ราคาขาย"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtOther_cost
        '
        Me.TxtOther_cost.Location = New System.Drawing.Point(117, 353)
        Me.TxtOther_cost.Name = "TxtOther_cost"
        Me.TxtOther_cost.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtOther_cost.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtOther_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtOther_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_cost.Properties.EditFormat.FormatString = "n2"
        Me.TxtOther_cost.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtOther_cost.Properties.NullText = "0.00"
        Me.TxtOther_cost.Size = New System.Drawing.Size(202, 20)
        Me.TxtOther_cost.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 356)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 490
        Me.Label6.Text = "ราคาทุน"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 484
        Me.Label3.Text = "ประเภท"
        '
        'TxtOther_part
        '
        Me.TxtOther_part.Location = New System.Drawing.Point(117, 63)
        Me.TxtOther_part.MaxLength = 100
        Me.TxtOther_part.Name = "TxtOther_part"
        Me.TxtOther_part.Size = New System.Drawing.Size(557, 20)
        Me.TxtOther_part.TabIndex = 2
        '
        'TxtOtherdes1
        '
        Me.TxtOtherdes1.Location = New System.Drawing.Point(117, 142)
        Me.TxtOtherdes1.MaxLength = 150
        Me.TxtOtherdes1.Name = "TxtOtherdes1"
        Me.TxtOtherdes1.Size = New System.Drawing.Size(557, 20)
        Me.TxtOtherdes1.TabIndex = 5
        '
        'TxtOtherdes2
        '
        Me.TxtOtherdes2.Location = New System.Drawing.Point(117, 168)
        Me.TxtOtherdes2.MaxLength = 150
        Me.TxtOtherdes2.Name = "TxtOtherdes2"
        Me.TxtOtherdes2.Size = New System.Drawing.Size(557, 20)
        Me.TxtOtherdes2.TabIndex = 6
        '
        'TxtOtherID
        '
        Me.TxtOtherID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOtherID.Location = New System.Drawing.Point(117, 10)
        Me.TxtOtherID.MaxLength = 30
        Me.TxtOtherID.Name = "TxtOtherID"
        Me.TxtOtherID.Size = New System.Drawing.Size(169, 20)
        Me.TxtOtherID.TabIndex = 0
        '
        'TxtOther_code
        '
        Me.TxtOther_code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtOther_code.Location = New System.Drawing.Point(117, 36)
        Me.TxtOther_code.MaxLength = 30
        Me.TxtOther_code.Name = "TxtOther_code"
        Me.TxtOther_code.Size = New System.Drawing.Size(169, 20)
        Me.TxtOther_code.TabIndex = 1
        '
        'ComboOther_status
        '
        Me.ComboOther_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboOther_status.FormattingEnabled = True
        Me.ComboOther_status.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว", "3 = ยึด", "4 = ต่อแลก", "5 = ฝากขาย", "6 = อื่นๆ"})
        Me.ComboOther_status.Location = New System.Drawing.Point(117, 272)
        Me.ComboOther_status.Name = "ComboOther_status"
        Me.ComboOther_status.Size = New System.Drawing.Size(204, 21)
        Me.ComboOther_status.TabIndex = 10
        '
        'BtnSeekOther_code
        '
        Me.BtnSeekOther_code.Image = CType(resources.GetObject("BtnSeekOther_code.Image"), System.Drawing.Image)
        Me.BtnSeekOther_code.Location = New System.Drawing.Point(292, 34)
        Me.BtnSeekOther_code.Name = "BtnSeekOther_code"
        Me.BtnSeekOther_code.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekOther_code.TabIndex = 442
        Me.BtnSeekOther_code.TabStop = False
        Me.BtnSeekOther_code.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 275)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 436
        Me.Label10.Text = "สถานะ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 405
        Me.Label1.Text = "รหัสหลักทรัพย์"
        '
        'BtnSeekOtherID
        '
        Me.BtnSeekOtherID.Image = CType(resources.GetObject("BtnSeekOtherID.Image"), System.Drawing.Image)
        Me.BtnSeekOtherID.Location = New System.Drawing.Point(292, 9)
        Me.BtnSeekOtherID.Name = "BtnSeekOtherID"
        Me.BtnSeekOtherID.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekOtherID.TabIndex = 401
        Me.BtnSeekOtherID.TabStop = False
        Me.BtnSeekOtherID.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 409
        Me.Label5.Text = "รหัสประเภท"
        '
        'GridView6
        '
        Me.GridView6.Name = "GridView6"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 0
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "book_green.png")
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
        'Frm_other
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_other"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกหลักทรัพย์ประเภทอื่นๆ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPictureadd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pictures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtProfit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOther_price.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtOther_cost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        CType(Me.CalcEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalcEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
