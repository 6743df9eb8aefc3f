Partial Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcardcalulate))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.LbArtype = New System.Windows.Forms.Label
        Me.ComboArtype = New System.Windows.Forms.ComboBox
        Me.TxtDaypay = New DevExpress.XtraEditors.DateEdit
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.TxtContractno = New System.Windows.Forms.TextBox
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.LbArname = New System.Windows.Forms.Label
        Me.LbArtitle = New System.Windows.Forms.Label
        Me.LbDaypay = New System.Windows.Forms.Label
        Me.LbContractno = New System.Windows.Forms.Label
        Me.LbIDCard = New System.Windows.Forms.Label
        Me.BtnCalmoney = New System.Windows.Forms.Button
        Me.LbBeginpay = New System.Windows.Forms.Label
        Me.TxtBeginpay = New DevExpress.XtraEditors.CalcEdit
        Me.LbEndpay = New System.Windows.Forms.Label
        Me.TxtEndpay = New DevExpress.XtraEditors.CalcEdit
        Me.LbFinetype = New System.Windows.Forms.Label
        Me.ComboFinetype = New System.Windows.Forms.ComboBox
        Me.GridControlCard = New DevExpress.XtraGrid.GridControl
        Me.GridViewCard = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dateline = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.Totalday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Loan_remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interres_remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Tax_remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.All_remain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Loanpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Interrespay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Taxpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.LabelRealpay = New System.Windows.Forms.Label
        Me.LbTotalpay = New System.Windows.Forms.Label
        Me.TxtTotalpay = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaladjust = New System.Windows.Forms.Label
        Me.TxtTotaladjust = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalreduce = New System.Windows.Forms.Label
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit
        Me.LbReduceclose = New System.Windows.Forms.Label
        Me.TxtReduceclose = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalservice = New System.Windows.Forms.Label
        Me.TxtTotalservice = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaldeposit = New System.Windows.Forms.Label
        Me.TxtTotaldeposit = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalall = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxClose = New System.Windows.Forms.CheckBox
        Me.TxtRealpay = New DevExpress.XtraEditors.CalcEdit
        Me.LbRealpay = New System.Windows.Forms.Label
        Me.LbTotaltax = New System.Windows.Forms.Label
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaltrade = New System.Windows.Forms.Label
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalamount = New System.Windows.Forms.Label
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit
        Me.LbTaxtype = New System.Windows.Forms.Label
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox
        Me.LbTaxrate = New System.Windows.Forms.Label
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TxtInterrespay = New DevExpress.XtraEditors.CalcEdit
        Me.TxtLoanpay = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTaxcalctype = New System.Windows.Forms.TextBox
        Me.TxtCalctax = New DevExpress.XtraEditors.CalcEdit
        Me.TxtFrmlink = New System.Windows.Forms.TextBox
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtDaypay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaypay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtEndpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaladjust.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalservice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaldeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtRealpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtInterrespay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLoanpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCalctax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 1
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(89, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)     "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(117, 28)
        Me.ToolStripPrint.Text = "ใบเสร็จรับเงิน (F5)"
        Me.ToolStripPrint.ToolTipText = "ออกใบเสร็จรับเงิน"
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
        'LbArtype
        '
        Me.LbArtype.AutoSize = True
        Me.LbArtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtype.Location = New System.Drawing.Point(745, 35)
        Me.LbArtype.Name = "LbArtype"
        Me.LbArtype.Size = New System.Drawing.Size(51, 13)
        Me.LbArtype.TabIndex = 506
        Me.LbArtype.Text = "นำส่งภาษี"
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboArtype.Location = New System.Drawing.Point(802, 32)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(67, 21)
        Me.ComboArtype.TabIndex = 5
        '
        'TxtDaypay
        '
        Me.TxtDaypay.EditValue = Nothing
        Me.TxtDaypay.Location = New System.Drawing.Point(373, 6)
        Me.TxtDaypay.Name = "TxtDaypay"
        Me.TxtDaypay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaypay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaypay.Size = New System.Drawing.Size(142, 20)
        Me.TxtDaypay.TabIndex = 1
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(373, 58)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(496, 20)
        Me.TxtArname.TabIndex = 7
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(77, 58)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(160, 20)
        Me.TxtArtitle.TabIndex = 6
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(77, 6)
        Me.TxtContractno.MaxLength = 30
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(160, 20)
        Me.TxtContractno.TabIndex = 0
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(77, 31)
        Me.TxtIDCard.MaxLength = 30
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(160, 20)
        Me.TxtIDCard.TabIndex = 2
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(298, 61)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(68, 13)
        Me.LbArname.TabIndex = 505
        Me.LbArname.Text = "ชื่อผู้ทำสัญญา"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(6, 61)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 504
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'LbDaypay
        '
        Me.LbDaypay.AutoSize = True
        Me.LbDaypay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDaypay.Location = New System.Drawing.Point(298, 9)
        Me.LbDaypay.Name = "LbDaypay"
        Me.LbDaypay.Size = New System.Drawing.Size(51, 13)
        Me.LbDaypay.TabIndex = 503
        Me.LbDaypay.Text = "วันที่ชำระ"
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContractno.Location = New System.Drawing.Point(6, 9)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Size = New System.Drawing.Size(60, 13)
        Me.LbContractno.TabIndex = 501
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'LbIDCard
        '
        Me.LbIDCard.AutoSize = True
        Me.LbIDCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbIDCard.Location = New System.Drawing.Point(6, 35)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Size = New System.Drawing.Size(54, 13)
        Me.LbIDCard.TabIndex = 502
        Me.LbIDCard.Text = "รหัสลูกหนี้"
        '
        'BtnCalmoney
        '
        Me.BtnCalmoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalmoney.ForeColor = System.Drawing.Color.Black
        Me.BtnCalmoney.Image = CType(resources.GetObject("BtnCalmoney.Image"), System.Drawing.Image)
        Me.BtnCalmoney.Location = New System.Drawing.Point(875, 6)
        Me.BtnCalmoney.Name = "BtnCalmoney"
        Me.BtnCalmoney.Size = New System.Drawing.Size(113, 99)
        Me.BtnCalmoney.TabIndex = 550
        Me.BtnCalmoney.TabStop = False
        Me.BtnCalmoney.Text = "คำนวณค่างวด"
        Me.BtnCalmoney.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalmoney.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCalmoney.UseVisualStyleBackColor = False
        '
        'LbBeginpay
        '
        Me.LbBeginpay.AutoSize = True
        Me.LbBeginpay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginpay.Location = New System.Drawing.Point(6, 87)
        Me.LbBeginpay.Name = "LbBeginpay"
        Me.LbBeginpay.Size = New System.Drawing.Size(52, 13)
        Me.LbBeginpay.TabIndex = 553
        Me.LbBeginpay.Text = "ตั้งแต่งวด"
        '
        'TxtBeginpay
        '
        Me.TxtBeginpay.Location = New System.Drawing.Point(77, 84)
        Me.TxtBeginpay.Name = "TxtBeginpay"
        Me.TxtBeginpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtBeginpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtBeginpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBeginpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtBeginpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtBeginpay.Properties.Mask.EditMask = "n2"
        Me.TxtBeginpay.Size = New System.Drawing.Size(160, 20)
        Me.TxtBeginpay.TabIndex = 8
        '
        'LbEndpay
        '
        Me.LbEndpay.AutoSize = True
        Me.LbEndpay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndpay.Location = New System.Drawing.Point(298, 87)
        Me.LbEndpay.Name = "LbEndpay"
        Me.LbEndpay.Size = New System.Drawing.Size(37, 13)
        Me.LbEndpay.TabIndex = 555
        Me.LbEndpay.Text = "ถึงงวด"
        '
        'TxtEndpay
        '
        Me.TxtEndpay.Location = New System.Drawing.Point(373, 84)
        Me.TxtEndpay.Name = "TxtEndpay"
        Me.TxtEndpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtEndpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtEndpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtEndpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtEndpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtEndpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtEndpay.Properties.Mask.EditMask = "n2"
        Me.TxtEndpay.Size = New System.Drawing.Size(142, 20)
        Me.TxtEndpay.TabIndex = 9
        '
        'LbFinetype
        '
        Me.LbFinetype.AutoSize = True
        Me.LbFinetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbFinetype.Location = New System.Drawing.Point(538, 88)
        Me.LbFinetype.Name = "LbFinetype"
        Me.LbFinetype.Size = New System.Drawing.Size(93, 13)
        Me.LbFinetype.TabIndex = 559
        Me.LbFinetype.Text = "แบบการคิดค่าปรับ"
        '
        'ComboFinetype
        '
        Me.ComboFinetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFinetype.FormattingEnabled = True
        Me.ComboFinetype.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.ComboFinetype.Location = New System.Drawing.Point(637, 84)
        Me.ComboFinetype.Name = "ComboFinetype"
        Me.ComboFinetype.Size = New System.Drawing.Size(99, 21)
        Me.ComboFinetype.TabIndex = 10
        '
        'GridControlCard
        '
        Me.GridControlCard.Location = New System.Drawing.Point(7, 111)
        Me.GridControlCard.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCard.MainView = Me.GridViewCard
        Me.GridControlCard.Name = "GridControlCard"
        Me.GridControlCard.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit7})
        Me.GridControlCard.Size = New System.Drawing.Size(981, 259)
        Me.GridControlCard.TabIndex = 11
        Me.GridControlCard.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCard, Me.GridView6})
        '
        'GridViewCard
        '
        Me.GridViewCard.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewCard.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewCard.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewCard.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewCard.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewCard.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewCard.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewCard.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewCard.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewCard.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewCard.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewCard.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCard.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewCard.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewCard.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewCard.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewCard.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewCard.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewCard.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCard.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCard.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewCard.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewCard.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCard.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewCard.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewCard.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewCard.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewCard.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Dateline, Me.Totalday, Me.Paymoney, Me.Loan_remain, Me.Interres_remain, Me.Tax_remain, Me.All_remain, Me.Status, Me.Loanpay, Me.Interrespay, Me.Taxpay})
        Me.GridViewCard.GridControl = Me.GridControlCard
        Me.GridViewCard.Name = "GridViewCard"
        Me.GridViewCard.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCard.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewCard.OptionsCustomization.AllowFilter = False
        Me.GridViewCard.OptionsCustomization.AllowGroup = False
        Me.GridViewCard.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewCard.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCard.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewCard.OptionsView.ShowGroupPanel = False
        Me.GridViewCard.OptionsView.ShowIndicator = False
        Me.GridViewCard.PaintStyleName = "Office2003"
        '
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 41
        '
        'Dateline
        '
        Me.Dateline.Caption = "วันครบกำหนด"
        Me.Dateline.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Dateline.FieldName = "Dateline"
        Me.Dateline.Name = "Dateline"
        Me.Dateline.OptionsColumn.AllowEdit = False
        Me.Dateline.OptionsColumn.AllowFocus = False
        Me.Dateline.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dateline.Visible = True
        Me.Dateline.VisibleIndex = 1
        Me.Dateline.Width = 80
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Totalday
        '
        Me.Totalday.Caption = "จน.วันล่าช้า"
        Me.Totalday.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Totalday.DisplayFormat.FormatString = "n2"
        Me.Totalday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalday.FieldName = "Totalday"
        Me.Totalday.Name = "Totalday"
        Me.Totalday.OptionsColumn.AllowEdit = False
        Me.Totalday.OptionsColumn.AllowFocus = False
        Me.Totalday.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totalday.Visible = True
        Me.Totalday.VisibleIndex = 2
        Me.Totalday.Width = 61
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'Paymoney
        '
        Me.Paymoney.Caption = "จน.เงินค่างวด"
        Me.Paymoney.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Paymoney.DisplayFormat.FormatString = "n2"
        Me.Paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymoney.FieldName = "Paymoney"
        Me.Paymoney.Name = "Paymoney"
        Me.Paymoney.OptionsColumn.AllowEdit = False
        Me.Paymoney.OptionsColumn.AllowFocus = False
        Me.Paymoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Paymoney.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Paymoney.Visible = True
        Me.Paymoney.VisibleIndex = 3
        Me.Paymoney.Width = 77
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Loan_remain
        '
        Me.Loan_remain.Caption = "เงินต้นคงค้าง"
        Me.Loan_remain.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Loan_remain.DisplayFormat.FormatString = "n2"
        Me.Loan_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_remain.FieldName = "Loan_remain"
        Me.Loan_remain.Name = "Loan_remain"
        Me.Loan_remain.OptionsColumn.AllowEdit = False
        Me.Loan_remain.OptionsColumn.AllowFocus = False
        Me.Loan_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loan_remain.Visible = True
        Me.Loan_remain.VisibleIndex = 4
        Me.Loan_remain.Width = 85
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Interres_remain
        '
        Me.Interres_remain.Caption = "ดอกเบี้ยคงค้าง"
        Me.Interres_remain.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Interres_remain.DisplayFormat.FormatString = "n2"
        Me.Interres_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interres_remain.FieldName = "Interres_remain"
        Me.Interres_remain.Name = "Interres_remain"
        Me.Interres_remain.OptionsColumn.AllowEdit = False
        Me.Interres_remain.OptionsColumn.AllowFocus = False
        Me.Interres_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interres_remain.Visible = True
        Me.Interres_remain.VisibleIndex = 5
        Me.Interres_remain.Width = 81
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Tax_remain
        '
        Me.Tax_remain.Caption = "ภาษีคงค้าง"
        Me.Tax_remain.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Tax_remain.DisplayFormat.FormatString = "n2"
        Me.Tax_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Tax_remain.FieldName = "Tax_remain"
        Me.Tax_remain.Name = "Tax_remain"
        Me.Tax_remain.OptionsColumn.AllowEdit = False
        Me.Tax_remain.OptionsColumn.AllowFocus = False
        Me.Tax_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Tax_remain.Visible = True
        Me.Tax_remain.VisibleIndex = 6
        Me.Tax_remain.Width = 76
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'All_remain
        '
        Me.All_remain.Caption = "คงค้างทั้งสิ้น"
        Me.All_remain.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.All_remain.DisplayFormat.FormatString = "n2"
        Me.All_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.All_remain.FieldName = "All_remain"
        Me.All_remain.Name = "All_remain"
        Me.All_remain.OptionsColumn.AllowEdit = False
        Me.All_remain.OptionsColumn.AllowFocus = False
        Me.All_remain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.All_remain.Visible = True
        Me.All_remain.VisibleIndex = 7
        Me.All_remain.Width = 89
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Status
        '
        Me.Status.Caption = "สถานะ"
        Me.Status.ColumnEdit = Me.RepositoryItemComboBox1
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowEdit = False
        Me.Status.OptionsColumn.AllowFocus = False
        Me.Status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 8
        Me.Status.Width = 52
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"Y = ชำระครบ", "N = ชำระยังไม่ครบ"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'Loanpay
        '
        Me.Loanpay.Caption = "เงินต้น"
        Me.Loanpay.FieldName = "Loanpay"
        Me.Loanpay.Name = "Loanpay"
        Me.Loanpay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'Interrespay
        '
        Me.Interrespay.Caption = "ดอกเบี้ย"
        Me.Interrespay.FieldName = "Interrespay"
        Me.Interrespay.Name = "Interrespay"
        Me.Interrespay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'Taxpay
        '
        Me.Taxpay.Caption = "ภาษี"
        Me.Taxpay.FieldName = "Taxpay"
        Me.Taxpay.Name = "Taxpay"
        Me.Taxpay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridControlCard
        Me.GridView6.Name = "GridView6"
        '
        'LabelRealpay
        '
        Me.LabelRealpay.BackColor = System.Drawing.Color.Black
        Me.LabelRealpay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelRealpay.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelRealpay.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRealpay.ForeColor = System.Drawing.Color.Yellow
        Me.LabelRealpay.Location = New System.Drawing.Point(0, 31)
        Me.LabelRealpay.Name = "LabelRealpay"
        Me.LabelRealpay.Size = New System.Drawing.Size(1004, 60)
        Me.LabelRealpay.TabIndex = 561
        Me.LabelRealpay.Text = "99,999.99"
        Me.LabelRealpay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LbTotalpay
        '
        Me.LbTotalpay.AutoSize = True
        Me.LbTotalpay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalpay.Location = New System.Drawing.Point(5, 379)
        Me.LbTotalpay.Name = "LbTotalpay"
        Me.LbTotalpay.Size = New System.Drawing.Size(56, 13)
        Me.LbTotalpay.TabIndex = 563
        Me.LbTotalpay.Text = "รวมค่างวด"
        '
        'TxtTotalpay
        '
        Me.TxtTotalpay.Location = New System.Drawing.Point(141, 376)
        Me.TxtTotalpay.Name = "TxtTotalpay"
        Me.TxtTotalpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.Mask.EditMask = "n2"
        Me.TxtTotalpay.Size = New System.Drawing.Size(112, 20)
        Me.TxtTotalpay.TabIndex = 12
        '
        'LbTotaladjust
        '
        Me.LbTotaladjust.AutoSize = True
        Me.LbTotaladjust.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaladjust.Location = New System.Drawing.Point(311, 379)
        Me.LbTotaladjust.Name = "LbTotaladjust"
        Me.LbTotaladjust.Size = New System.Drawing.Size(58, 13)
        Me.LbTotaladjust.TabIndex = 564
        Me.LbTotaladjust.Text = "รวมค่าปรับ"
        '
        'TxtTotaladjust
        '
        Me.TxtTotaladjust.Location = New System.Drawing.Point(395, 376)
        Me.TxtTotaladjust.Name = "TxtTotaladjust"
        Me.TxtTotaladjust.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaladjust.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaladjust.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaladjust.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaladjust.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaladjust.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaladjust.Properties.Mask.EditMask = "n2"
        Me.TxtTotaladjust.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotaladjust.TabIndex = 13
        '
        'LbTotalreduce
        '
        Me.LbTotalreduce.AutoSize = True
        Me.LbTotalreduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalreduce.Location = New System.Drawing.Point(806, 379)
        Me.LbTotalreduce.Name = "LbTotalreduce"
        Me.LbTotalreduce.Size = New System.Drawing.Size(40, 13)
        Me.LbTotalreduce.TabIndex = 566
        Me.LbTotalreduce.Text = "ส่วนลด"
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(874, 376)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.Mask.EditMask = "n2"
        Me.TxtTotalreduce.Size = New System.Drawing.Size(114, 20)
        Me.TxtTotalreduce.TabIndex = 15
        '
        'LbReduceclose
        '
        Me.LbReduceclose.AutoSize = True
        Me.LbReduceclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReduceclose.Location = New System.Drawing.Point(5, 405)
        Me.LbReduceclose.Name = "LbReduceclose"
        Me.LbReduceclose.Size = New System.Drawing.Size(77, 13)
        Me.LbReduceclose.TabIndex = 568
        Me.LbReduceclose.Text = "ส่วนลดปิดบัญชี"
        '
        'TxtReduceclose
        '
        Me.TxtReduceclose.Location = New System.Drawing.Point(141, 402)
        Me.TxtReduceclose.Name = "TxtReduceclose"
        Me.TxtReduceclose.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReduceclose.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReduceclose.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Properties.EditFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Properties.Mask.EditMask = "n2"
        Me.TxtReduceclose.Size = New System.Drawing.Size(112, 20)
        Me.TxtReduceclose.TabIndex = 16
        '
        'LbTotalservice
        '
        Me.LbTotalservice.AutoSize = True
        Me.LbTotalservice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalservice.Location = New System.Drawing.Point(561, 379)
        Me.LbTotalservice.Name = "LbTotalservice"
        Me.LbTotalservice.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalservice.TabIndex = 570
        Me.LbTotalservice.Text = "ค่าติดตาม"
        '
        'TxtTotalservice
        '
        Me.TxtTotalservice.Location = New System.Drawing.Point(649, 376)
        Me.TxtTotalservice.Name = "TxtTotalservice"
        Me.TxtTotalservice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalservice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalservice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalservice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalservice.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalservice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalservice.Properties.Mask.EditMask = "n2"
        Me.TxtTotalservice.Size = New System.Drawing.Size(120, 20)
        Me.TxtTotalservice.TabIndex = 14
        '
        'LbTotaldeposit
        '
        Me.LbTotaldeposit.AutoSize = True
        Me.LbTotaldeposit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaldeposit.Location = New System.Drawing.Point(311, 431)
        Me.LbTotaldeposit.Name = "LbTotaldeposit"
        Me.LbTotaldeposit.Size = New System.Drawing.Size(57, 13)
        Me.LbTotaldeposit.TabIndex = 572
        Me.LbTotaldeposit.Text = "เงินรับฝาก"
        '
        'TxtTotaldeposit
        '
        Me.TxtTotaldeposit.Location = New System.Drawing.Point(395, 428)
        Me.TxtTotaldeposit.Name = "TxtTotaldeposit"
        Me.TxtTotaldeposit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaldeposit.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaldeposit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaldeposit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaldeposit.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaldeposit.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaldeposit.Properties.Mask.EditMask = "n2"
        Me.TxtTotaldeposit.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotaldeposit.TabIndex = 21
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(5, 431)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalall.TabIndex = 574
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(141, 428)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(112, 20)
        Me.TxtTotalall.TabIndex = 20
        '
        'CheckBoxClose
        '
        Me.CheckBoxClose.AutoSize = True
        Me.CheckBoxClose.Location = New System.Drawing.Point(806, 86)
        Me.CheckBoxClose.Name = "CheckBoxClose"
        Me.CheckBoxClose.Size = New System.Drawing.Size(63, 17)
        Me.CheckBoxClose.TabIndex = 575
        Me.CheckBoxClose.Text = "ปิดบัญชี"
        Me.CheckBoxClose.UseVisualStyleBackColor = True
        '
        'TxtRealpay
        '
        Me.TxtRealpay.Location = New System.Drawing.Point(650, 428)
        Me.TxtRealpay.Name = "TxtRealpay"
        Me.TxtRealpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtRealpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtRealpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtRealpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRealpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtRealpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtRealpay.Properties.Mask.EditMask = "n2"
        Me.TxtRealpay.Size = New System.Drawing.Size(119, 20)
        Me.TxtRealpay.TabIndex = 22
        '
        'LbRealpay
        '
        Me.LbRealpay.AutoSize = True
        Me.LbRealpay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRealpay.Location = New System.Drawing.Point(561, 431)
        Me.LbRealpay.Name = "LbRealpay"
        Me.LbRealpay.Size = New System.Drawing.Size(78, 13)
        Me.LbRealpay.TabIndex = 577
        Me.LbRealpay.Text = "คงเหลือจ่ายจริง"
        '
        'LbTotaltax
        '
        Me.LbTotaltax.AutoSize = True
        Me.LbTotaltax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltax.Location = New System.Drawing.Point(806, 405)
        Me.LbTotaltax.Name = "LbTotaltax"
        Me.LbTotaltax.Size = New System.Drawing.Size(27, 13)
        Me.LbTotaltax.TabIndex = 583
        Me.LbTotaltax.Text = "ภาษี"
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(874, 402)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltax.Size = New System.Drawing.Size(114, 20)
        Me.TxtTotaltax.TabIndex = 19
        '
        'LbTotaltrade
        '
        Me.LbTotaltrade.AutoSize = True
        Me.LbTotaltrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltrade.Location = New System.Drawing.Point(561, 405)
        Me.LbTotaltrade.Name = "LbTotaltrade"
        Me.LbTotaltrade.Size = New System.Drawing.Size(58, 13)
        Me.LbTotaltrade.TabIndex = 582
        Me.LbTotaltrade.Text = "มูลค่าสินค้า"
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(650, 402)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.Mask.EditMask = "n2"
        Me.TxtTotaltrade.Size = New System.Drawing.Size(119, 20)
        Me.TxtTotaltrade.TabIndex = 18
        '
        'LbTotalamount
        '
        Me.LbTotalamount.AutoSize = True
        Me.LbTotalamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalamount.Location = New System.Drawing.Point(311, 405)
        Me.LbTotalamount.Name = "LbTotalamount"
        Me.LbTotalamount.Size = New System.Drawing.Size(44, 13)
        Me.LbTotalamount.TabIndex = 581
        Me.LbTotalamount.Text = "รวมเงิน"
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(395, 402)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.Mask.EditMask = "n2"
        Me.TxtTotalamount.Size = New System.Drawing.Size(108, 20)
        Me.TxtTotalamount.TabIndex = 17
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(298, 34)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 585
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(373, 31)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(142, 21)
        Me.ComboTaxtype.TabIndex = 3
        '
        'LbTaxrate
        '
        Me.LbTaxrate.AutoSize = True
        Me.LbTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxrate.Location = New System.Drawing.Point(538, 35)
        Me.LbTaxrate.Name = "LbTaxrate"
        Me.LbTaxrate.Size = New System.Drawing.Size(51, 13)
        Me.LbTaxrate.TabIndex = 586
        Me.LbTaxrate.Text = "อัตราภาษี"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(637, 31)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(99, 20)
        Me.TxtTaxrate.TabIndex = 4
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 91)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 485)
        Me.TabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtInterrespay)
        Me.TabPage1.Controls.Add(Me.TxtLoanpay)
        Me.TabPage1.Controls.Add(Me.TxtTaxcalctype)
        Me.TabPage1.Controls.Add(Me.TxtCalctax)
        Me.TabPage1.Controls.Add(Me.TxtFrmlink)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.Controls.Add(Me.LbTaxrate)
        Me.TabPage1.Controls.Add(Me.LbDaypay)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.LbTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.LbTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.LbTotalamount)
        Me.TabPage1.Controls.Add(Me.TxtDaypay)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.LbRealpay)
        Me.TabPage1.Controls.Add(Me.LbArtype)
        Me.TabPage1.Controls.Add(Me.TxtRealpay)
        Me.TabPage1.Controls.Add(Me.BtnCalmoney)
        Me.TabPage1.Controls.Add(Me.CheckBoxClose)
        Me.TabPage1.Controls.Add(Me.LbBeginpay)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.TxtBeginpay)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.LbEndpay)
        Me.TabPage1.Controls.Add(Me.TxtTotaldeposit)
        Me.TabPage1.Controls.Add(Me.TxtEndpay)
        Me.TabPage1.Controls.Add(Me.LbTotaldeposit)
        Me.TabPage1.Controls.Add(Me.ComboFinetype)
        Me.TabPage1.Controls.Add(Me.TxtTotalservice)
        Me.TabPage1.Controls.Add(Me.LbFinetype)
        Me.TabPage1.Controls.Add(Me.LbTotalservice)
        Me.TabPage1.Controls.Add(Me.GridControlCard)
        Me.TabPage1.Controls.Add(Me.TxtReduceclose)
        Me.TabPage1.Controls.Add(Me.TxtTotalpay)
        Me.TabPage1.Controls.Add(Me.LbReduceclose)
        Me.TabPage1.Controls.Add(Me.LbTotalpay)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.LbTotaladjust)
        Me.TabPage1.Controls.Add(Me.LbTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtTotaladjust)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 458)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายละเอียดการชำระ"
        '
        'TxtInterrespay
        '
        Me.TxtInterrespay.Location = New System.Drawing.Point(257, 338)
        Me.TxtInterrespay.Name = "TxtInterrespay"
        Me.TxtInterrespay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtInterrespay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtInterrespay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInterrespay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterrespay.Properties.EditFormat.FormatString = "n2"
        Me.TxtInterrespay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterrespay.Properties.Mask.EditMask = "n2"
        Me.TxtInterrespay.Size = New System.Drawing.Size(112, 20)
        Me.TxtInterrespay.TabIndex = 591
        Me.TxtInterrespay.Visible = False
        '
        'TxtLoanpay
        '
        Me.TxtLoanpay.Location = New System.Drawing.Point(139, 338)
        Me.TxtLoanpay.Name = "TxtLoanpay"
        Me.TxtLoanpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLoanpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLoanpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLoanpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoanpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtLoanpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoanpay.Properties.Mask.EditMask = "n2"
        Me.TxtLoanpay.Size = New System.Drawing.Size(112, 20)
        Me.TxtLoanpay.TabIndex = 590
        Me.TxtLoanpay.Visible = False
        '
        'TxtTaxcalctype
        '
        Me.TxtTaxcalctype.Location = New System.Drawing.Point(581, 6)
        Me.TxtTaxcalctype.MaxLength = 30
        Me.TxtTaxcalctype.Name = "TxtTaxcalctype"
        Me.TxtTaxcalctype.Size = New System.Drawing.Size(50, 20)
        Me.TxtTaxcalctype.TabIndex = 589
        Me.TxtTaxcalctype.Visible = False
        '
        'TxtCalctax
        '
        Me.TxtCalctax.Location = New System.Drawing.Point(874, 428)
        Me.TxtCalctax.Name = "TxtCalctax"
        Me.TxtCalctax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCalctax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCalctax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtCalctax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCalctax.Properties.EditFormat.FormatString = "n2"
        Me.TxtCalctax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtCalctax.Properties.Mask.EditMask = "n2"
        Me.TxtCalctax.Size = New System.Drawing.Size(113, 20)
        Me.TxtCalctax.TabIndex = 588
        Me.TxtCalctax.Visible = False
        '
        'TxtFrmlink
        '
        Me.TxtFrmlink.Location = New System.Drawing.Point(637, 6)
        Me.TxtFrmlink.MaxLength = 30
        Me.TxtFrmlink.Name = "TxtFrmlink"
        Me.TxtFrmlink.Size = New System.Drawing.Size(170, 20)
        Me.TxtFrmlink.TabIndex = 587
        Me.TxtFrmlink.Visible = False
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_arcardcalulate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.LabelRealpay)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arcardcalulate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ชำระเงินค่างวด"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtDaypay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaypay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtEndpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaladjust.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalservice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaldeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtRealpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtInterrespay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLoanpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCalctax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
