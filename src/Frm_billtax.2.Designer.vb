Partial Class Frm_billtax
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_billtax))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton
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
        Me.LbIDCard = New System.Windows.Forms.Label
        Me.BtnSeekCard = New System.Windows.Forms.Button
        Me.LbContractno = New System.Windows.Forms.Label
        Me.LbDays = New System.Windows.Forms.Label
        Me.LbArtitle = New System.Windows.Forms.Label
        Me.LbArname = New System.Windows.Forms.Label
        Me.BtnSeekUser = New System.Windows.Forms.Button
        Me.LbUsercode = New System.Windows.Forms.Label
        Me.LbUsername = New System.Windows.Forms.Label
        Me.TxtIDCard = New System.Windows.Forms.TextBox
        Me.TxtContractno = New System.Windows.Forms.TextBox
        Me.TxtArtitle = New System.Windows.Forms.TextBox
        Me.TxtArname = New System.Windows.Forms.TextBox
        Me.TxtUsercode = New System.Windows.Forms.TextBox
        Me.TxtUsername = New System.Windows.Forms.TextBox
        Me.BtnAutorun = New System.Windows.Forms.Button
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit
        Me.TxtTotalpay = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalpay = New System.Windows.Forms.Label
        Me.TxtTotalamount = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalamount = New System.Windows.Forms.Label
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox
        Me.LbTaxtype = New System.Windows.Forms.Label
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.LbTaxrate = New System.Windows.Forms.Label
        Me.TxtTotalreduce = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalreduce = New System.Windows.Forms.Label
        Me.TxtReduceclose = New DevExpress.XtraEditors.CalcEdit
        Me.LbReduceclose = New System.Windows.Forms.Label
        Me.LbComments = New System.Windows.Forms.Label
        Me.TxtComments = New System.Windows.Forms.TextBox
        Me.LbDocno = New System.Windows.Forms.Label
        Me.TxtDocno = New System.Windows.Forms.TextBox
        Me.BtnSeekDoc = New System.Windows.Forms.Button
        Me.LbAraddr1 = New System.Windows.Forms.Label
        Me.TxtAraddr1 = New System.Windows.Forms.TextBox
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox
        Me.TxtArtel = New System.Windows.Forms.TextBox
        Me.LbArtel = New System.Windows.Forms.Label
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
        Me.BtnDeleteDatail = New System.Windows.Forms.Button
        Me.BtnAddDetail = New System.Windows.Forms.Button
        Me.TxtTotaltrade = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaltrade = New System.Windows.Forms.Label
        Me.TxtTotaltax = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotaltax = New System.Windows.Forms.Label
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit
        Me.LbTotalall = New System.Windows.Forms.Label
        Me.BtnViewcard = New System.Windows.Forms.Button
        Me.BtnCalmoney = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TxtInterrespay = New DevExpress.XtraEditors.CalcEdit
        Me.TxtLoanpay = New DevExpress.XtraEditors.CalcEdit
        Me.TxtTaxcalctype = New System.Windows.Forms.TextBox
        Me.TxtTaxcalc = New DevExpress.XtraEditors.CalcEdit
        Me.ComboCardtype = New System.Windows.Forms.ComboBox
        Me.LbCardtype = New System.Windows.Forms.Label
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtInterrespay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLoanpay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTaxcalc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStripDel.Size = New System.Drawing.Size(93, 28)
        Me.ToolStripDel.Text = "ยกเลิก (F3)  "
        Me.ToolStripDel.ToolTipText = "ยกเลิกข้อมูล"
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
        'LbIDCard
        '
        Me.LbIDCard.AutoSize = True
        Me.LbIDCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbIDCard.Location = New System.Drawing.Point(405, 36)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Size = New System.Drawing.Size(54, 13)
        Me.LbIDCard.TabIndex = 409
        Me.LbIDCard.Text = "รหัสลูกหนี้"
        '
        'BtnSeekCard
        '
        Me.BtnSeekCard.Image = CType(resources.GetObject("BtnSeekCard.Image"), System.Drawing.Image)
        Me.BtnSeekCard.Location = New System.Drawing.Point(268, 30)
        Me.BtnSeekCard.Name = "BtnSeekCard"
        Me.BtnSeekCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCard.TabIndex = 401
        Me.BtnSeekCard.TabStop = False
        Me.BtnSeekCard.UseVisualStyleBackColor = True
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContractno.Location = New System.Drawing.Point(5, 36)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Size = New System.Drawing.Size(60, 13)
        Me.LbContractno.TabIndex = 405
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(405, 11)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(28, 13)
        Me.LbDays.TabIndex = 434
        Me.LbDays.Text = "วันที่"
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(5, 61)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 436
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(405, 62)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(68, 13)
        Me.LbArname.TabIndex = 438
        Me.LbArname.Text = "ชื่อผู้ทำสัญญา"
        '
        'BtnSeekUser
        '
        Me.BtnSeekUser.Image = CType(resources.GetObject("BtnSeekUser.Image"), System.Drawing.Image)
        Me.BtnSeekUser.Location = New System.Drawing.Point(268, 135)
        Me.BtnSeekUser.Name = "BtnSeekUser"
        Me.BtnSeekUser.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekUser.TabIndex = 482
        Me.BtnSeekUser.TabStop = False
        Me.BtnSeekUser.UseVisualStyleBackColor = True
        '
        'LbUsercode
        '
        Me.LbUsercode.AutoSize = True
        Me.LbUsercode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbUsercode.Location = New System.Drawing.Point(5, 140)
        Me.LbUsercode.Name = "LbUsercode"
        Me.LbUsercode.Size = New System.Drawing.Size(62, 13)
        Me.LbUsercode.TabIndex = 483
        Me.LbUsercode.Text = "รหัสผู้บันทึก"
        '
        'LbUsername
        '
        Me.LbUsername.AutoSize = True
        Me.LbUsername.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbUsername.Location = New System.Drawing.Point(5, 165)
        Me.LbUsername.Name = "LbUsername"
        Me.LbUsername.Size = New System.Drawing.Size(56, 13)
        Me.LbUsername.TabIndex = 485
        Me.LbUsername.Text = "ชื่อผู้บันทึก"
        '
        'TxtIDCard
        '
        Me.TxtIDCard.Location = New System.Drawing.Point(506, 32)
        Me.TxtIDCard.MaxLength = 30
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(171, 20)
        Me.TxtIDCard.TabIndex = 4
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(101, 32)
        Me.TxtContractno.MaxLength = 30
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(161, 20)
        Me.TxtContractno.TabIndex = 3
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(101, 58)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(225, 20)
        Me.TxtArtitle.TabIndex = 5
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(506, 58)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(482, 20)
        Me.TxtArname.TabIndex = 6
        '
        'TxtUsercode
        '
        Me.TxtUsercode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtUsercode.Location = New System.Drawing.Point(101, 136)
        Me.TxtUsercode.MaxLength = 30
        Me.TxtUsercode.Name = "TxtUsercode"
        Me.TxtUsercode.Size = New System.Drawing.Size(161, 20)
        Me.TxtUsercode.TabIndex = 12
        '
        'TxtUsername
        '
        Me.TxtUsername.Location = New System.Drawing.Point(101, 162)
        Me.TxtUsername.MaxLength = 100
        Me.TxtUsername.Name = "TxtUsername"
        Me.TxtUsername.Size = New System.Drawing.Size(576, 20)
        Me.TxtUsername.TabIndex = 13
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAutorun.ForeColor = System.Drawing.Color.Blue
        Me.BtnAutorun.Location = New System.Drawing.Point(268, 5)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 491
        Me.BtnAutorun.TabStop = False
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(506, 7)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtDays.Size = New System.Drawing.Size(171, 20)
        Me.TxtDays.TabIndex = 1
        '
        'TxtTotalpay
        '
        Me.TxtTotalpay.Location = New System.Drawing.Point(185, 437)
        Me.TxtTotalpay.Name = "TxtTotalpay"
        Me.TxtTotalpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalpay.Size = New System.Drawing.Size(154, 20)
        Me.TxtTotalpay.TabIndex = 17
        '
        'LbTotalpay
        '
        Me.LbTotalpay.AutoSize = True
        Me.LbTotalpay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalpay.Location = New System.Drawing.Point(96, 440)
        Me.LbTotalpay.Name = "LbTotalpay"
        Me.LbTotalpay.Size = New System.Drawing.Size(67, 13)
        Me.LbTotalpay.TabIndex = 518
        Me.LbTotalpay.Text = "รวมเงินชำระ"
        '
        'TxtTotalamount
        '
        Me.TxtTotalamount.Location = New System.Drawing.Point(185, 463)
        Me.TxtTotalamount.Name = "TxtTotalamount"
        Me.TxtTotalamount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalamount.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalamount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalamount.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalamount.Size = New System.Drawing.Size(154, 20)
        Me.TxtTotalamount.TabIndex = 20
        '
        'LbTotalamount
        '
        Me.LbTotalamount.AutoSize = True
        Me.LbTotalamount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalamount.Location = New System.Drawing.Point(96, 466)
        Me.LbTotalamount.Name = "LbTotalamount"
        Me.LbTotalamount.Size = New System.Drawing.Size(44, 13)
        Me.LbTotalamount.TabIndex = 520
        Me.LbTotalamount.Text = "รวมเงิน"
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(506, 111)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(171, 21)
        Me.ComboTaxtype.TabIndex = 10
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(405, 114)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 522
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(767, 111)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Size = New System.Drawing.Size(221, 20)
        Me.TxtTaxrate.TabIndex = 11
        '
        'LbTaxrate
        '
        Me.LbTaxrate.AutoSize = True
        Me.LbTaxrate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxrate.Location = New System.Drawing.Point(698, 111)
        Me.LbTaxrate.Name = "LbTaxrate"
        Me.LbTaxrate.Size = New System.Drawing.Size(51, 13)
        Me.LbTaxrate.TabIndex = 524
        Me.LbTaxrate.Text = "อัตราภาษี"
        '
        'TxtTotalreduce
        '
        Me.TxtTotalreduce.Location = New System.Drawing.Point(493, 437)
        Me.TxtTotalreduce.Name = "TxtTotalreduce"
        Me.TxtTotalreduce.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalreduce.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalreduce.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalreduce.Size = New System.Drawing.Size(148, 20)
        Me.TxtTotalreduce.TabIndex = 18
        '
        'LbTotalreduce
        '
        Me.LbTotalreduce.AutoSize = True
        Me.LbTotalreduce.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalreduce.Location = New System.Drawing.Point(397, 440)
        Me.LbTotalreduce.Name = "LbTotalreduce"
        Me.LbTotalreduce.Size = New System.Drawing.Size(59, 13)
        Me.LbTotalreduce.TabIndex = 526
        Me.LbTotalreduce.Text = "รวมส่วนลด"
        '
        'TxtReduceclose
        '
        Me.TxtReduceclose.Location = New System.Drawing.Point(839, 441)
        Me.TxtReduceclose.Name = "TxtReduceclose"
        Me.TxtReduceclose.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtReduceclose.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtReduceclose.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Properties.EditFormat.FormatString = "n2"
        Me.TxtReduceclose.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtReduceclose.Size = New System.Drawing.Size(149, 20)
        Me.TxtReduceclose.TabIndex = 19
        '
        'LbReduceclose
        '
        Me.LbReduceclose.AutoSize = True
        Me.LbReduceclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReduceclose.Location = New System.Drawing.Point(698, 444)
        Me.LbReduceclose.Name = "LbReduceclose"
        Me.LbReduceclose.Size = New System.Drawing.Size(96, 13)
        Me.LbReduceclose.TabIndex = 528
        Me.LbReduceclose.Text = "รวมส่วนลดปิดบัญชี"
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(5, 193)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 544
        Me.LbComments.Text = "หมายเหตุ"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(101, 190)
        Me.TxtComments.MaxLength = 200
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(576, 20)
        Me.TxtComments.TabIndex = 14
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(5, 10)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(90, 13)
        Me.LbDocno.TabIndex = 547
        Me.LbDocno.Text = "เลขที่ใบกำกับภาษี"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(101, 6)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(161, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'BtnSeekDoc
        '
        Me.BtnSeekDoc.Image = CType(resources.GetObject("BtnSeekDoc.Image"), System.Drawing.Image)
        Me.BtnSeekDoc.Location = New System.Drawing.Point(299, 5)
        Me.BtnSeekDoc.Name = "BtnSeekDoc"
        Me.BtnSeekDoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekDoc.TabIndex = 548
        Me.BtnSeekDoc.TabStop = False
        Me.BtnSeekDoc.UseVisualStyleBackColor = True
        '
        'LbAraddr1
        '
        Me.LbAraddr1.AutoSize = True
        Me.LbAraddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr1.Location = New System.Drawing.Point(5, 87)
        Me.LbAraddr1.Name = "LbAraddr1"
        Me.LbAraddr1.Size = New System.Drawing.Size(74, 13)
        Me.LbAraddr1.TabIndex = 550
        Me.LbAraddr1.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtAraddr1
        '
        Me.TxtAraddr1.Location = New System.Drawing.Point(101, 84)
        Me.TxtAraddr1.MaxLength = 200
        Me.TxtAraddr1.Name = "TxtAraddr1"
        Me.TxtAraddr1.Size = New System.Drawing.Size(397, 20)
        Me.TxtAraddr1.TabIndex = 7
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(506, 84)
        Me.TxtAraddr2.MaxLength = 200
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(482, 20)
        Me.TxtAraddr2.TabIndex = 8
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(101, 110)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(225, 20)
        Me.TxtArtel.TabIndex = 9
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(5, 113)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(72, 13)
        Me.LbArtel.TabIndex = 553
        Me.LbArtel.Text = "เบอร์โทรศัพท์"
        '
        'GridControlDetail
        '
        Me.GridControlDetail.Location = New System.Drawing.Point(7, 216)
        Me.GridControlDetail.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControlDetail.MainView = Me.GridViewDetail
        Me.GridControlDetail.Name = "GridControlDetail"
        Me.GridControlDetail.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpPaytype, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemCalcEdit4})
        Me.GridControlDetail.Size = New System.Drawing.Size(981, 210)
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
        'BtnDeleteDatail
        '
        Me.BtnDeleteDatail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnDeleteDatail.ForeColor = System.Drawing.Color.Red
        Me.BtnDeleteDatail.Location = New System.Drawing.Point(41, 432)
        Me.BtnDeleteDatail.Name = "BtnDeleteDatail"
        Me.BtnDeleteDatail.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteDatail.TabIndex = 558
        Me.BtnDeleteDatail.TabStop = False
        Me.BtnDeleteDatail.Text = "-"
        Me.BtnDeleteDatail.UseVisualStyleBackColor = True
        '
        'BtnAddDetail
        '
        Me.BtnAddDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddDetail.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddDetail.Location = New System.Drawing.Point(8, 432)
        Me.BtnAddDetail.Name = "BtnAddDetail"
        Me.BtnAddDetail.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddDetail.TabIndex = 560
        Me.BtnAddDetail.TabStop = False
        Me.BtnAddDetail.Text = "+"
        Me.BtnAddDetail.UseVisualStyleBackColor = True
        '
        'TxtTotaltrade
        '
        Me.TxtTotaltrade.Location = New System.Drawing.Point(493, 463)
        Me.TxtTotaltrade.Name = "TxtTotaltrade"
        Me.TxtTotaltrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltrade.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltrade.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltrade.Size = New System.Drawing.Size(148, 20)
        Me.TxtTotaltrade.TabIndex = 21
        '
        'LbTotaltrade
        '
        Me.LbTotaltrade.AutoSize = True
        Me.LbTotaltrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltrade.Location = New System.Drawing.Point(398, 466)
        Me.LbTotaltrade.Name = "LbTotaltrade"
        Me.LbTotaltrade.Size = New System.Drawing.Size(58, 13)
        Me.LbTotaltrade.TabIndex = 562
        Me.LbTotaltrade.Text = "มูลค่าสินค้า"
        '
        'TxtTotaltax
        '
        Me.TxtTotaltax.Location = New System.Drawing.Point(839, 467)
        Me.TxtTotaltax.Name = "TxtTotaltax"
        Me.TxtTotaltax.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotaltax.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotaltax.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotaltax.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotaltax.Size = New System.Drawing.Size(149, 20)
        Me.TxtTotaltax.TabIndex = 22
        '
        'LbTotaltax
        '
        Me.LbTotaltax.AutoSize = True
        Me.LbTotaltax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotaltax.Location = New System.Drawing.Point(698, 470)
        Me.LbTotaltax.Name = "LbTotaltax"
        Me.LbTotaltax.Size = New System.Drawing.Size(27, 13)
        Me.LbTotaltax.TabIndex = 564
        Me.LbTotaltax.Text = "ภาษี"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(185, 490)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Size = New System.Drawing.Size(154, 20)
        Me.TxtTotalall.TabIndex = 23
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(96, 492)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(52, 13)
        Me.LbTotalall.TabIndex = 568
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'BtnViewcard
        '
        Me.BtnViewcard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnViewcard.ForeColor = System.Drawing.Color.Black
        Me.BtnViewcard.Image = CType(resources.GetObject("BtnViewcard.Image"), System.Drawing.Image)
        Me.BtnViewcard.Location = New System.Drawing.Point(858, 142)
        Me.BtnViewcard.Name = "BtnViewcard"
        Me.BtnViewcard.Size = New System.Drawing.Size(130, 68)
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
        Me.BtnCalmoney.Location = New System.Drawing.Point(701, 142)
        Me.BtnCalmoney.Name = "BtnCalmoney"
        Me.BtnCalmoney.Size = New System.Drawing.Size(130, 68)
        Me.BtnCalmoney.TabIndex = 575
        Me.BtnCalmoney.TabStop = False
        Me.BtnCalmoney.Text = "คำนวณค่างวด"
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
        Me.TabPage1.Controls.Add(Me.TxtInterrespay)
        Me.TabPage1.Controls.Add(Me.TxtLoanpay)
        Me.TabPage1.Controls.Add(Me.TxtTaxcalctype)
        Me.TabPage1.Controls.Add(Me.TxtTaxcalc)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.BtnViewcard)
        Me.TabPage1.Controls.Add(Me.LbAraddr1)
        Me.TabPage1.Controls.Add(Me.BtnCalmoney)
        Me.TabPage1.Controls.Add(Me.BtnSeekDoc)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.LbTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.LbTaxrate)
        Me.TabPage1.Controls.Add(Me.TxtTotaltax)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.LbTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtUsercode)
        Me.TabPage1.Controls.Add(Me.BtnSeekCard)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.TxtTotaltrade)
        Me.TabPage1.Controls.Add(Me.TxtUsername)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.BtnAddDetail)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.BtnDeleteDatail)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.LbReduceclose)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.LbUsername)
        Me.TabPage1.Controls.Add(Me.TxtReduceclose)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.GridControlDetail)
        Me.TabPage1.Controls.Add(Me.TxtTotalpay)
        Me.TabPage1.Controls.Add(Me.LbTotalreduce)
        Me.TabPage1.Controls.Add(Me.LbUsercode)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.LbTotalpay)
        Me.TabPage1.Controls.Add(Me.TxtTotalreduce)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtTotalamount)
        Me.TabPage1.Controls.Add(Me.LbTotalamount)
        Me.TabPage1.Controls.Add(Me.BtnSeekUser)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลใบกำกับภาษี"
        '
        'TxtInterrespay
        '
        Me.TxtInterrespay.Location = New System.Drawing.Point(400, 393)
        Me.TxtInterrespay.Name = "TxtInterrespay"
        Me.TxtInterrespay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtInterrespay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtInterrespay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInterrespay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterrespay.Properties.EditFormat.FormatString = "n2"
        Me.TxtInterrespay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtInterrespay.Properties.Mask.EditMask = "n2"
        Me.TxtInterrespay.Size = New System.Drawing.Size(112, 20)
        Me.TxtInterrespay.TabIndex = 597
        Me.TxtInterrespay.Visible = False
        '
        'TxtLoanpay
        '
        Me.TxtLoanpay.Location = New System.Drawing.Point(268, 393)
        Me.TxtLoanpay.Name = "TxtLoanpay"
        Me.TxtLoanpay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLoanpay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLoanpay.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLoanpay.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoanpay.Properties.EditFormat.FormatString = "n2"
        Me.TxtLoanpay.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLoanpay.Properties.Mask.EditMask = "n2"
        Me.TxtLoanpay.Size = New System.Drawing.Size(112, 20)
        Me.TxtLoanpay.TabIndex = 596
        Me.TxtLoanpay.Visible = False
        '
        'TxtTaxcalctype
        '
        Me.TxtTaxcalctype.Location = New System.Drawing.Point(506, 138)
        Me.TxtTaxcalctype.MaxLength = 30
        Me.TxtTaxcalctype.Name = "TxtTaxcalctype"
        Me.TxtTaxcalctype.Size = New System.Drawing.Size(171, 20)
        Me.TxtTaxcalctype.TabIndex = 595
        Me.TxtTaxcalctype.Visible = False
        '
        'TxtTaxcalc
        '
        Me.TxtTaxcalc.Location = New System.Drawing.Point(149, 393)
        Me.TxtTaxcalc.Name = "TxtTaxcalc"
        Me.TxtTaxcalc.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxcalc.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxcalc.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxcalc.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxcalc.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxcalc.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxcalc.Properties.Mask.EditMask = "n2"
        Me.TxtTaxcalc.Size = New System.Drawing.Size(103, 20)
        Me.TxtTaxcalc.TabIndex = 594
        Me.TxtTaxcalc.Visible = False
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(767, 6)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(221, 21)
        Me.ComboCardtype.TabIndex = 2
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(695, 6)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 578
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_billtax
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_billtax"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกใบกำกับภาษี"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalamount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalreduce.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtReduceclose.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpPaytype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotaltax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtInterrespay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLoanpay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTaxcalc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
