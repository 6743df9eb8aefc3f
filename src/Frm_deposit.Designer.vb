Partial Class Frm_deposit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_deposit))
        Me.ToolTip = New System.Windows.Forms.ToolTip()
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
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TxtTotalremain = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotal = New System.Windows.Forms.Label()
        Me.ChkSelect = New System.Windows.Forms.CheckBox()
        Me.ComboCardtype = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkPrint = New System.Windows.Forms.CheckBox()
        Me.BtnAdjitemDetail = New System.Windows.Forms.Button()
        Me.BtnAddDetail = New System.Windows.Forms.Button()
        Me.BtnDeleteDatail = New System.Windows.Forms.Button()
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Part = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Deposit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Cutdeposit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Depositremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpStatus = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.LbArtel = New System.Windows.Forms.Label()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox()
        Me.LbAraddr1 = New System.Windows.Forms.Label()
        Me.LbPayround = New System.Windows.Forms.Label()
        Me.TxtPayround = New DevExpress.XtraEditors.CalcEdit()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtContractno = New System.Windows.Forms.TextBox()
        Me.TxtIDCard = New System.Windows.Forms.TextBox()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LbContractno = New System.Windows.Forms.Label()
        Me.BtnSeekCard = New System.Windows.Forms.Button()
        Me.LbIDCard = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnAdjitemRef = New System.Windows.Forms.Button()
        Me.BtnDeleteRef = New System.Windows.Forms.Button()
        Me.BtnAddRef = New System.Windows.Forms.Button()
        Me.GridControlRef = New DevExpress.XtraGrid.GridControl()
        Me.GridViewRef = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ItemRef = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RefNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Itemcut = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemComboBox3 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ImageList = New System.Windows.Forms.ImageList()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtTotalremain.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPayround.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.TabIndex = 401
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtTotalremain)
        Me.TabPage1.Controls.Add(Me.LbTotal)
        Me.TabPage1.Controls.Add(Me.ChkSelect)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.ChkPrint)
        Me.TabPage1.Controls.Add(Me.BtnAdjitemDetail)
        Me.TabPage1.Controls.Add(Me.BtnAddDetail)
        Me.TabPage1.Controls.Add(Me.BtnDeleteDatail)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.LbAraddr1)
        Me.TabPage1.Controls.Add(Me.LbPayround)
        Me.TabPage1.Controls.Add(Me.TxtPayround)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.BtnSeekCard)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    รายละเอียดใบรับฝาก   "
        '
        'TxtTotalremain
        '
        Me.TxtTotalremain.Location = New System.Drawing.Point(834, 491)
        Me.TxtTotalremain.Name = "TxtTotalremain"
        Me.TxtTotalremain.Properties.AllowFocused = False
        Me.TxtTotalremain.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalremain.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.TxtTotalremain.Properties.Appearance.Options.UseFont = True
        Me.TxtTotalremain.Properties.Appearance.Options.UseForeColor = True
        Me.TxtTotalremain.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalremain.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalremain.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalremain.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalremain.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalremain.Properties.ReadOnly = True
        Me.TxtTotalremain.Size = New System.Drawing.Size(154, 20)
        Me.TxtTotalremain.TabIndex = 570
        '
        'LbTotal
        '
        Me.LbTotal.AutoSize = True
        Me.LbTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotal.Location = New System.Drawing.Point(704, 494)
        Me.LbTotal.Name = "LbTotal"
        Me.LbTotal.Size = New System.Drawing.Size(112, 13)
        Me.LbTotal.TabIndex = 569
        Me.LbTotal.Text = "รวมเงินรับฝากคงเหลือ"
        '
        'ChkSelect
        '
        Me.ChkSelect.AutoSize = True
        Me.ChkSelect.Checked = True
        Me.ChkSelect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSelect.Location = New System.Drawing.Point(779, 61)
        Me.ChkSelect.Name = "ChkSelect"
        Me.ChkSelect.Size = New System.Drawing.Size(135, 17)
        Me.ChkSelect.TabIndex = 568
        Me.ChkSelect.Text = "พิมพ์ใบเสร็จเงินรับฝาก"
        Me.ChkSelect.UseVisualStyleBackColor = True
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(779, 8)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(209, 21)
        Me.ComboCardtype.TabIndex = 567
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(704, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 566
        Me.Label2.Text = "ชนิดการ์ด"
        '
        'ChkPrint
        '
        Me.ChkPrint.AutoSize = True
        Me.ChkPrint.Location = New System.Drawing.Point(779, 87)
        Me.ChkPrint.Name = "ChkPrint"
        Me.ChkPrint.Size = New System.Drawing.Size(154, 17)
        Me.ChkPrint.TabIndex = 562
        Me.ChkPrint.Text = "พิมพ์เฉพาะยอดเงินคงเหลือ"
        Me.ChkPrint.UseVisualStyleBackColor = True
        '
        'BtnAdjitemDetail
        '
        Me.BtnAdjitemDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemDetail.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemDetail.Location = New System.Drawing.Point(71, 489)
        Me.BtnAdjitemDetail.Name = "BtnAdjitemDetail"
        Me.BtnAdjitemDetail.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemDetail.TabIndex = 561
        Me.BtnAdjitemDetail.TabStop = False
        Me.BtnAdjitemDetail.Text = "i"
        Me.BtnAdjitemDetail.UseVisualStyleBackColor = True
        '
        'BtnAddDetail
        '
        Me.BtnAddDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddDetail.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddDetail.Location = New System.Drawing.Point(5, 489)
        Me.BtnAddDetail.Name = "BtnAddDetail"
        Me.BtnAddDetail.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddDetail.TabIndex = 560
        Me.BtnAddDetail.TabStop = False
        Me.BtnAddDetail.Text = "+"
        Me.BtnAddDetail.UseVisualStyleBackColor = True
        '
        'BtnDeleteDatail
        '
        Me.BtnDeleteDatail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteDatail.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteDatail.Location = New System.Drawing.Point(38, 489)
        Me.BtnDeleteDatail.Name = "BtnDeleteDatail"
        Me.BtnDeleteDatail.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteDatail.TabIndex = 558
        Me.BtnDeleteDatail.TabStop = False
        Me.BtnDeleteDatail.Text = "-"
        Me.BtnDeleteDatail.UseVisualStyleBackColor = True
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(5, 110)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit4, Me.RpStatus, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit6})
        Me.GridControlDetail.Size = New System.Drawing.Size(983, 373)
        Me.GridControlDetail.TabIndex = 8
        Me.GridControlDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDetail})
        '
        'GridViewDetail
        '
        Me.GridViewDetail.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewDetail.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewDetail.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDetail.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewDetail.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewDetail.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewDetail.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewDetail.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewDetail.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewDetail.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewDetail.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewDetail.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDetail.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewDetail.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewDetail.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewDetail.Appearance.Row.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.Row.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewDetail.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewDetail.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewDetail.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewDetail.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewDetail.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Days, Me.Part, Me.Deposit, Me.Cutdeposit, Me.Depositremain, Me.Status})
        Me.GridViewDetail.GridControl = Me.GridControlDetail
        Me.GridViewDetail.Name = "GridViewDetail"
        Me.GridViewDetail.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewDetail.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewDetail.OptionsCustomization.AllowFilter = False
        Me.GridViewDetail.OptionsCustomization.AllowGroup = False
        Me.GridViewDetail.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewDetail.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewDetail.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewDetail.OptionsView.ShowGroupPanel = False
        Me.GridViewDetail.OptionsView.ShowIndicator = False
        Me.GridViewDetail.PaintStyleName = "Office2003"
        '
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Item.OptionsFilter.AllowAutoFilter = False
        Me.Item.OptionsFilter.AllowFilter = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 34
        '
        'Days
        '
        Me.Days.Caption = "วันที่รับฝาก"
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Days.OptionsFilter.AllowAutoFilter = False
        Me.Days.OptionsFilter.AllowFilter = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 1
        Me.Days.Width = 94
        '
        'Part
        '
        Me.Part.Caption = "รายการ"
        Me.Part.FieldName = "Part"
        Me.Part.Name = "Part"
        Me.Part.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Part.OptionsFilter.AllowAutoFilter = False
        Me.Part.OptionsFilter.AllowFilter = False
        Me.Part.Visible = True
        Me.Part.VisibleIndex = 2
        Me.Part.Width = 199
        '
        'Deposit
        '
        Me.Deposit.Caption = "จน.เงินที่รับฝาก"
        Me.Deposit.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Deposit.DisplayFormat.FormatString = "n2"
        Me.Deposit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Deposit.FieldName = "Deposit"
        Me.Deposit.Name = "Deposit"
        Me.Deposit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Deposit.OptionsFilter.AllowAutoFilter = False
        Me.Deposit.OptionsFilter.AllowFilter = False
        Me.Deposit.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum, "Paymoney", "")})
        Me.Deposit.Visible = True
        Me.Deposit.VisibleIndex = 3
        Me.Deposit.Width = 138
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
        'Cutdeposit
        '
        Me.Cutdeposit.Caption = "จน.เงินที่ตัดยอดชำระ"
        Me.Cutdeposit.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Cutdeposit.DisplayFormat.FormatString = "n2"
        Me.Cutdeposit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cutdeposit.FieldName = "Cutdeposit"
        Me.Cutdeposit.Name = "Cutdeposit"
        Me.Cutdeposit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cutdeposit.OptionsFilter.AllowAutoFilter = False
        Me.Cutdeposit.OptionsFilter.AllowFilter = False
        Me.Cutdeposit.Visible = True
        Me.Cutdeposit.VisibleIndex = 4
        Me.Cutdeposit.Width = 128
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
        'Depositremain
        '
        Me.Depositremain.Caption = "จน.เงินรับฝากคงเหลือ"
        Me.Depositremain.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.Depositremain.DisplayFormat.FormatString = "n2"
        Me.Depositremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Depositremain.FieldName = "Depositremain"
        Me.Depositremain.Name = "Depositremain"
        Me.Depositremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Depositremain.OptionsFilter.AllowAutoFilter = False
        Me.Depositremain.OptionsFilter.AllowFilter = False
        Me.Depositremain.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Depositremain.Visible = True
        Me.Depositremain.VisibleIndex = 5
        Me.Depositremain.Width = 133
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'Status
        '
        Me.Status.Caption = "สถานะ"
        Me.Status.ColumnEdit = Me.RpStatus
        Me.Status.DisplayFormat.FormatString = "n2"
        Me.Status.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Status.OptionsFilter.AllowAutoFilter = False
        Me.Status.OptionsFilter.AllowFilter = False
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 6
        Me.Status.Width = 93
        '
        'RpStatus
        '
        Me.RpStatus.AutoHeight = False
        Me.RpStatus.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpStatus.Items.AddRange(New Object() {"Y = ตัดชำระครบ", "N = ตัดชำระยังไม่ครบ"})
        Me.RpStatus.Name = "RpStatus"
        Me.RpStatus.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(8, 87)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(72, 13)
        Me.LbArtel.TabIndex = 553
        Me.LbArtel.Text = "เบอร์โทรศัพท์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(88, 85)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(348, 20)
        Me.TxtArtel.TabIndex = 6
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(442, 59)
        Me.TxtAraddr2.MaxLength = 200
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(316, 20)
        Me.TxtAraddr2.TabIndex = 5
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(88, 59)
        Me.TxtAraddr1.MaxLength = 200
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(348, 20)
        Me.TxtAraddr1.TabIndex = 4
        '
        'LbAraddr1
        '
        Me.LbAraddr1.AutoSize = True
        Me.LbAraddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr1.Location = New System.Drawing.Point(8, 61)
        Me.LbAraddr1.Name = "LbAraddr1"
        Me.LbAraddr1.Size = New System.Drawing.Size(74, 13)
        Me.LbAraddr1.TabIndex = 550
        Me.LbAraddr1.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'LbPayround
        '
        Me.LbPayround.AutoSize = True
        Me.LbPayround.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPayround.Location = New System.Drawing.Point(448, 87)
        Me.LbPayround.Name = "LbPayround"
        Me.LbPayround.Size = New System.Drawing.Size(124, 13)
        Me.LbPayround.TabIndex = 518
        Me.LbPayround.Text = "ค่าผ่อนต่องวดหลังปัดเศษ"
        '
        'TxtPayround
        '
        Me.TxtPayround.Location = New System.Drawing.Point(578, 84)
        Me.TxtPayround.Name = "TxtPayround"
        Me.TxtPayround.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPayround.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPayround.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPayround.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayround.Properties.EditFormat.FormatString = "n2"
        Me.TxtPayround.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayround.Size = New System.Drawing.Size(180, 20)
        Me.TxtPayround.TabIndex = 7
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(442, 33)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(546, 20)
        Me.TxtArname.TabIndex = 3
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(88, 33)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(194, 20)
        Me.TxtArtitle.TabIndex = 2
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(88, 7)
        Me.TxtContractno.MaxLength = 30
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(161, 20)
        Me.TxtContractno.TabIndex = 0
        '
        'TxtIDCard
        '
        Me.TxtIDCard.Location = New System.Drawing.Point(442, 9)
        Me.TxtIDCard.MaxLength = 30
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(203, 20)
        Me.TxtIDCard.TabIndex = 1
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(349, 36)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(68, 13)
        Me.LbArname.TabIndex = 438
        Me.LbArname.Text = "ชื่อผู้ทำสัญญา"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 13)
        Me.Label8.TabIndex = 436
        Me.Label8.Text = "คำนำหน้าชื่อ"
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContractno.Location = New System.Drawing.Point(8, 10)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Size = New System.Drawing.Size(60, 13)
        Me.LbContractno.TabIndex = 405
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'BtnSeekCard
        '
        Me.BtnSeekCard.Image = CType(resources.GetObject("BtnSeekCard.Image"), System.Drawing.Image)
        Me.BtnSeekCard.Location = New System.Drawing.Point(255, 5)
        Me.BtnSeekCard.Name = "BtnSeekCard"
        Me.BtnSeekCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCard.TabIndex = 401
        Me.BtnSeekCard.TabStop = False
        Me.BtnSeekCard.UseVisualStyleBackColor = True
        '
        'LbIDCard
        '
        Me.LbIDCard.AutoSize = True
        Me.LbIDCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbIDCard.Location = New System.Drawing.Point(349, 11)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Size = New System.Drawing.Size(54, 13)
        Me.LbIDCard.TabIndex = 409
        Me.LbIDCard.Text = "รหัสลูกหนี้"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnAdjitemRef)
        Me.TabPage2.Controls.Add(Me.BtnDeleteRef)
        Me.TabPage2.Controls.Add(Me.BtnAddRef)
        Me.TabPage2.Controls.Add(Me.GridControlRef)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 518)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "    อ้างอิงการตัดชำระเงินใบรับฝากเงิน    "
        '
        'BtnAdjitemRef
        '
        Me.BtnAdjitemRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemRef.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemRef.Location = New System.Drawing.Point(74, 487)
        Me.BtnAdjitemRef.Name = "BtnAdjitemRef"
        Me.BtnAdjitemRef.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemRef.TabIndex = 493
        Me.BtnAdjitemRef.TabStop = False
        Me.BtnAdjitemRef.Text = "i"
        Me.BtnAdjitemRef.UseVisualStyleBackColor = True
        '
        'BtnDeleteRef
        '
        Me.BtnDeleteRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteRef.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteRef.Location = New System.Drawing.Point(41, 487)
        Me.BtnDeleteRef.Name = "BtnDeleteRef"
        Me.BtnDeleteRef.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteRef.TabIndex = 492
        Me.BtnDeleteRef.TabStop = False
        Me.BtnDeleteRef.Text = "-"
        Me.BtnDeleteRef.UseVisualStyleBackColor = True
        '
        'BtnAddRef
        '
        Me.BtnAddRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddRef.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddRef.Location = New System.Drawing.Point(8, 487)
        Me.BtnAddRef.Name = "BtnAddRef"
        Me.BtnAddRef.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddRef.TabIndex = 491
        Me.BtnAddRef.TabStop = False
        Me.BtnAddRef.Text = "+"
        Me.BtnAddRef.UseVisualStyleBackColor = True
        '
        'GridControlRef
        '
        Me.GridControlRef.Location = New System.Drawing.Point(10, 6)
        Me.GridControlRef.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlRef.MainView = Me.GridViewRef
        Me.GridControlRef.Name = "GridControlRef"
        Me.GridControlRef.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit1, Me.RepositoryItemComboBox3, Me.RepositoryItemCalcEdit15})
        Me.GridControlRef.Size = New System.Drawing.Size(978, 475)
        Me.GridControlRef.TabIndex = 490
        Me.GridControlRef.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewRef, Me.GridView5})
        '
        'GridViewRef
        '
        Me.GridViewRef.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRef.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRef.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewRef.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewRef.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewRef.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewRef.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewRef.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewRef.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewRef.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRef.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRef.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewRef.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewRef.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRef.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewRef.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewRef.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewRef.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewRef.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewRef.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewRef.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewRef.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewRef.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewRef.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRef.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRef.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewRef.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewRef.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRef.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRef.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewRef.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewRef.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRef.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRef.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewRef.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewRef.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRef.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewRef.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewRef.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRef.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewRef.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewRef.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewRef.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewRef.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewRef.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRef.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewRef.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewRef.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewRef.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewRef.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewRef.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewRef.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewRef.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewRef.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRef.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewRef.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewRef.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewRef.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewRef.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewRef.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewRef.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewRef.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewRef.Appearance.Row.Options.UseBackColor = True
        Me.GridViewRef.Appearance.Row.Options.UseForeColor = True
        Me.GridViewRef.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewRef.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewRef.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewRef.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewRef.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewRef.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewRef.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewRef.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ItemRef, Me.RefNo, Me.Itemcut})
        Me.GridViewRef.GridControl = Me.GridControlRef
        Me.GridViewRef.Name = "GridViewRef"
        Me.GridViewRef.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewRef.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewRef.OptionsCustomization.AllowFilter = False
        Me.GridViewRef.OptionsCustomization.AllowGroup = False
        Me.GridViewRef.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewRef.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewRef.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewRef.OptionsView.ShowGroupPanel = False
        Me.GridViewRef.OptionsView.ShowIndicator = False
        Me.GridViewRef.PaintStyleName = "Office2003"
        '
        'ItemRef
        '
        Me.ItemRef.Caption = "No."
        Me.ItemRef.FieldName = "Item"
        Me.ItemRef.Name = "ItemRef"
        Me.ItemRef.OptionsColumn.AllowEdit = False
        Me.ItemRef.OptionsColumn.AllowFocus = False
        Me.ItemRef.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ItemRef.OptionsFilter.AllowAutoFilter = False
        Me.ItemRef.OptionsFilter.AllowFilter = False
        Me.ItemRef.Visible = True
        Me.ItemRef.VisibleIndex = 0
        Me.ItemRef.Width = 95
        '
        'RefNo
        '
        Me.RefNo.Caption = "อ้างถึงเลขที่ใบเสร็จ"
        Me.RefNo.FieldName = "RefNo"
        Me.RefNo.Name = "RefNo"
        Me.RefNo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.RefNo.OptionsFilter.AllowAutoFilter = False
        Me.RefNo.OptionsFilter.AllowFilter = False
        Me.RefNo.Visible = True
        Me.RefNo.VisibleIndex = 1
        Me.RefNo.Width = 369
        '
        'Itemcut
        '
        Me.Itemcut.Caption = "จำนวนเงินที่ตัด"
        Me.Itemcut.ColumnEdit = Me.RepositoryItemCalcEdit15
        Me.Itemcut.DisplayFormat.FormatString = "n2"
        Me.Itemcut.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Itemcut.FieldName = "Itemcut"
        Me.Itemcut.Name = "Itemcut"
        Me.Itemcut.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Itemcut.OptionsFilter.AllowAutoFilter = False
        Me.Itemcut.OptionsFilter.AllowFilter = False
        Me.Itemcut.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Itemcut.Visible = True
        Me.Itemcut.VisibleIndex = 2
        Me.Itemcut.Width = 346
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "99/99/9999"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Simple
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemComboBox3
        '
        Me.RepositoryItemComboBox3.AutoHeight = False
        Me.RepositoryItemComboBox3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox3.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่นๆ"})
        Me.RepositoryItemComboBox3.Name = "RepositoryItemComboBox3"
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridControlRef
        Me.GridView5.Name = "GridView5"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "cabinet.png")
        '
        'Frm_deposit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_deposit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกใบรับฝาก"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtTotalremain.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPayround.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
