Partial Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_billtaxcalc))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.BtnViewcard = New System.Windows.Forms.Button
        Me.BtnCalmoney = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.LbDays = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit
        Me.TxtReduceclose = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalpay = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Docno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Contractno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalpay = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit9 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Totaltrade = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit10 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Totaltax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit11 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Totalall = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Cardtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IDCard = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Artitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Araddr1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Araddr2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Artel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Artaxid = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Arbranchcode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Taxtype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Taxrate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalreduce = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reduceclose = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Totalamount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.RepositoryItemCalcEdit8 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.GridControlDetail = New DevExpress.XtraGrid.GridControl
        Me.GridViewDetail = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Paytype = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RpPaytype = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Itemend = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Itemquan = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Part = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Loan_paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Interres_paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.Vat_paymoney = New DevExpress.XtraGrid.Columns.GridColumn
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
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
        'BtnViewcard
        '
        Me.BtnViewcard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnViewcard.ForeColor = System.Drawing.Color.Black
        Me.BtnViewcard.Image = CType(resources.GetObject("BtnViewcard.Image"), System.Drawing.Image)
        Me.BtnViewcard.Location = New System.Drawing.Point(858, 6)
        Me.BtnViewcard.Name = "BtnViewcard"
        Me.BtnViewcard.Size = New System.Drawing.Size(130, 62)
        Me.BtnViewcard.TabIndex = 576
        Me.BtnViewcard.TabStop = False
        Me.BtnViewcard.Text = "เรียกดูการ์ด"
        Me.BtnViewcard.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnViewcard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnViewcard.UseVisualStyleBackColor = False
        '
        'BtnCalmoney
        '
        Me.BtnCalmoney.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnCalmoney.ForeColor = System.Drawing.Color.Black
        Me.BtnCalmoney.Image = CType(resources.GetObject("BtnCalmoney.Image"), System.Drawing.Image)
        Me.BtnCalmoney.Location = New System.Drawing.Point(722, 6)
        Me.BtnCalmoney.Name = "BtnCalmoney"
        Me.BtnCalmoney.Size = New System.Drawing.Size(130, 62)
        Me.BtnCalmoney.TabIndex = 575
        Me.BtnCalmoney.TabStop = False
        Me.BtnCalmoney.Text = "ประมวลผล"
        Me.BtnCalmoney.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BtnCalmoney.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.BtnCalmoney.UseVisualStyleBackColor = False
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
        Me.TabControl.TabIndex = 577
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtReduceclose)
        Me.TabPage1.Controls.Add(Me.TxtTotalpay)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.ProgressBar)
        Me.TabPage1.Controls.Add(Me.BtnViewcard)
        Me.TabPage1.Controls.Add(Me.BtnCalmoney)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลใบกำกับภาษี"
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(69, 27)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(134, 20)
        Me.TxtDays.TabIndex = 611
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(9, 30)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(28, 13)
        Me.LbDays.TabIndex = 612
        Me.LbDays.Text = "วันที่"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(56, 356)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalall.TabIndex = 610
        Me.TxtTotalall.Visible = False
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(268, 330)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Size = New System.Drawing.Size(98, 20)
        Me.TxtTotaltax.TabIndex = 609
        Me.TxtTotaltax.Visible = False
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(165, 330)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Size = New System.Drawing.Size(97, 20)
        Me.TxtTotaltrade.TabIndex = 608
        Me.TxtTotaltrade.Visible = False
        '
        'TxtReduceclose
        '
        Me.TxtReduceclose.Location = New System.Drawing.Point(268, 304)
        Me.TxtReduceclose.Name = "TxtReduceclose"
        Me.TxtReduceclose.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReduceclose.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReduceclose.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Properties.EditFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Size = New System.Drawing.Size(98, 20)
        Me.TxtReduceclose.TabIndex = 606
        Me.TxtReduceclose.Visible = False
        '
        'TxtTotalpay
        '
        Me.TxtTotalpay.Location = New System.Drawing.Point(56, 304)
        Me.TxtTotalpay.Name = "TxtTotalpay"
        Me.TxtTotalpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalpay.TabIndex = 604
        Me.TxtTotalpay.Visible = False
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(165, 304)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Size = New System.Drawing.Size(97, 20)
        Me.TxtTotalreduce.TabIndex = 605
        Me.TxtTotalreduce.Visible = False
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(56, 330)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Size = New System.Drawing.Size(103, 20)
        Me.TxtTotalamount.TabIndex = 607
        Me.TxtTotalamount.Visible = False
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 74)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemCalcEdit6, Me.RepositoryItemCalcEdit7, Me.RepositoryItemCalcEdit8, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit9, Me.RepositoryItemCalcEdit10, Me.RepositoryItemCalcEdit11})
        Me.GridControl.Size = New System.Drawing.Size(980, 313)
        Me.GridControl.TabIndex = 603
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView, Me.GridView7})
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Docno, Me.Contractno, Me.Arname, Me.Totalpay, Me.Totaltrade, Me.Totaltax, Me.Totalall, Me.Cardtype, Me.IDCard, Me.Artitle, Me.Araddr1, Me.Araddr2, Me.Artel, Me.Artaxid, Me.Arbranchcode, Me.Taxtype, Me.Taxrate, Me.Totalreduce, Me.Reduceclose, Me.Totalamount})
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
        'Docno
        '
        Me.Docno.Caption = "เลขที่เอกสาร"
        Me.Docno.FieldName = "Docno"
        Me.Docno.Name = "Docno"
        Me.Docno.OptionsColumn.AllowEdit = False
        Me.Docno.OptionsColumn.AllowFocus = False
        Me.Docno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Docno.OptionsFilter.AllowAutoFilter = False
        Me.Docno.OptionsFilter.AllowFilter = False
        Me.Docno.Visible = True
        Me.Docno.VisibleIndex = 0
        Me.Docno.Width = 95
        '
        'Contractno
        '
        Me.Contractno.Caption = "เลขที่สัญญา"
        Me.Contractno.ColumnEdit = Me.RepositoryItemComboBox1
        Me.Contractno.FieldName = "Contractno"
        Me.Contractno.Name = "Contractno"
        Me.Contractno.OptionsColumn.AllowEdit = False
        Me.Contractno.OptionsColumn.AllowFocus = False
        Me.Contractno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Contractno.OptionsFilter.AllowAutoFilter = False
        Me.Contractno.OptionsFilter.AllowFilter = False
        Me.Contractno.Visible = True
        Me.Contractno.VisibleIndex = 1
        Me.Contractno.Width = 101
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Arname
        '
        Me.Arname.Caption = "ชื่อ"
        Me.Arname.FieldName = "Arname"
        Me.Arname.Name = "Arname"
        Me.Arname.OptionsColumn.AllowEdit = False
        Me.Arname.OptionsColumn.AllowFocus = False
        Me.Arname.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Arname.OptionsFilter.AllowAutoFilter = False
        Me.Arname.OptionsFilter.AllowFilter = False
        Me.Arname.Visible = True
        Me.Arname.VisibleIndex = 2
        Me.Arname.Width = 208
        '
        'Totalpay
        '
        Me.Totalpay.Caption = "รวมเงิน"
        Me.Totalpay.ColumnEdit = Me.RepositoryItemCalcEdit9
        Me.Totalpay.DisplayFormat.FormatString = "n2"
        Me.Totalpay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalpay.FieldName = "Totalpay"
        Me.Totalpay.Name = "Totalpay"
        Me.Totalpay.OptionsColumn.AllowEdit = False
        Me.Totalpay.OptionsColumn.AllowFocus = False
        Me.Totalpay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totalpay.OptionsFilter.AllowAutoFilter = False
        Me.Totalpay.OptionsFilter.AllowFilter = False
        Me.Totalpay.Visible = True
        Me.Totalpay.VisibleIndex = 3
        Me.Totalpay.Width = 96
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
        'Totaltrade
        '
        Me.Totaltrade.Caption = "มูลค่าสินค้า"
        Me.Totaltrade.ColumnEdit = Me.RepositoryItemCalcEdit10
        Me.Totaltrade.DisplayFormat.FormatString = "n2"
        Me.Totaltrade.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totaltrade.FieldName = "Totaltrade"
        Me.Totaltrade.Name = "Totaltrade"
        Me.Totaltrade.OptionsColumn.AllowEdit = False
        Me.Totaltrade.OptionsColumn.AllowFocus = False
        Me.Totaltrade.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totaltrade.OptionsFilter.AllowAutoFilter = False
        Me.Totaltrade.OptionsFilter.AllowFilter = False
        Me.Totaltrade.Visible = True
        Me.Totaltrade.VisibleIndex = 4
        Me.Totaltrade.Width = 94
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
        'Totaltax
        '
        Me.Totaltax.Caption = "รวมภาษี"
        Me.Totaltax.ColumnEdit = Me.RepositoryItemCalcEdit11
        Me.Totaltax.DisplayFormat.FormatString = "n2"
        Me.Totaltax.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totaltax.FieldName = "Totaltax"
        Me.Totaltax.Name = "Totaltax"
        Me.Totaltax.OptionsColumn.AllowEdit = False
        Me.Totaltax.OptionsColumn.AllowFocus = False
        Me.Totaltax.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totaltax.OptionsFilter.AllowAutoFilter = False
        Me.Totaltax.OptionsFilter.AllowFilter = False
        Me.Totaltax.Visible = True
        Me.Totaltax.VisibleIndex = 5
        Me.Totaltax.Width = 89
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
        'Totalall
        '
        Me.Totalall.Caption = "รวมทั้งสิ้น"
        Me.Totalall.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Totalall.DisplayFormat.FormatString = "n2"
        Me.Totalall.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalall.FieldName = "Totalall"
        Me.Totalall.Name = "Totalall"
        Me.Totalall.OptionsColumn.AllowEdit = False
        Me.Totalall.OptionsColumn.AllowFocus = False
        Me.Totalall.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Totalall.OptionsFilter.AllowAutoFilter = False
        Me.Totalall.OptionsFilter.AllowFilter = False
        Me.Totalall.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Totalall.Visible = True
        Me.Totalall.VisibleIndex = 6
        Me.Totalall.Width = 105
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
        'Cardtype
        '
        Me.Cardtype.Caption = "ชนิดการ์ด"
        Me.Cardtype.FieldName = "Cardtype"
        Me.Cardtype.Name = "Cardtype"
        Me.Cardtype.OptionsColumn.AllowEdit = False
        Me.Cardtype.OptionsColumn.AllowFocus = False
        Me.Cardtype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cardtype.OptionsFilter.AllowAutoFilter = False
        Me.Cardtype.OptionsFilter.AllowFilter = False
        Me.Cardtype.Visible = True
        Me.Cardtype.VisibleIndex = 7
        Me.Cardtype.Width = 61
        '
        'IDCard
        '
        Me.IDCard.Caption = "IDCard"
        Me.IDCard.FieldName = "IDCard"
        Me.IDCard.Name = "IDCard"
        Me.IDCard.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.IDCard.Width = 86
        '
        'Artitle
        '
        Me.Artitle.Caption = "Artitle"
        Me.Artitle.FieldName = "Artitle"
        Me.Artitle.Name = "Artitle"
        Me.Artitle.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Artitle.Width = 71
        '
        'Araddr1
        '
        Me.Araddr1.Caption = "Araddr1"
        Me.Araddr1.FieldName = "Araddr1"
        Me.Araddr1.Name = "Araddr1"
        Me.Araddr1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Araddr1.Width = 81
        '
        'Araddr2
        '
        Me.Araddr2.Caption = "Araddr2"
        Me.Araddr2.FieldName = "Araddr2"
        Me.Araddr2.Name = "Araddr2"
        '
        'Artel
        '
        Me.Artel.Caption = "Artel"
        Me.Artel.FieldName = "Artel"
        Me.Artel.Name = "Artel"
        '
        'Artaxid
        '
        Me.Artaxid.Caption = "Artaxid"
        Me.Artaxid.FieldName = "Artaxid"
        Me.Artaxid.Name = "Artaxid"
        '
        'Arbranchcode
        '
        Me.Arbranchcode.Caption = "Arbranchcode"
        Me.Arbranchcode.FieldName = "Arbranchcode"
        Me.Arbranchcode.Name = "Arbranchcode"
        '
        'Taxtype
        '
        Me.Taxtype.Caption = "Taxtype"
        Me.Taxtype.FieldName = "Taxtype"
        Me.Taxtype.Name = "Taxtype"
        '
        'Taxrate
        '
        Me.Taxrate.Caption = "Taxrate"
        Me.Taxrate.FieldName = "Taxrate"
        Me.Taxrate.Name = "Taxrate"
        '
        'Totalreduce
        '
        Me.Totalreduce.Caption = "Totalreduce"
        Me.Totalreduce.FieldName = "Totalreduce"
        Me.Totalreduce.Name = "Totalreduce"
        '
        'Reduceclose
        '
        Me.Reduceclose.Caption = "Reduceclose"
        Me.Reduceclose.FieldName = "Reduceclose"
        Me.Reduceclose.Name = "Reduceclose"
        '
        'Totalamount
        '
        Me.Totalamount.Caption = "Totalamount"
        Me.Totalamount.FieldName = "Totalamount"
        Me.Totalamount.Name = "Totalamount"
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
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'RepositoryItemCalcEdit8
        '
        Me.RepositoryItemCalcEdit8.AutoHeight = False
        Me.RepositoryItemCalcEdit8.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit8.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit8.Name = "RepositoryItemCalcEdit8"
        '
        'GridView7
        '
        Me.GridView7.GridControl = Me.GridControl
        Me.GridView7.Name = "GridView7"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(9, 494)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(979, 16)
        Me.ProgressBar.TabIndex = 602
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(9, 393)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPaytype, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemCalcEdit4})
        Me.GridControlDetail.Size = New System.Drawing.Size(979, 90)
        Me.GridControlDetail.TabIndex = 16
        Me.GridControlDetail.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDetail, Me.GridView6})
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
        Me.GridViewDetail.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Paytype, Me.Item, Me.Itemend, Me.Itemquan, Me.Part, Me.Paymoney, Me.Loan_paymoney, Me.Interres_paymoney, Me.Vat_paymoney})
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
        'Paytype
        '
        Me.Paytype.Caption = "ชนิดการชำระ"
        Me.Paytype.ColumnEdit = Me.RpPaytype
        Me.Paytype.FieldName = "Paytype"
        Me.Paytype.Name = "Paytype"
        Me.Paytype.OptionsColumn.AllowEdit = False
        Me.Paytype.OptionsColumn.AllowFocus = False
        Me.Paytype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Paytype.OptionsFilter.AllowAutoFilter = False
        Me.Paytype.OptionsFilter.AllowFilter = False
        Me.Paytype.Visible = True
        Me.Paytype.VisibleIndex = 0
        Me.Paytype.Width = 118
        '
        'RpPaytype
        '
        Me.RpPaytype.AutoHeight = False
        Me.RpPaytype.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RpPaytype.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.RpPaytype.Name = "RpPaytype"
        Me.RpPaytype.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Item
        '
        Me.Item.Caption = "ตั้งแต่งวดที่"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.OptionsColumn.AllowFocus = False
        Me.Item.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Item.OptionsFilter.AllowAutoFilter = False
        Me.Item.OptionsFilter.AllowFilter = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 1
        Me.Item.Width = 67
        '
        'Itemend
        '
        Me.Itemend.Caption = "ถึงงวดที่"
        Me.Itemend.FieldName = "Itemend"
        Me.Itemend.Name = "Itemend"
        Me.Itemend.OptionsColumn.AllowEdit = False
        Me.Itemend.OptionsColumn.AllowFocus = False
        Me.Itemend.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Itemend.OptionsFilter.AllowAutoFilter = False
        Me.Itemend.OptionsFilter.AllowFilter = False
        Me.Itemend.Visible = True
        Me.Itemend.VisibleIndex = 2
        Me.Itemend.Width = 57
        '
        'Itemquan
        '
        Me.Itemquan.Caption = "จำนวนงวด"
        Me.Itemquan.FieldName = "Itemquan"
        Me.Itemquan.Name = "Itemquan"
        Me.Itemquan.OptionsColumn.AllowEdit = False
        Me.Itemquan.OptionsColumn.AllowFocus = False
        Me.Itemquan.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Itemquan.OptionsFilter.AllowAutoFilter = False
        Me.Itemquan.OptionsFilter.AllowFilter = False
        Me.Itemquan.Visible = True
        Me.Itemquan.VisibleIndex = 3
        Me.Itemquan.Width = 64
        '
        'Part
        '
        Me.Part.Caption = "รายการ"
        Me.Part.FieldName = "Part"
        Me.Part.Name = "Part"
        Me.Part.OptionsColumn.AllowEdit = False
        Me.Part.OptionsColumn.AllowFocus = False
        Me.Part.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Part.OptionsFilter.AllowAutoFilter = False
        Me.Part.OptionsFilter.AllowFilter = False
        Me.Part.Visible = True
        Me.Part.VisibleIndex = 4
        Me.Part.Width = 384
        '
        'Paymoney
        '
        Me.Paymoney.Caption = "จ.น.เงินชำระ"
        Me.Paymoney.ColumnEdit = Me.RepositoryItemCalcEdit4
        Me.Paymoney.DisplayFormat.FormatString = "n2"
        Me.Paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Paymoney.FieldName = "Paymoney"
        Me.Paymoney.Name = "Paymoney"
        Me.Paymoney.OptionsColumn.AllowEdit = False
        Me.Paymoney.OptionsColumn.AllowFocus = False
        Me.Paymoney.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Paymoney.OptionsFilter.AllowAutoFilter = False
        Me.Paymoney.OptionsFilter.AllowFilter = False
        Me.Paymoney.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Paymoney.Visible = True
        Me.Paymoney.VisibleIndex = 5
        Me.Paymoney.Width = 133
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
        'Loan_paymoney
        '
        Me.Loan_paymoney.Caption = "เงินต้น"
        Me.Loan_paymoney.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Loan_paymoney.DisplayFormat.FormatString = "n2"
        Me.Loan_paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_paymoney.FieldName = "Loan_paymoney"
        Me.Loan_paymoney.Name = "Loan_paymoney"
        Me.Loan_paymoney.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Loan_paymoney.Width = 86
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Interres_paymoney
        '
        Me.Interres_paymoney.Caption = "ดอกเบี้ย"
        Me.Interres_paymoney.ColumnEdit = Me.RepositoryItemCalcEdit2
        Me.Interres_paymoney.DisplayFormat.FormatString = "n2"
        Me.Interres_paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interres_paymoney.FieldName = "Interres_paymoney"
        Me.Interres_paymoney.Name = "Interres_paymoney"
        Me.Interres_paymoney.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Interres_paymoney.Width = 71
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'Vat_paymoney
        '
        Me.Vat_paymoney.Caption = "ภาษีมูลค่าเพิ่ม"
        Me.Vat_paymoney.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Vat_paymoney.DisplayFormat.FormatString = "n2"
        Me.Vat_paymoney.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Vat_paymoney.FieldName = "Vat_paymoney"
        Me.Vat_paymoney.Name = "Vat_paymoney"
        Me.Vat_paymoney.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Vat_paymoney.Width = 81
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'GridView6
        '
        Me.GridView6.GridControl = Me.GridControlDetail
        Me.GridView6.Name = "GridView6"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_billtaxcalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_billtaxcalc"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ประมวลผลใบกำกับภาษี"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
