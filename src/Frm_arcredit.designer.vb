Partial Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arcredit))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPaymoney = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.BtnDeleteitemlike = New System.Windows.Forms.Button
        Me.BtnAdditemlike = New System.Windows.Forms.Button
        Me.GridControlSecure = New DevExpress.XtraGrid.GridControl
        Me.GridViewSecure = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.SecuID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpSecuID = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.Secutitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Secuname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Relations = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.BtnAddCard = New System.Windows.Forms.Button
        Me.BtnCalitem = New System.Windows.Forms.Button
        Me.BtnAdjitemCard = New System.Windows.Forms.Button
        Me.BtnDeleteCard = New System.Windows.Forms.Button
        Me.GridControlCard = New DevExpress.XtraGrid.GridControl
        Me.GridViewCard = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Dateline = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.Dayinmonth = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Daypay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.Totalday = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RefNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Refdoctax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Loanpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interrespay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Tradepay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Taxpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Loanremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interresremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Taxremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Allremain = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Finemoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interestitem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit15 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit14 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.BtnSeekAsset = New System.Windows.Forms.Button
        Me.TxtAssetdes = New System.Windows.Forms.TextBox
        Me.TxtAssetcode = New System.Windows.Forms.TextBox
        Me.LbAssetdes = New System.Windows.Forms.Label
        Me.LbAssetcode = New System.Windows.Forms.Label
        Me.LbTotalall = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.LbVat = New System.Windows.Forms.Label
        Me.TxtVat = New DevExpress.XtraEditors.CalcEdit
        Me.LbInteresting = New System.Windows.Forms.Label
        Me.TxtInteresting = New DevExpress.XtraEditors.CalcEdit
        Me.LbTaxcalctype = New System.Windows.Forms.Label
        Me.ComboTaxcalctype = New System.Windows.Forms.ComboBox
        Me.BtnCalmoney = New System.Windows.Forms.Button
        Me.TxtFirstpayday = New DevExpress.XtraEditors.DateEdit
        Me.LbFirstpayday = New System.Windows.Forms.Label
        Me.LbPayment = New System.Windows.Forms.Label
        Me.TxtPayment = New DevExpress.XtraEditors.CalcEdit
        Me.BtnSeekRefdoc = New System.Windows.Forms.Button
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.LbComments = New System.Windows.Forms.Label
        Me.LbPaytype = New System.Windows.Forms.Label
        Me.ComboPaytype = New System.Windows.Forms.ComboBox
        Me.LbPayday = New System.Windows.Forms.Label
        Me.TxtPayday = New DevExpress.XtraEditors.CalcEdit
        Me.LbPayround = New System.Windows.Forms.Label
        Me.TxtMonthpayment = New DevExpress.XtraEditors.CalcEdit
        Me.LbPay = New System.Windows.Forms.Label
        Me.TxtLowpayment = New DevExpress.XtraEditors.CalcEdit
        Me.LbTaxrate = New System.Windows.Forms.Label
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.LbTaxtype = New System.Windows.Forms.Label
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox
        Me.LbInterestrate = New System.Windows.Forms.Label
        Me.TxtInterestrate = New DevExpress.XtraEditors.CalcEdit
        Me.LbLoan = New System.Windows.Forms.Label
        Me.TxtLoan = New DevExpress.XtraEditors.CalcEdit
        Me.LbDown = New System.Windows.Forms.Label
        Me.TxtDown = New DevExpress.XtraEditors.CalcEdit
        Me.LbPrice = New System.Windows.Forms.Label
        Me.TxtPrice = New DevExpress.XtraEditors.CalcEdit
        Me.LbAmount = New System.Windows.Forms.Label
        Me.TxtAmount = New DevExpress.XtraEditors.CalcEdit
        Me.LbQuan = New System.Windows.Forms.Label
        Me.TxtQuan = New DevExpress.XtraEditors.CalcEdit
        Me.LbStgroup = New System.Windows.Forms.Label
        Me.ComboStgroup = New System.Windows.Forms.ComboBox
        Me.LbCardstatus = New System.Windows.Forms.Label
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox
        Me.LbArtype = New System.Windows.Forms.Label
        Me.ComboArtype = New System.Windows.Forms.ComboBox
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.BtnIDCard = New System.Windows.Forms.Button
        Me.TxtSaledes = New System.Windows.Forms.TextBox
        Me.TxtSalecode = New System.Windows.Forms.TextBox
        Me.TxtZonedes = New System.Windows.Forms.TextBox
        Me.TxtZonecode = New System.Windows.Forms.TextBox
        Me.TxtPersonname = New System.Windows.Forms.TextBox
        Me.TxtPersoncode = New System.Windows.Forms.TextBox
        Me.TxtPaytypedes = New System.Windows.Forms.TextBox
        Me.TxtRefproduct = New System.Windows.Forms.TextBox
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.TxtContractno = New System.Windows.Forms.TextBox
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.LbSaledes = New System.Windows.Forms.Label
        Me.LbSalecode = New System.Windows.Forms.Label
        Me.BtnSale = New System.Windows.Forms.Button
        Me.LbZonedes = New System.Windows.Forms.Label
        Me.LbZonecode = New System.Windows.Forms.Label
        Me.BtnZone = New System.Windows.Forms.Button
        Me.LbPersonname = New System.Windows.Forms.Label
        Me.LbPersoncode = New System.Windows.Forms.Label
        Me.BtnPerson = New System.Windows.Forms.Button
        Me.LbPaytypedes = New System.Windows.Forms.Label
        Me.LbRefproduct = New System.Windows.Forms.Label
        Me.LbArname = New System.Windows.Forms.Label
        Me.LbArtitle = New System.Windows.Forms.Label
        Me.LbDays = New System.Windows.Forms.Label
        Me.LbFinetype = New System.Windows.Forms.Label
        Me.ComboFinetype = New System.Windows.Forms.ComboBox
        Me.LbContractno = New System.Windows.Forms.Label
        Me.BtnSeekCard = New System.Windows.Forms.Button
        Me.LbIDCard = New System.Windows.Forms.Label
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GridControlInterest = New DevExpress.XtraGrid.GridControl
        Me.GridViewInterest = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Interest = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit12 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Itemstart = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit13 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemButtonEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        Me.GridView8 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BtnDeleteinterest = New System.Windows.Forms.Button
        Me.Btnaddinterest = New System.Windows.Forms.Button
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlSecure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSecure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpSecuID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtInteresting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFirstpayday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFirstpayday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPayday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtMonthpayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLowpayment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtInterestrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLoan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtQuan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.GridControlInterest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewInterest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripPaymoney, Me.ToolStripSeparator2, Me.ToolStripExit})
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
        'ToolStripPaymoney
        '
        Me.ToolStripPaymoney.Image = CType(resources.GetObject("ToolStripPaymoney.Image"), System.Drawing.Image)
        Me.ToolStripPaymoney.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPaymoney.Name = "ToolStripPaymoney"
        Me.ToolStripPaymoney.Size = New System.Drawing.Size(108, 28)
        Me.ToolStripPaymoney.Text = "ชำระค่างวด (F8)"
        Me.ToolStripPaymoney.ToolTipText = "รับชำระค่างวด"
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
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemlike)
        Me.TabPage3.Controls.Add(Me.BtnAdditemlike)
        Me.TabPage3.Controls.Add(Me.GridControlSecure)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 518)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "     ผู้ค้ำประกัน        "
        '
        'BtnDeleteitemlike
        '
        Me.BtnDeleteitemlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteitemlike.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteitemlike.Location = New System.Drawing.Point(39, 478)
        Me.BtnDeleteitemlike.Name = "BtnDeleteitemlike"
        Me.BtnDeleteitemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemlike.TabIndex = 403
        Me.BtnDeleteitemlike.TabStop = False
        Me.BtnDeleteitemlike.Text = "-"
        Me.BtnDeleteitemlike.UseVisualStyleBackColor = True
        '
        'BtnAdditemlike
        '
        Me.BtnAdditemlike.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdditemlike.ForeColor = System.Drawing.Color.Blue
        Me.BtnAdditemlike.Location = New System.Drawing.Point(6, 478)
        Me.BtnAdditemlike.Name = "BtnAdditemlike"
        Me.BtnAdditemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemlike.TabIndex = 402
        Me.BtnAdditemlike.TabStop = False
        Me.BtnAdditemlike.Text = "+"
        Me.BtnAdditemlike.UseVisualStyleBackColor = True
        '
        'GridControlSecure
        '
        Me.GridControlSecure.Location = New System.Drawing.Point(8, 7)
        Me.GridControlSecure.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlSecure.MainView = Me.GridViewSecure
        Me.GridControlSecure.Name = "GridControlSecure"
        Me.GridControlSecure.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpSecuID})
        Me.GridControlSecure.Size = New System.Drawing.Size(980, 465)
        Me.GridControlSecure.TabIndex = 17
        Me.GridControlSecure.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSecure, Me.GridView5})
        '
        'GridViewSecure
        '
        Me.GridViewSecure.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewSecure.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewSecure.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSecure.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewSecure.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewSecure.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewSecure.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewSecure.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewSecure.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewSecure.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewSecure.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewSecure.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewSecure.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSecure.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewSecure.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewSecure.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewSecure.Appearance.Row.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.Row.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewSecure.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewSecure.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewSecure.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewSecure.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewSecure.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewSecure.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.SecuID, Me.Secutitle, Me.Secuname, Me.Relations})
        Me.GridViewSecure.GridControl = Me.GridControlSecure
        Me.GridViewSecure.Name = "GridViewSecure"
        Me.GridViewSecure.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSecure.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewSecure.OptionsCustomization.AllowFilter = False
        Me.GridViewSecure.OptionsCustomization.AllowGroup = False
        Me.GridViewSecure.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewSecure.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewSecure.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewSecure.OptionsView.ShowGroupPanel = False
        Me.GridViewSecure.OptionsView.ShowIndicator = False
        Me.GridViewSecure.PaintStyleName = "Office2003"
        '
        'SecuID
        '
        Me.SecuID.Caption = "รหัสผู้ค้ำ"
        Me.SecuID.ColumnEdit = Me.RpSecuID
        Me.SecuID.FieldName = "SecuID"
        Me.SecuID.Name = "SecuID"
        Me.SecuID.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.SecuID.OptionsFilter.AllowAutoFilter = False
        Me.SecuID.OptionsFilter.AllowFilter = False
        Me.SecuID.Visible = True
        Me.SecuID.VisibleIndex = 0
        Me.SecuID.Width = 113
        '
        'RpSecuID
        '
        Me.RpSecuID.AutoHeight = False
        Me.RpSecuID.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpSecuID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RpSecuID.Name = "RpSecuID"
        '
        'Secutitle
        '
        Me.Secutitle.Caption = "คำนำหน้าชื่อ"
        Me.Secutitle.FieldName = "Secutitle"
        Me.Secutitle.Name = "Secutitle"
        Me.Secutitle.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Secutitle.OptionsFilter.AllowAutoFilter = False
        Me.Secutitle.OptionsFilter.AllowFilter = False
        Me.Secutitle.Visible = True
        Me.Secutitle.VisibleIndex = 1
        Me.Secutitle.Width = 117
        '
        'Secuname
        '
        Me.Secuname.Caption = "ชื่อผู้ค้ำประกัน"
        Me.Secuname.FieldName = "Secuname"
        Me.Secuname.Name = "Secuname"
        Me.Secuname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Secuname.OptionsFilter.AllowAutoFilter = False
        Me.Secuname.OptionsFilter.AllowFilter = False
        Me.Secuname.Visible = True
        Me.Secuname.VisibleIndex = 2
        Me.Secuname.Width = 283
        '
        'Relations
        '
        Me.Relations.Caption = "ความสัมพันธ์"
        Me.Relations.FieldName = "Relations"
        Me.Relations.Name = "Relations"
        Me.Relations.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Relations.OptionsFilter.AllowAutoFilter = False
        Me.Relations.OptionsFilter.AllowFilter = False
        Me.Relations.Visible = True
        Me.Relations.VisibleIndex = 3
        Me.Relations.Width = 303
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridControlSecure
        Me.GridView5.Name = "GridView5"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnAddCard)
        Me.TabPage2.Controls.Add(Me.BtnCalitem)
        Me.TabPage2.Controls.Add(Me.BtnAdjitemCard)
        Me.TabPage2.Controls.Add(Me.BtnDeleteCard)
        Me.TabPage2.Controls.Add(Me.GridControlCard)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 518)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "    รายละเอียดการ์ด    "
        '
        'BtnAddCard
        '
        Me.BtnAddCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddCard.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddCard.Location = New System.Drawing.Point(12, 480)
        Me.BtnAddCard.Name = "BtnAddCard"
        Me.BtnAddCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddCard.TabIndex = 490
        Me.BtnAddCard.TabStop = False
        Me.BtnAddCard.Text = "+"
        Me.BtnAddCard.UseVisualStyleBackColor = True
        '
        'BtnCalitem
        '
        Me.BtnCalitem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalitem.ForeColor = System.Drawing.Color.Black
        Me.BtnCalitem.Image = CType(resources.GetObject("BtnCalitem.Image"), System.Drawing.Image)
        Me.BtnCalitem.Location = New System.Drawing.Point(875, 6)
        Me.BtnCalitem.Name = "BtnCalitem"
        Me.BtnCalitem.Size = New System.Drawing.Size(113, 49)
        Me.BtnCalitem.TabIndex = 489
        Me.BtnCalitem.TabStop = False
        Me.BtnCalitem.Text = "คำนวณงวดการชำระ"
        Me.BtnCalitem.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalitem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCalitem.UseVisualStyleBackColor = False
        '
        'BtnAdjitemCard
        '
        Me.BtnAdjitemCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAdjitemCard.ForeColor = System.Drawing.Color.Green
        Me.BtnAdjitemCard.Location = New System.Drawing.Point(77, 480)
        Me.BtnAdjitemCard.Name = "BtnAdjitemCard"
        Me.BtnAdjitemCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdjitemCard.TabIndex = 405
        Me.BtnAdjitemCard.TabStop = False
        Me.BtnAdjitemCard.Text = "i"
        Me.BtnAdjitemCard.UseVisualStyleBackColor = True
        '
        'BtnDeleteCard
        '
        Me.BtnDeleteCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteCard.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteCard.Location = New System.Drawing.Point(44, 480)
        Me.BtnDeleteCard.Name = "BtnDeleteCard"
        Me.BtnDeleteCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteCard.TabIndex = 404
        Me.BtnDeleteCard.TabStop = False
        Me.BtnDeleteCard.Text = "-"
        Me.BtnDeleteCard.UseVisualStyleBackColor = True
        '
        'GridControlCard
        '
        Me.GridControlCard.Location = New System.Drawing.Point(6, 61)
        Me.GridControlCard.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlCard.MainView = Me.GridViewCard
        Me.GridControlCard.Name = "GridControlCard"
        Me.GridControlCard.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10, Me.RepositoryItemCalcEdit11, Me.RepositoryItemCalcEdit14, Me.RepositoryItemCalcEdit15})
        Me.GridControlCard.Size = New System.Drawing.Size(982, 413)
        Me.GridControlCard.TabIndex = 15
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
        Me.GridViewCard.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Dateline, Me.Dayinmonth, Me.Daypay, Me.Totalday, Me.RefNo, Me.Refdoctax, Me.Loanpay, Me.Interrespay, Me.Tradepay, Me.Taxpay, Me.Paymoney, Me.Loanremain, Me.Interresremain, Me.Taxremain, Me.Allremain, Me.Status, Me.Finemoney, Me.Interestitem})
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
        Me.Item.OptionsFilter.AllowAutoFilter = False
        Me.Item.OptionsFilter.AllowFilter = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 30
        '
        'Dateline
        '
        Me.Dateline.Caption = "ครบกำหนด"
        Me.Dateline.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Dateline.FieldName = "Dateline"
        Me.Dateline.Name = "Dateline"
        Me.Dateline.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Dateline.OptionsFilter.AllowAutoFilter = False
        Me.Dateline.OptionsFilter.AllowFilter = False
        Me.Dateline.Visible = True
        Me.Dateline.VisibleIndex = 1
        Me.Dateline.Width = 78
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Dayinmonth
        '
        Me.Dayinmonth.Caption = "D/M"
        Me.Dayinmonth.FieldName = "Dayinmonth"
        Me.Dayinmonth.Name = "Dayinmonth"
        Me.Dayinmonth.Width = 39
        '
        'Daypay
        '
        Me.Daypay.Caption = "วันที่ชำระ"
        Me.Daypay.ColumnEdit = Me.RepositoryItemDateEdit2
        Me.Daypay.FieldName = "Daypay"
        Me.Daypay.Name = "Daypay"
        Me.Daypay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Daypay.OptionsFilter.AllowAutoFilter = False
        Me.Daypay.OptionsFilter.AllowFilter = False
        Me.Daypay.Visible = True
        Me.Daypay.VisibleIndex = 2
        Me.Daypay.Width = 80
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Totalday
        '
        Me.Totalday.Caption = "วันล่าช้า"
        Me.Totalday.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Totalday.DisplayFormat.FormatString = "n0"
        Me.Totalday.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalday.FieldName = "Totalday"
        Me.Totalday.Name = "Totalday"
        Me.Totalday.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totalday.OptionsFilter.AllowAutoFilter = False
        Me.Totalday.OptionsFilter.AllowFilter = False
        Me.Totalday.Width = 45
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemCalcEdit4.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit4.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit4.Mask.EditMask = "n0"
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'RefNo
        '
        Me.RefNo.Caption = "อ้างถึง"
        Me.RefNo.FieldName = "RefNo"
        Me.RefNo.Name = "RefNo"
        Me.RefNo.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.RefNo.OptionsFilter.AllowAutoFilter = False
        Me.RefNo.OptionsFilter.AllowFilter = False
        Me.RefNo.Visible = True
        Me.RefNo.VisibleIndex = 3
        Me.RefNo.Width = 73
        '
        'Refdoctax
        '
        Me.Refdoctax.Caption = "ใบกำกับภาษี"
        Me.Refdoctax.FieldName = "Refdoctax"
        Me.Refdoctax.Name = "Refdoctax"
        Me.Refdoctax.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Refdoctax.OptionsFilter.AllowAutoFilter = False
        Me.Refdoctax.OptionsFilter.AllowFilter = False
        Me.Refdoctax.Width = 64
        '
        'Loanpay
        '
        Me.Loanpay.Caption = "เงินต้น/งวด"
        Me.Loanpay.ColumnEdit = Me.RepositoryItemCalcEdit6
        Me.Loanpay.DisplayFormat.FormatString = "n2"
        Me.Loanpay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loanpay.FieldName = "Loanpay"
        Me.Loanpay.Name = "Loanpay"
        Me.Loanpay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loanpay.OptionsFilter.AllowAutoFilter = False
        Me.Loanpay.OptionsFilter.AllowFilter = False
        Me.Loanpay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Loanpay.Visible = True
        Me.Loanpay.VisibleIndex = 6
        '
        'RepositoryItemCalcEdit6
        '
        Me.RepositoryItemCalcEdit6.AutoHeight = False
        Me.RepositoryItemCalcEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit6.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit6.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit6.Name = "RepositoryItemCalcEdit6"
        '
        'Interrespay
        '
        Me.Interrespay.Caption = "ดบ./งวด"
        Me.Interrespay.ColumnEdit = Me.RepositoryItemCalcEdit8
        Me.Interrespay.DisplayFormat.FormatString = "n2"
        Me.Interrespay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interrespay.FieldName = "Interrespay"
        Me.Interrespay.Name = "Interrespay"
        Me.Interrespay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interrespay.OptionsFilter.AllowAutoFilter = False
        Me.Interrespay.OptionsFilter.AllowFilter = False
        Me.Interrespay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Interrespay.Visible = True
        Me.Interrespay.VisibleIndex = 7
        Me.Interrespay.Width = 59
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'Tradepay
        '
        Me.Tradepay.Caption = "ก่อนภาษี"
        Me.Tradepay.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.Tradepay.DisplayFormat.FormatString = "n2"
        Me.Tradepay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Tradepay.FieldName = "Tradepay"
        Me.Tradepay.Name = "Tradepay"
        Me.Tradepay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Tradepay.OptionsFilter.AllowAutoFilter = False
        Me.Tradepay.OptionsFilter.AllowFilter = False
        '
        'RepositoryItemCalcEdit9
        '
        Me.RepositoryItemCalcEdit9.AutoHeight = False
        Me.RepositoryItemCalcEdit9.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit9.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit9.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit9.Name = "RepositoryItemCalcEdit9"
        '
        'Taxpay
        '
        Me.Taxpay.Caption = "ภาษี/งวด"
        Me.Taxpay.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.Taxpay.DisplayFormat.FormatString = "n2"
        Me.Taxpay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Taxpay.FieldName = "Taxpay"
        Me.Taxpay.Name = "Taxpay"
        Me.Taxpay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Taxpay.OptionsFilter.AllowAutoFilter = False
        Me.Taxpay.OptionsFilter.AllowFilter = False
        Me.Taxpay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Taxpay.Visible = True
        Me.Taxpay.VisibleIndex = 8
        Me.Taxpay.Width = 57
        '
        'RepositoryItemCalcEdit10
        '
        Me.RepositoryItemCalcEdit10.AutoHeight = False
        Me.RepositoryItemCalcEdit10.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit10.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit10.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit10.Name = "RepositoryItemCalcEdit10"
        '
        'Paymoney
        '
        Me.Paymoney.Caption = "ค่างวด"
        Me.Paymoney.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Paymoney.DisplayFormat.FormatString = "n2"
        Me.Paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymoney.FieldName = "Paymoney"
        Me.Paymoney.Name = "Paymoney"
        Me.Paymoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Paymoney.OptionsFilter.AllowAutoFilter = False
        Me.Paymoney.OptionsFilter.AllowFilter = False
        Me.Paymoney.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Paymoney.Visible = True
        Me.Paymoney.VisibleIndex = 5
        Me.Paymoney.Width = 77
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Loanremain
        '
        Me.Loanremain.Caption = "เงินต้นคงค้าง"
        Me.Loanremain.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Loanremain.DisplayFormat.FormatString = "n2"
        Me.Loanremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loanremain.FieldName = "Loanremain"
        Me.Loanremain.Name = "Loanremain"
        Me.Loanremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loanremain.OptionsFilter.AllowAutoFilter = False
        Me.Loanremain.OptionsFilter.AllowFilter = False
        Me.Loanremain.Visible = True
        Me.Loanremain.VisibleIndex = 9
        Me.Loanremain.Width = 89
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Interresremain
        '
        Me.Interresremain.Caption = "ดบ.คงค้าง"
        Me.Interresremain.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Interresremain.DisplayFormat.FormatString = "n2"
        Me.Interresremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interresremain.FieldName = "Interresremain"
        Me.Interresremain.Name = "Interresremain"
        Me.Interresremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interresremain.OptionsFilter.AllowAutoFilter = False
        Me.Interresremain.OptionsFilter.AllowFilter = False
        Me.Interresremain.Visible = True
        Me.Interresremain.VisibleIndex = 10
        Me.Interresremain.Width = 72
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Taxremain
        '
        Me.Taxremain.Caption = "ภาษีคงค้าง"
        Me.Taxremain.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Taxremain.DisplayFormat.FormatString = "n2"
        Me.Taxremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Taxremain.FieldName = "Taxremain"
        Me.Taxremain.Name = "Taxremain"
        Me.Taxremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Taxremain.OptionsFilter.AllowAutoFilter = False
        Me.Taxremain.OptionsFilter.AllowFilter = False
        Me.Taxremain.Visible = True
        Me.Taxremain.VisibleIndex = 11
        Me.Taxremain.Width = 62
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'Allremain
        '
        Me.Allremain.Caption = "คงค้างทั้งสิ้น"
        Me.Allremain.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Allremain.DisplayFormat.FormatString = "n2"
        Me.Allremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Allremain.FieldName = "Allremain"
        Me.Allremain.Name = "Allremain"
        Me.Allremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Allremain.OptionsFilter.AllowAutoFilter = False
        Me.Allremain.OptionsFilter.AllowFilter = False
        Me.Allremain.Visible = True
        Me.Allremain.VisibleIndex = 12
        Me.Allremain.Width = 88
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Status
        '
        Me.Status.Caption = "สถานะ"
        Me.Status.ColumnEdit = Me.RepositoryItemComboBox1
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Status.OptionsFilter.AllowAutoFilter = False
        Me.Status.OptionsFilter.AllowFilter = False
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 13
        Me.Status.Width = 80
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"N", "Y "})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Finemoney
        '
        Me.Finemoney.Caption = "ค่าปรับ"
        Me.Finemoney.ColumnEdit = Me.RepositoryItemCalcEdit11
        Me.Finemoney.DisplayFormat.FormatString = "n2"
        Me.Finemoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Finemoney.FieldName = "Finemoney"
        Me.Finemoney.Name = "Finemoney"
        Me.Finemoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Finemoney.OptionsFilter.AllowAutoFilter = False
        Me.Finemoney.OptionsFilter.AllowFilter = False
        '
        'RepositoryItemCalcEdit11
        '
        Me.RepositoryItemCalcEdit11.AutoHeight = False
        Me.RepositoryItemCalcEdit11.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit11.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit11.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit11.Name = "RepositoryItemCalcEdit11"
        '
        'Interestitem
        '
        Me.Interestitem.Caption = "ดอก/ปี(%)"
        Me.Interestitem.ColumnEdit = Me.RepositoryItemCalcEdit15
        Me.Interestitem.DisplayFormat.FormatString = "n2"
        Me.Interestitem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interestitem.FieldName = "Interestitem"
        Me.Interestitem.Name = "Interestitem"
        Me.Interestitem.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interestitem.OptionsFilter.AllowAutoFilter = False
        Me.Interestitem.OptionsFilter.AllowFilter = False
        Me.Interestitem.Visible = True
        Me.Interestitem.VisibleIndex = 4
        Me.Interestitem.Width = 60
        '
        'RepositoryItemCalcEdit15
        '
        Me.RepositoryItemCalcEdit15.AutoHeight = False
        Me.RepositoryItemCalcEdit15.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit15.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit15.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit15.Name = "RepositoryItemCalcEdit15"
        '
        'RepositoryItemCalcEdit14
        '
        Me.RepositoryItemCalcEdit14.AutoHeight = False
        Me.RepositoryItemCalcEdit14.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit14.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit14.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit14.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit14.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit14.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit14.Name = "RepositoryItemCalcEdit14"
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridControlCard
        Me.GridView6.Name = "GridView6"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.BtnSeekAsset)
        Me.TabPage1.Controls.Add(Me.TxtAssetdes)
        Me.TabPage1.Controls.Add(Me.TxtAssetcode)
        Me.TabPage1.Controls.Add(Me.LbAssetdes)
        Me.TabPage1.Controls.Add(Me.LbAssetcode)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.LbVat)
        Me.TabPage1.Controls.Add(Me.TxtVat)
        Me.TabPage1.Controls.Add(Me.LbInteresting)
        Me.TabPage1.Controls.Add(Me.TxtInteresting)
        Me.TabPage1.Controls.Add(Me.LbTaxcalctype)
        Me.TabPage1.Controls.Add(Me.ComboTaxcalctype)
        Me.TabPage1.Controls.Add(Me.BtnCalmoney)
        Me.TabPage1.Controls.Add(Me.TxtFirstpayday)
        Me.TabPage1.Controls.Add(Me.LbFirstpayday)
        Me.TabPage1.Controls.Add(Me.LbPayment)
        Me.TabPage1.Controls.Add(Me.TxtPayment)
        Me.TabPage1.Controls.Add(Me.BtnSeekRefdoc)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.LbPaytype)
        Me.TabPage1.Controls.Add(Me.ComboPaytype)
        Me.TabPage1.Controls.Add(Me.LbPayday)
        Me.TabPage1.Controls.Add(Me.TxtPayday)
        Me.TabPage1.Controls.Add(Me.LbPayround)
        Me.TabPage1.Controls.Add(Me.TxtMonthpayment)
        Me.TabPage1.Controls.Add(Me.LbPay)
        Me.TabPage1.Controls.Add(Me.TxtLowpayment)
        Me.TabPage1.Controls.Add(Me.LbTaxrate)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.LbInterestrate)
        Me.TabPage1.Controls.Add(Me.TxtInterestrate)
        Me.TabPage1.Controls.Add(Me.LbLoan)
        Me.TabPage1.Controls.Add(Me.TxtLoan)
        Me.TabPage1.Controls.Add(Me.LbDown)
        Me.TabPage1.Controls.Add(Me.TxtDown)
        Me.TabPage1.Controls.Add(Me.LbPrice)
        Me.TabPage1.Controls.Add(Me.TxtPrice)
        Me.TabPage1.Controls.Add(Me.LbAmount)
        Me.TabPage1.Controls.Add(Me.TxtAmount)
        Me.TabPage1.Controls.Add(Me.LbQuan)
        Me.TabPage1.Controls.Add(Me.TxtQuan)
        Me.TabPage1.Controls.Add(Me.LbStgroup)
        Me.TabPage1.Controls.Add(Me.ComboStgroup)
        Me.TabPage1.Controls.Add(Me.LbCardstatus)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Controls.Add(Me.LbArtype)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.BtnIDCard)
        Me.TabPage1.Controls.Add(Me.TxtSaledes)
        Me.TabPage1.Controls.Add(Me.TxtSalecode)
        Me.TabPage1.Controls.Add(Me.TxtZonedes)
        Me.TabPage1.Controls.Add(Me.TxtZonecode)
        Me.TabPage1.Controls.Add(Me.TxtPersonname)
        Me.TabPage1.Controls.Add(Me.TxtPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtPaytypedes)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.LbSaledes)
        Me.TabPage1.Controls.Add(Me.LbSalecode)
        Me.TabPage1.Controls.Add(Me.BtnSale)
        Me.TabPage1.Controls.Add(Me.LbZonedes)
        Me.TabPage1.Controls.Add(Me.LbZonecode)
        Me.TabPage1.Controls.Add(Me.BtnZone)
        Me.TabPage1.Controls.Add(Me.LbPersonname)
        Me.TabPage1.Controls.Add(Me.LbPersoncode)
        Me.TabPage1.Controls.Add(Me.BtnPerson)
        Me.TabPage1.Controls.Add(Me.LbPaytypedes)
        Me.TabPage1.Controls.Add(Me.LbRefproduct)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.LbFinetype)
        Me.TabPage1.Controls.Add(Me.ComboFinetype)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.BtnSeekCard)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " การ์ดลูกหนี้      "
        '
        'BtnSeekAsset
        '
        Me.BtnSeekAsset.Image = CType(resources.GetObject("BtnSeekAsset.Image"), System.Drawing.Image)
        Me.BtnSeekAsset.Location = New System.Drawing.Point(961, 68)
        Me.BtnSeekAsset.Name = "BtnSeekAsset"
        Me.BtnSeekAsset.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAsset.TabIndex = 562
        Me.BtnSeekAsset.TabStop = False
        Me.BtnSeekAsset.UseVisualStyleBackColor = True
        '
        'TxtAssetdes
        '
        Me.TxtAssetdes.Location = New System.Drawing.Point(833, 94)
        Me.TxtAssetdes.MaxLength = 100
        Me.TxtAssetdes.Name = "TxtAssetdes"
        Me.TxtAssetdes.Size = New System.Drawing.Size(155, 20)
        Me.TxtAssetdes.TabIndex = 9
        '
        'TxtAssetcode
        '
        Me.TxtAssetcode.Location = New System.Drawing.Point(833, 70)
        Me.TxtAssetcode.MaxLength = 100
        Me.TxtAssetcode.Name = "TxtAssetcode"
        Me.TxtAssetcode.Size = New System.Drawing.Size(122, 20)
        Me.TxtAssetcode.TabIndex = 6
        '
        'LbAssetdes
        '
        Me.LbAssetdes.AutoSize = True
        Me.LbAssetdes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAssetdes.Location = New System.Drawing.Point(728, 99)
        Me.LbAssetdes.Name = "LbAssetdes"
        Me.LbAssetdes.Size = New System.Drawing.Size(61, 13)
        Me.LbAssetdes.TabIndex = 559
        Me.LbAssetdes.Text = "รายละเอียด"
        '
        'LbAssetcode
        '
        Me.LbAssetcode.AutoSize = True
        Me.LbAssetcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAssetcode.Location = New System.Drawing.Point(728, 73)
        Me.LbAssetcode.Name = "LbAssetcode"
        Me.LbAssetcode.Size = New System.Drawing.Size(91, 13)
        Me.LbAssetcode.TabIndex = 558
        Me.LbAssetcode.Text = "รหัสหลักค้ำประกัน"
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(11, 256)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalall.TabIndex = 557
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Enabled = False
        Me.TxtTotalall.Location = New System.Drawing.Point(142, 253)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotalall.Properties.Appearance.ForeColor = System.Drawing.Color.Red
        Me.TxtTotalall.Properties.Appearance.Options.UseFont = True
        Me.TxtTotalall.Properties.Appearance.Options.UseForeColor = True
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(212, 20)
        Me.TxtTotalall.TabIndex = 25
        '
        'LbVat
        '
        Me.LbVat.AutoSize = True
        Me.LbVat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVat.Location = New System.Drawing.Point(728, 230)
        Me.LbVat.Name = "LbVat"
        Me.LbVat.Size = New System.Drawing.Size(46, 13)
        Me.LbVat.TabIndex = 556
        Me.LbVat.Text = "รวมภาษี"
        '
        'TxtVat
        '
        Me.TxtVat.Enabled = False
        Me.TxtVat.Location = New System.Drawing.Point(833, 227)
        Me.TxtVat.Name = "TxtVat"
        Me.TxtVat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVat.Properties.Appearance.ForeColor = System.Drawing.Color.Green
        Me.TxtVat.Properties.Appearance.Options.UseFont = True
        Me.TxtVat.Properties.Appearance.Options.UseForeColor = True
        Me.TxtVat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVat.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtVat.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtVat.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVat.Properties.EditFormat.FormatString = "n2"
        Me.TxtVat.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtVat.Properties.Mask.EditMask = "n2"
        Me.TxtVat.Size = New System.Drawing.Size(155, 20)
        Me.TxtVat.TabIndex = 24
        '
        'LbInteresting
        '
        Me.LbInteresting.AutoSize = True
        Me.LbInteresting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbInteresting.Location = New System.Drawing.Point(487, 230)
        Me.LbInteresting.Name = "LbInteresting"
        Me.LbInteresting.Size = New System.Drawing.Size(65, 13)
        Me.LbInteresting.TabIndex = 555
        Me.LbInteresting.Text = "รวมดอกเบี้ย"
        '
        'TxtInteresting
        '
        Me.TxtInteresting.Enabled = False
        Me.TxtInteresting.Location = New System.Drawing.Point(566, 227)
        Me.TxtInteresting.Name = "TxtInteresting"
        Me.TxtInteresting.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInteresting.Properties.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.TxtInteresting.Properties.Appearance.Options.UseFont = True
        Me.TxtInteresting.Properties.Appearance.Options.UseForeColor = True
        Me.TxtInteresting.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtInteresting.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtInteresting.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInteresting.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInteresting.Properties.EditFormat.FormatString = "n2"
        Me.TxtInteresting.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInteresting.Properties.Mask.EditMask = "n2"
        Me.TxtInteresting.Size = New System.Drawing.Size(155, 20)
        Me.TxtInteresting.TabIndex = 23
        '
        'LbTaxcalctype
        '
        Me.LbTaxcalctype.AutoSize = True
        Me.LbTaxcalctype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxcalctype.Location = New System.Drawing.Point(11, 228)
        Me.LbTaxcalctype.Name = "LbTaxcalctype"
        Me.LbTaxcalctype.Size = New System.Drawing.Size(59, 13)
        Me.LbTaxcalctype.TabIndex = 551
        Me.LbTaxcalctype.Text = "คิดภาษีจาก"
        '
        'ComboTaxcalctype
        '
        Me.ComboTaxcalctype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxcalctype.FormattingEnabled = True
        Me.ComboTaxcalctype.Items.AddRange(New Object() {"1 = ดอกเบี้ย", "2 = เงินต้น", "3 = เงินต้นและดอกเบี้ย"})
        Me.ComboTaxcalctype.Location = New System.Drawing.Point(142, 225)
        Me.ComboTaxcalctype.Name = "ComboTaxcalctype"
        Me.ComboTaxcalctype.Size = New System.Drawing.Size(212, 21)
        Me.ComboTaxcalctype.TabIndex = 22
        '
        'BtnCalmoney
        '
        Me.BtnCalmoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalmoney.ForeColor = System.Drawing.Color.Black
        Me.BtnCalmoney.Image = CType(resources.GetObject("BtnCalmoney.Image"), System.Drawing.Image)
        Me.BtnCalmoney.Location = New System.Drawing.Point(875, 6)
        Me.BtnCalmoney.Name = "BtnCalmoney"
        Me.BtnCalmoney.Size = New System.Drawing.Size(113, 58)
        Me.BtnCalmoney.TabIndex = 549
        Me.BtnCalmoney.TabStop = False
        Me.BtnCalmoney.Text = "คำนวณค่างวด"
        Me.BtnCalmoney.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalmoney.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCalmoney.UseVisualStyleBackColor = False
        '
        'TxtFirstpayday
        '
        Me.TxtFirstpayday.EditValue = Nothing
        Me.TxtFirstpayday.Location = New System.Drawing.Point(566, 253)
        Me.TxtFirstpayday.Name = "TxtFirstpayday"
        Me.TxtFirstpayday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFirstpayday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtFirstpayday.Size = New System.Drawing.Size(154, 20)
        Me.TxtFirstpayday.TabIndex = 26
        '
        'LbFirstpayday
        '
        Me.LbFirstpayday.AutoSize = True
        Me.LbFirstpayday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbFirstpayday.Location = New System.Drawing.Point(486, 256)
        Me.LbFirstpayday.Name = "LbFirstpayday"
        Me.LbFirstpayday.Size = New System.Drawing.Size(69, 13)
        Me.LbFirstpayday.TabIndex = 548
        Me.LbFirstpayday.Text = "ชำระงวดแรก"
        '
        'LbPayment
        '
        Me.LbPayment.AutoSize = True
        Me.LbPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPayment.Location = New System.Drawing.Point(487, 178)
        Me.LbPayment.Name = "LbPayment"
        Me.LbPayment.Size = New System.Drawing.Size(58, 13)
        Me.LbPayment.TabIndex = 547
        Me.LbPayment.Text = "จำนวนงวด"
        '
        'TxtPayment
        '
        Me.TxtPayment.Location = New System.Drawing.Point(566, 175)
        Me.TxtPayment.Name = "TxtPayment"
        Me.TxtPayment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPayment.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPayment.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPayment.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayment.Properties.EditFormat.FormatString = "n2"
        Me.TxtPayment.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayment.Properties.Mask.EditMask = "n2"
        Me.TxtPayment.Size = New System.Drawing.Size(155, 20)
        Me.TxtPayment.TabIndex = 17
        '
        'BtnSeekRefdoc
        '
        Me.BtnSeekRefdoc.Image = CType(resources.GetObject("BtnSeekRefdoc.Image"), System.Drawing.Image)
        Me.BtnSeekRefdoc.Location = New System.Drawing.Point(360, 119)
        Me.BtnSeekRefdoc.Name = "BtnSeekRefdoc"
        Me.BtnSeekRefdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRefdoc.TabIndex = 545
        Me.BtnSeekRefdoc.TabStop = False
        Me.BtnSeekRefdoc.UseVisualStyleBackColor = True
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(142, 385)
        Me.TxtComments.MaxLength = 200
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(578, 20)
        Me.TxtComments.TabIndex = 36
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(11, 387)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 544
        Me.LbComments.Text = "หมายเหตุ"
        '
        'LbPaytype
        '
        Me.LbPaytype.AutoSize = True
        Me.LbPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype.Location = New System.Drawing.Point(11, 283)
        Me.LbPaytype.Name = "LbPaytype"
        Me.LbPaytype.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype.TabIndex = 542
        Me.LbPaytype.Text = "ชนิดการชำระ"
        '
        'ComboPaytype
        '
        Me.ComboPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype.FormattingEnabled = True
        Me.ComboPaytype.Items.AddRange(New Object() {"1 = มาชำระเอง", "2 = เก็บที่บ้าน", "3 = เก็บที่ทำงาน", "4 = เก็บผู้ค้ำ", "5 = ผ่านธนาคาร", "6 = อื่น ๆ"})
        Me.ComboPaytype.Location = New System.Drawing.Point(142, 279)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(212, 21)
        Me.ComboPaytype.TabIndex = 28
        '
        'LbPayday
        '
        Me.LbPayday.AutoSize = True
        Me.LbPayday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPayday.Location = New System.Drawing.Point(728, 256)
        Me.LbPayday.Name = "LbPayday"
        Me.LbPayday.Size = New System.Drawing.Size(65, 13)
        Me.LbPayday.TabIndex = 540
        Me.LbPayday.Text = "ชำระทุกวันที่"
        '
        'TxtPayday
        '
        Me.TxtPayday.Location = New System.Drawing.Point(833, 253)
        Me.TxtPayday.Name = "TxtPayday"
        Me.TxtPayday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPayday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPayday.Properties.DisplayFormat.FormatString = "n0"
        Me.TxtPayday.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayday.Properties.EditFormat.FormatString = "n0"
        Me.TxtPayday.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPayday.Properties.Mask.EditMask = "n0"
        Me.TxtPayday.Size = New System.Drawing.Size(155, 20)
        Me.TxtPayday.TabIndex = 27
        '
        'LbPayround
        '
        Me.LbPayround.AutoSize = True
        Me.LbPayround.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPayround.Location = New System.Drawing.Point(11, 203)
        Me.LbPayround.Name = "LbPayround"
        Me.LbPayround.Size = New System.Drawing.Size(76, 13)
        Me.LbPayround.TabIndex = 538
        Me.LbPayround.Text = "ค่างวดต่อเดือน"
        '
        'TxtMonthpayment
        '
        Me.TxtMonthpayment.Location = New System.Drawing.Point(142, 199)
        Me.TxtMonthpayment.Name = "TxtMonthpayment"
        Me.TxtMonthpayment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtMonthpayment.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtMonthpayment.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtMonthpayment.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMonthpayment.Properties.EditFormat.FormatString = "n2"
        Me.TxtMonthpayment.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtMonthpayment.Properties.Mask.EditMask = "n2"
        Me.TxtMonthpayment.Size = New System.Drawing.Size(212, 20)
        Me.TxtMonthpayment.TabIndex = 19
        '
        'LbPay
        '
        Me.LbPay.AutoSize = True
        Me.LbPay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPay.Location = New System.Drawing.Point(728, 178)
        Me.LbPay.Name = "LbPay"
        Me.LbPay.Size = New System.Drawing.Size(63, 13)
        Me.LbPay.TabIndex = 536
        Me.LbPay.Text = "ค่างวดขั้นต่ำ"
        '
        'TxtLowpayment
        '
        Me.TxtLowpayment.Location = New System.Drawing.Point(833, 175)
        Me.TxtLowpayment.Name = "TxtLowpayment"
        Me.TxtLowpayment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLowpayment.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLowpayment.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLowpayment.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLowpayment.Properties.EditFormat.FormatString = "n2"
        Me.TxtLowpayment.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLowpayment.Properties.Mask.EditMask = "n2"
        Me.TxtLowpayment.Size = New System.Drawing.Size(155, 20)
        Me.TxtLowpayment.TabIndex = 18
        '
        'LbTaxrate
        '
        Me.LbTaxrate.AutoSize = True
        Me.LbTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxrate.Location = New System.Drawing.Point(728, 202)
        Me.LbTaxrate.Name = "LbTaxrate"
        Me.LbTaxrate.Size = New System.Drawing.Size(51, 13)
        Me.LbTaxrate.TabIndex = 524
        Me.LbTaxrate.Text = "อัตราภาษี"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(833, 201)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(155, 20)
        Me.TxtTaxrate.TabIndex = 21
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(487, 203)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 522
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(566, 200)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(155, 21)
        Me.ComboTaxtype.TabIndex = 20
        '
        'LbInterestrate
        '
        Me.LbInterestrate.AutoSize = True
        Me.LbInterestrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbInterestrate.Location = New System.Drawing.Point(11, 178)
        Me.LbInterestrate.Name = "LbInterestrate"
        Me.LbInterestrate.Size = New System.Drawing.Size(112, 13)
        Me.LbInterestrate.TabIndex = 510
        Me.LbInterestrate.Text = "อัตราดอกเบี้ยสูงสุด / ปี"
        '
        'TxtInterestrate
        '
        Me.TxtInterestrate.Location = New System.Drawing.Point(142, 173)
        Me.TxtInterestrate.Name = "TxtInterestrate"
        Me.TxtInterestrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtInterestrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtInterestrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInterestrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterestrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtInterestrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterestrate.Properties.Mask.EditMask = "n2"
        Me.TxtInterestrate.Properties.ReadOnly = True
        Me.TxtInterestrate.Size = New System.Drawing.Size(212, 20)
        Me.TxtInterestrate.TabIndex = 16
        Me.TxtInterestrate.TabStop = False
        '
        'LbLoan
        '
        Me.LbLoan.AutoSize = True
        Me.LbLoan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLoan.Location = New System.Drawing.Point(728, 150)
        Me.LbLoan.Name = "LbLoan"
        Me.LbLoan.Size = New System.Drawing.Size(40, 13)
        Me.LbLoan.TabIndex = 508
        Me.LbLoan.Text = "เงินต้น"
        '
        'TxtLoan
        '
        Me.TxtLoan.Location = New System.Drawing.Point(833, 147)
        Me.TxtLoan.Name = "TxtLoan"
        Me.TxtLoan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLoan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLoan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLoan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoan.Properties.EditFormat.FormatString = "n2"
        Me.TxtLoan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoan.Properties.Mask.EditMask = "n2"
        Me.TxtLoan.Size = New System.Drawing.Size(156, 20)
        Me.TxtLoan.TabIndex = 15
        '
        'LbDown
        '
        Me.LbDown.AutoSize = True
        Me.LbDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDown.Location = New System.Drawing.Point(487, 150)
        Me.LbDown.Name = "LbDown"
        Me.LbDown.Size = New System.Drawing.Size(51, 13)
        Me.LbDown.TabIndex = 506
        Me.LbDown.Text = "เงินดาวน์"
        '
        'TxtDown
        '
        Me.TxtDown.Location = New System.Drawing.Point(567, 149)
        Me.TxtDown.Name = "TxtDown"
        Me.TxtDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDown.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDown.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtDown.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDown.Properties.EditFormat.FormatString = "n2"
        Me.TxtDown.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDown.Properties.Mask.EditMask = "n2"
        Me.TxtDown.Size = New System.Drawing.Size(154, 20)
        Me.TxtDown.TabIndex = 14
        '
        'LbPrice
        '
        Me.LbPrice.AutoSize = True
        Me.LbPrice.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPrice.Location = New System.Drawing.Point(11, 149)
        Me.LbPrice.Name = "LbPrice"
        Me.LbPrice.Size = New System.Drawing.Size(60, 13)
        Me.LbPrice.TabIndex = 504
        Me.LbPrice.Text = "ราคาตั้งขาย"
        '
        'TxtPrice
        '
        Me.TxtPrice.Location = New System.Drawing.Point(142, 146)
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtPrice.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtPrice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPrice.Properties.EditFormat.FormatString = "n2"
        Me.TxtPrice.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtPrice.Properties.Mask.EditMask = "n2"
        Me.TxtPrice.Size = New System.Drawing.Size(212, 20)
        Me.TxtPrice.TabIndex = 13
        '
        'LbAmount
        '
        Me.LbAmount.AutoSize = True
        Me.LbAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAmount.Location = New System.Drawing.Point(728, 123)
        Me.LbAmount.Name = "LbAmount"
        Me.LbAmount.Size = New System.Drawing.Size(46, 13)
        Me.LbAmount.TabIndex = 502
        Me.LbAmount.Text = "ราคา/@"
        '
        'TxtAmount
        '
        Me.TxtAmount.Location = New System.Drawing.Point(833, 121)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtAmount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtAmount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtAmount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAmount.Properties.EditFormat.FormatString = "n2"
        Me.TxtAmount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtAmount.Properties.Mask.EditMask = "n2"
        Me.TxtAmount.Size = New System.Drawing.Size(156, 20)
        Me.TxtAmount.TabIndex = 12
        '
        'LbQuan
        '
        Me.LbQuan.AutoSize = True
        Me.LbQuan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbQuan.Location = New System.Drawing.Point(487, 124)
        Me.LbQuan.Name = "LbQuan"
        Me.LbQuan.Size = New System.Drawing.Size(40, 13)
        Me.LbQuan.TabIndex = 500
        Me.LbQuan.Text = "จำนวน"
        '
        'TxtQuan
        '
        Me.TxtQuan.Location = New System.Drawing.Point(567, 123)
        Me.TxtQuan.Name = "TxtQuan"
        Me.TxtQuan.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtQuan.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtQuan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtQuan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuan.Properties.EditFormat.FormatString = "n2"
        Me.TxtQuan.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtQuan.Properties.Mask.EditMask = "n2"
        Me.TxtQuan.Size = New System.Drawing.Size(154, 20)
        Me.TxtQuan.TabIndex = 11
        '
        'LbStgroup
        '
        Me.LbStgroup.AutoSize = True
        Me.LbStgroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStgroup.Location = New System.Drawing.Point(487, 99)
        Me.LbStgroup.Name = "LbStgroup"
        Me.LbStgroup.Size = New System.Drawing.Size(53, 13)
        Me.LbStgroup.TabIndex = 498
        Me.LbStgroup.Text = "กลุ่มสินค้า"
        '
        'ComboStgroup
        '
        Me.ComboStgroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStgroup.FormattingEnabled = True
        Me.ComboStgroup.Items.AddRange(New Object() {"1 = เครื่องใช้ไฟฟ้า", "2 = รถ", "3 = อสังหาริมทรัพย์", "4 = อื่น ๆ", "5 = ไม่มีหลักทรัพย์"})
        Me.ComboStgroup.Location = New System.Drawing.Point(567, 96)
        Me.ComboStgroup.Name = "ComboStgroup"
        Me.ComboStgroup.Size = New System.Drawing.Size(154, 21)
        Me.ComboStgroup.TabIndex = 8
        '
        'LbCardstatus
        '
        Me.LbCardstatus.AutoSize = True
        Me.LbCardstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus.Location = New System.Drawing.Point(11, 96)
        Me.LbCardstatus.Name = "LbCardstatus"
        Me.LbCardstatus.Size = New System.Drawing.Size(63, 13)
        Me.LbCardstatus.TabIndex = 496
        Me.LbCardstatus.Text = "สถานะการ์ด"
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.FormattingEnabled = True
        Me.ComboCardstatus.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(142, 93)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(212, 21)
        Me.ComboCardstatus.TabIndex = 7
        '
        'LbArtype
        '
        Me.LbArtype.AutoSize = True
        Me.LbArtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtype.Location = New System.Drawing.Point(487, 46)
        Me.LbArtype.Name = "LbArtype"
        Me.LbArtype.Size = New System.Drawing.Size(51, 13)
        Me.LbArtype.TabIndex = 494
        Me.LbArtype.Text = "นำส่งภาษี"
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboArtype.Location = New System.Drawing.Point(567, 43)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(154, 21)
        Me.ComboArtype.TabIndex = 3
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(567, 16)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(154, 20)
        Me.TxtDays.TabIndex = 1
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(360, 14)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 491
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'BtnIDCard
        '
        Me.BtnIDCard.Image = CType(resources.GetObject("BtnIDCard.Image"), System.Drawing.Image)
        Me.BtnIDCard.Location = New System.Drawing.Point(360, 39)
        Me.BtnIDCard.Name = "BtnIDCard"
        Me.BtnIDCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnIDCard.TabIndex = 489
        Me.BtnIDCard.TabStop = False
        Me.BtnIDCard.UseVisualStyleBackColor = True
        '
        'TxtSaledes
        '
        Me.TxtSaledes.Location = New System.Drawing.Point(567, 359)
        Me.TxtSaledes.MaxLength = 100
        Me.TxtSaledes.Name = "TxtSaledes"
        Me.TxtSaledes.Size = New System.Drawing.Size(421, 20)
        Me.TxtSaledes.TabIndex = 35
        '
        'TxtSalecode
        '
        Me.TxtSalecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSalecode.Location = New System.Drawing.Point(142, 358)
        Me.TxtSalecode.MaxLength = 30
        Me.TxtSalecode.Name = "TxtSalecode"
        Me.TxtSalecode.Size = New System.Drawing.Size(209, 20)
        Me.TxtSalecode.TabIndex = 34
        '
        'TxtZonedes
        '
        Me.TxtZonedes.Location = New System.Drawing.Point(567, 332)
        Me.TxtZonedes.MaxLength = 100
        Me.TxtZonedes.Name = "TxtZonedes"
        Me.TxtZonedes.Size = New System.Drawing.Size(421, 20)
        Me.TxtZonedes.TabIndex = 33
        '
        'TxtZonecode
        '
        Me.TxtZonecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtZonecode.Location = New System.Drawing.Point(142, 332)
        Me.TxtZonecode.MaxLength = 30
        Me.TxtZonecode.Name = "TxtZonecode"
        Me.TxtZonecode.Size = New System.Drawing.Size(209, 20)
        Me.TxtZonecode.TabIndex = 32
        '
        'TxtPersonname
        '
        Me.TxtPersonname.Location = New System.Drawing.Point(567, 306)
        Me.TxtPersonname.MaxLength = 100
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(421, 20)
        Me.TxtPersonname.TabIndex = 31
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtPersoncode.Location = New System.Drawing.Point(142, 306)
        Me.TxtPersoncode.MaxLength = 30
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(209, 20)
        Me.TxtPersoncode.TabIndex = 30
        '
        'TxtPaytypedes
        '
        Me.TxtPaytypedes.Location = New System.Drawing.Point(567, 280)
        Me.TxtPaytypedes.MaxLength = 80
        Me.TxtPaytypedes.Name = "TxtPaytypedes"
        Me.TxtPaytypedes.Size = New System.Drawing.Size(421, 20)
        Me.TxtPaytypedes.TabIndex = 29
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.Location = New System.Drawing.Point(142, 120)
        Me.TxtRefproduct.MaxLength = 30
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(212, 20)
        Me.TxtRefproduct.TabIndex = 10
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(567, 70)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(154, 20)
        Me.TxtArname.TabIndex = 5
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(142, 67)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(242, 20)
        Me.TxtArtitle.TabIndex = 4
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(142, 17)
        Me.TxtContractno.MaxLength = 30
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(212, 20)
        Me.TxtContractno.TabIndex = 0
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(142, 41)
        Me.TxtIDCard.MaxLength = 30
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(212, 20)
        Me.TxtIDCard.TabIndex = 2
        '
        'LbSaledes
        '
        Me.LbSaledes.AutoSize = True
        Me.LbSaledes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSaledes.Location = New System.Drawing.Point(487, 361)
        Me.LbSaledes.Name = "LbSaledes"
        Me.LbSaledes.Size = New System.Drawing.Size(20, 13)
        Me.LbSaledes.TabIndex = 485
        Me.LbSaledes.Text = "ชื่อ"
        '
        'LbSalecode
        '
        Me.LbSalecode.AutoSize = True
        Me.LbSalecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSalecode.Location = New System.Drawing.Point(11, 361)
        Me.LbSalecode.Name = "LbSalecode"
        Me.LbSalecode.Size = New System.Drawing.Size(85, 13)
        Me.LbSalecode.TabIndex = 483
        Me.LbSalecode.Text = "รหัสพนักงานขาย"
        '
        'BtnSale
        '
        Me.BtnSale.Image = CType(resources.GetObject("BtnSale.Image"), System.Drawing.Image)
        Me.BtnSale.Location = New System.Drawing.Point(360, 356)
        Me.BtnSale.Name = "BtnSale"
        Me.BtnSale.Size = New System.Drawing.Size(27, 23)
        Me.BtnSale.TabIndex = 482
        Me.BtnSale.TabStop = False
        Me.BtnSale.UseVisualStyleBackColor = True
        '
        'LbZonedes
        '
        Me.LbZonedes.AutoSize = True
        Me.LbZonedes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbZonedes.Location = New System.Drawing.Point(487, 335)
        Me.LbZonedes.Name = "LbZonedes"
        Me.LbZonedes.Size = New System.Drawing.Size(61, 13)
        Me.LbZonedes.TabIndex = 480
        Me.LbZonedes.Text = "รายละเอียด"
        '
        'LbZonecode
        '
        Me.LbZonecode.AutoSize = True
        Me.LbZonecode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbZonecode.Location = New System.Drawing.Point(11, 335)
        Me.LbZonecode.Name = "LbZonecode"
        Me.LbZonecode.Size = New System.Drawing.Size(99, 13)
        Me.LbZonecode.TabIndex = 478
        Me.LbZonecode.Text = "รหัสเขตการเก็บเงิน"
        '
        'BtnZone
        '
        Me.BtnZone.Image = CType(resources.GetObject("BtnZone.Image"), System.Drawing.Image)
        Me.BtnZone.Location = New System.Drawing.Point(360, 330)
        Me.BtnZone.Name = "BtnZone"
        Me.BtnZone.Size = New System.Drawing.Size(27, 23)
        Me.BtnZone.TabIndex = 477
        Me.BtnZone.TabStop = False
        Me.BtnZone.UseVisualStyleBackColor = True
        '
        'LbPersonname
        '
        Me.LbPersonname.AutoSize = True
        Me.LbPersonname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersonname.Location = New System.Drawing.Point(487, 309)
        Me.LbPersonname.Name = "LbPersonname"
        Me.LbPersonname.Size = New System.Drawing.Size(20, 13)
        Me.LbPersonname.TabIndex = 473
        Me.LbPersonname.Text = "ชื่อ"
        '
        'LbPersoncode
        '
        Me.LbPersoncode.AutoSize = True
        Me.LbPersoncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPersoncode.Location = New System.Drawing.Point(11, 309)
        Me.LbPersoncode.Name = "LbPersoncode"
        Me.LbPersoncode.Size = New System.Drawing.Size(104, 13)
        Me.LbPersoncode.TabIndex = 471
        Me.LbPersoncode.Text = "รหัสพนักงานเก็บเงิน"
        '
        'BtnPerson
        '
        Me.BtnPerson.Image = CType(resources.GetObject("BtnPerson.Image"), System.Drawing.Image)
        Me.BtnPerson.Location = New System.Drawing.Point(360, 304)
        Me.BtnPerson.Name = "BtnPerson"
        Me.BtnPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnPerson.TabIndex = 470
        Me.BtnPerson.TabStop = False
        Me.BtnPerson.UseVisualStyleBackColor = True
        '
        'LbPaytypedes
        '
        Me.LbPaytypedes.AutoSize = True
        Me.LbPaytypedes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytypedes.Location = New System.Drawing.Point(487, 283)
        Me.LbPaytypedes.Name = "LbPaytypedes"
        Me.LbPaytypedes.Size = New System.Drawing.Size(61, 13)
        Me.LbPaytypedes.TabIndex = 468
        Me.LbPaytypedes.Text = "รายละเอียด"
        '
        'LbRefproduct
        '
        Me.LbRefproduct.AutoSize = True
        Me.LbRefproduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefproduct.Location = New System.Drawing.Point(11, 123)
        Me.LbRefproduct.Name = "LbRefproduct"
        Me.LbRefproduct.Size = New System.Drawing.Size(60, 13)
        Me.LbRefproduct.TabIndex = 439
        Me.LbRefproduct.Text = "อ้างอิงสินค้า"
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(487, 73)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(68, 13)
        Me.LbArname.TabIndex = 438
        Me.LbArname.Text = "ชื่อผู้ทำสัญญา"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(11, 70)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 436
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(487, 19)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(69, 13)
        Me.LbDays.TabIndex = 434
        Me.LbDays.Text = "วันที่ทำสัญญา"
        '
        'LbFinetype
        '
        Me.LbFinetype.AutoSize = True
        Me.LbFinetype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbFinetype.Location = New System.Drawing.Point(728, 388)
        Me.LbFinetype.Name = "LbFinetype"
        Me.LbFinetype.Size = New System.Drawing.Size(53, 13)
        Me.LbFinetype.TabIndex = 432
        Me.LbFinetype.Text = "คิดค่าปรับ"
        '
        'ComboFinetype
        '
        Me.ComboFinetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFinetype.FormattingEnabled = True
        Me.ComboFinetype.Items.AddRange(New Object() {"0 = ไม่คิดค่าปรับ", "1 = แบบที่ 1", "2 = แบบที่ 2", "3 = แบบที่ 3", "4 = แบบที่ 4"})
        Me.ComboFinetype.Location = New System.Drawing.Point(833, 385)
        Me.ComboFinetype.Name = "ComboFinetype"
        Me.ComboFinetype.Size = New System.Drawing.Size(155, 21)
        Me.ComboFinetype.TabIndex = 37
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContractno.Location = New System.Drawing.Point(11, 19)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Size = New System.Drawing.Size(60, 13)
        Me.LbContractno.TabIndex = 405
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'BtnSeekCard
        '
        Me.BtnSeekCard.Image = CType(resources.GetObject("BtnSeekCard.Image"), System.Drawing.Image)
        Me.BtnSeekCard.Location = New System.Drawing.Point(393, 15)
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
        Me.LbIDCard.Location = New System.Drawing.Point(11, 44)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Size = New System.Drawing.Size(54, 13)
        Me.LbIDCard.TabIndex = 409
        Me.LbIDCard.Text = "รหัสลูกหนี้"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage4)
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
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.GridControlInterest)
        Me.TabPage4.Controls.Add(Me.BtnDeleteinterest)
        Me.TabPage4.Controls.Add(Me.Btnaddinterest)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(996, 518)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "อัตราดอกเบี้ย"
        '
        'GridControlInterest
        '
        Me.GridControlInterest.Location = New System.Drawing.Point(8, 7)
        Me.GridControlInterest.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlInterest.MainView = Me.GridViewInterest
        Me.GridControlInterest.Name = "GridControlInterest"
        Me.GridControlInterest.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemButtonEdit1, Me.RepositoryItemCalcEdit12, Me.RepositoryItemCalcEdit13})
        Me.GridControlInterest.Size = New System.Drawing.Size(980, 470)
        Me.GridControlInterest.TabIndex = 409
        Me.GridControlInterest.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewInterest, Me.GridView8})
        '
        'GridViewInterest
        '
        Me.GridViewInterest.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewInterest.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewInterest.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridViewInterest.Appearance.Empty.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridViewInterest.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewInterest.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewInterest.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewInterest.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridViewInterest.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridViewInterest.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewInterest.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewInterest.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridViewInterest.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridViewInterest.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.GroupRow.Options.UseFont = True
        Me.GridViewInterest.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewInterest.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridViewInterest.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridViewInterest.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridViewInterest.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridViewInterest.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewInterest.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.OddRow.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.OddRow.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridViewInterest.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridViewInterest.Appearance.Preview.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.Preview.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridViewInterest.Appearance.Row.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.Row.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridViewInterest.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridViewInterest.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridViewInterest.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridViewInterest.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridViewInterest.Appearance.VertLine.Options.UseBackColor = True
        Me.GridViewInterest.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Interest, Me.Itemstart})
        Me.GridViewInterest.GridControl = Me.GridControlInterest
        Me.GridViewInterest.Name = "GridViewInterest"
        Me.GridViewInterest.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewInterest.OptionsCustomization.AllowColumnMoving = False
        Me.GridViewInterest.OptionsCustomization.AllowFilter = False
        Me.GridViewInterest.OptionsCustomization.AllowGroup = False
        Me.GridViewInterest.OptionsNavigation.AutoFocusNewRow = True
        Me.GridViewInterest.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewInterest.OptionsView.EnableAppearanceOddRow = True
        Me.GridViewInterest.OptionsView.ShowGroupPanel = False
        Me.GridViewInterest.OptionsView.ShowIndicator = False
        Me.GridViewInterest.PaintStyleName = "Office2003"
        '
        'Interest
        '
        Me.Interest.Caption = "อัตราดอกเบี้ย"
        Me.Interest.ColumnEdit = Me.RepositoryItemCalcEdit12
        Me.Interest.DisplayFormat.FormatString = "n2"
        Me.Interest.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest.FieldName = "Interest"
        Me.Interest.Name = "Interest"
        Me.Interest.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interest.OptionsFilter.AllowAutoFilter = False
        Me.Interest.OptionsFilter.AllowFilter = False
        Me.Interest.Visible = True
        Me.Interest.VisibleIndex = 0
        Me.Interest.Width = 283
        '
        'RepositoryItemCalcEdit12
        '
        Me.RepositoryItemCalcEdit12.AutoHeight = False
        Me.RepositoryItemCalcEdit12.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit12.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit12.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit12.Name = "RepositoryItemCalcEdit12"
        '
        'Itemstart
        '
        Me.Itemstart.Caption = "เริ่มต้นงวดที่"
        Me.Itemstart.ColumnEdit = Me.RepositoryItemCalcEdit13
        Me.Itemstart.DisplayFormat.FormatString = "n0"
        Me.Itemstart.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Itemstart.FieldName = "Itemstart"
        Me.Itemstart.Name = "Itemstart"
        Me.Itemstart.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Itemstart.OptionsFilter.AllowAutoFilter = False
        Me.Itemstart.OptionsFilter.AllowFilter = False
        Me.Itemstart.Visible = True
        Me.Itemstart.VisibleIndex = 1
        Me.Itemstart.Width = 303
        '
        'RepositoryItemCalcEdit13
        '
        Me.RepositoryItemCalcEdit13.AutoHeight = False
        Me.RepositoryItemCalcEdit13.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatString = "n0"
        Me.RepositoryItemCalcEdit13.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.EditFormat.FormatString = "n0"
        Me.RepositoryItemCalcEdit13.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit13.Mask.EditMask = "n0"
        Me.RepositoryItemCalcEdit13.Name = "RepositoryItemCalcEdit13"
        '
        'RepositoryItemButtonEdit1
        '
        Me.RepositoryItemButtonEdit1.AutoHeight = False
        Me.RepositoryItemButtonEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemButtonEdit1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemButtonEdit1.Name = "RepositoryItemButtonEdit1"
        '
        'GridView8
        '
        Me.GridView8.GridControl = Me.GridControlInterest
        Me.GridView8.Name = "GridView8"
        '
        'BtnDeleteinterest
        '
        Me.BtnDeleteinterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteinterest.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteinterest.Location = New System.Drawing.Point(41, 483)
        Me.BtnDeleteinterest.Name = "BtnDeleteinterest"
        Me.BtnDeleteinterest.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteinterest.TabIndex = 408
        Me.BtnDeleteinterest.TabStop = False
        Me.BtnDeleteinterest.Text = "-"
        Me.BtnDeleteinterest.UseVisualStyleBackColor = True
        '
        'Btnaddinterest
        '
        Me.Btnaddinterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Btnaddinterest.ForeColor = System.Drawing.Color.Blue
        Me.Btnaddinterest.Location = New System.Drawing.Point(8, 483)
        Me.Btnaddinterest.Name = "Btnaddinterest"
        Me.Btnaddinterest.Size = New System.Drawing.Size(27, 23)
        Me.Btnaddinterest.TabIndex = 407
        Me.Btnaddinterest.TabStop = False
        Me.Btnaddinterest.Text = "+"
        Me.Btnaddinterest.UseVisualStyleBackColor = True
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "book_green.png")
        Me.ImageList.Images.SetKeyName(2, "user1.png")
        Me.ImageList.Images.SetKeyName(3, "moneybag.png")
        '
        'Frm_arcredit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arcredit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการ์ดสินเชื่อลดต้นลดดอก"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControlSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpSecuID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtInteresting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFirstpayday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFirstpayday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPayday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtMonthpayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLowpayment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtInterestrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLoan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtQuan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.GridControlInterest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewInterest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
