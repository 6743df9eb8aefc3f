Partial Class Frm_repbilltax
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repbilltax))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComboPaytype = New System.Windows.Forms.ComboBox()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.Txtdayend = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCode1 = New System.Windows.Forms.TextBox()
        Me.LbEndday = New System.Windows.Forms.Label()
        Me.LbBeginday = New System.Windows.Forms.Label()
        Me.BtnSeek1 = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboCardtype = New System.Windows.Forms.ComboBox()
        Me.LbCardtype = New System.Windows.Forms.Label()
        Me.LbTaxtype = New System.Windows.Forms.Label()
        Me.LbPaytype = New System.Windows.Forms.Label()
        Me.LbDoc = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboCardtype2 = New System.Windows.Forms.ComboBox()
        Me.LbCardtype2 = New System.Windows.Forms.Label()
        Me.LbTaxtype2 = New System.Windows.Forms.Label()
        Me.Lbpaytype2 = New System.Windows.Forms.Label()
        Me.ComboPaytype2 = New System.Windows.Forms.ComboBox()
        Me.ComboTaxtype2 = New System.Windows.Forms.ComboBox()
        Me.LbDoc2 = New System.Windows.Forms.Label()
        Me.Txtdaybegin2 = New DevExpress.XtraEditors.DateEdit()
        Me.BtnSeek12 = New System.Windows.Forms.Button()
        Me.Txtdayend2 = New DevExpress.XtraEditors.DateEdit()
        Me.LbBeginday2 = New System.Windows.Forms.Label()
        Me.TxtCode12 = New System.Windows.Forms.TextBox()
        Me.LbEndday2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComboCardtype3 = New System.Windows.Forms.ComboBox()
        Me.LbCardtype3 = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.TextBox()
        Me.LbYear = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Txtdaybegin2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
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
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'ComboPaytype
        '
        Me.ComboPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype.FormattingEnabled = True
        Me.ComboPaytype.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.ComboPaytype.Location = New System.Drawing.Point(663, 81)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(180, 21)
        Me.ComboPaytype.TabIndex = 506
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(663, 81)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxtype.TabIndex = 505
        '
        'Txtdaybegin
        '
        Me.Txtdaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin.Location = New System.Drawing.Point(663, 29)
        Me.Txtdaybegin.Name = "Txtdaybegin"
        Me.Txtdaybegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdaybegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdaybegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdaybegin.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin.TabIndex = 0
        '
        'Txtdayend
        '
        Me.Txtdayend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdayend.Location = New System.Drawing.Point(663, 55)
        Me.Txtdayend.Name = "Txtdayend"
        Me.Txtdayend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdayend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdayend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdayend.Size = New System.Drawing.Size(180, 20)
        Me.Txtdayend.TabIndex = 1
        '
        'TxtCode1
        '
        Me.TxtCode1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode1.Location = New System.Drawing.Point(663, 81)
        Me.TxtCode1.MaxLength = 20
        Me.TxtCode1.Name = "TxtCode1"
        Me.TxtCode1.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode1.TabIndex = 4
        '
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday.Location = New System.Drawing.Point(559, 58)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday.TabIndex = 351
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday.Location = New System.Drawing.Point(559, 32)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday.TabIndex = 350
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'BtnSeek1
        '
        Me.BtnSeek1.Image = CType(resources.GetObject("BtnSeek1.Image"), System.Drawing.Image)
        Me.BtnSeek1.Location = New System.Drawing.Point(849, 80)
        Me.BtnSeek1.Name = "BtnSeek1"
        Me.BtnSeek1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek1.TabIndex = 142
        Me.BtnSeek1.TabStop = False
        Me.BtnSeek1.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton8)
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 384
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 185)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(195, 17)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.Text = "รายงานยกเลิกใบกำกับภาษีประจำวัน"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(286, 17)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "รายงานสรุปใบกำกับภาษีตามเลขสัญญาและชนิดการชำระ"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(221, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "รายงานสรุปใบกำกับภาษีตามชนิดการชำระ"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(204, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "รายงานสรุปใบกำกับภาษีตามเลขสัญญา"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(202, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "รายงานใบกำกับภาษีตามชนิดการชำระ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(185, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานใบกำกับภาษีตามเลขสัญญา"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(160, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานภาษีขายตามชนิดภาษี"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(142, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานภาษีขายประจำวัน"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 385
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.LbPaytype)
        Me.TabPage1.Controls.Add(Me.ComboPaytype)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbDoc)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.Controls.Add(Me.BtnSeek1)
        Me.TabPage1.Controls.Add(Me.Txtdayend)
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.TxtCode1)
        Me.TabPage1.Controls.Add(Me.LbEndday)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานใบกำกับภาษี"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 108)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype.TabIndex = 580
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(559, 111)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 581
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(559, 84)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 508
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'LbPaytype
        '
        Me.LbPaytype.AutoSize = True
        Me.LbPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype.Location = New System.Drawing.Point(559, 85)
        Me.LbPaytype.Name = "LbPaytype"
        Me.LbPaytype.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype.TabIndex = 507
        Me.LbPaytype.Text = "ชนิดการชำระ"
        '
        'LbDoc
        '
        Me.LbDoc.AutoSize = True
        Me.LbDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDoc.Location = New System.Drawing.Point(559, 85)
        Me.LbDoc.Name = "LbDoc"
        Me.LbDoc.Size = New System.Drawing.Size(60, 13)
        Me.LbDoc.TabIndex = 504
        Me.LbDoc.Text = "เลขที่สัญญา"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.ComboCardtype2)
        Me.TabPage2.Controls.Add(Me.LbCardtype2)
        Me.TabPage2.Controls.Add(Me.LbTaxtype2)
        Me.TabPage2.Controls.Add(Me.Lbpaytype2)
        Me.TabPage2.Controls.Add(Me.ComboPaytype2)
        Me.TabPage2.Controls.Add(Me.ComboTaxtype2)
        Me.TabPage2.Controls.Add(Me.LbDoc2)
        Me.TabPage2.Controls.Add(Me.Txtdaybegin2)
        Me.TabPage2.Controls.Add(Me.BtnSeek12)
        Me.TabPage2.Controls.Add(Me.Txtdayend2)
        Me.TabPage2.Controls.Add(Me.LbBeginday2)
        Me.TabPage2.Controls.Add(Me.TxtCode12)
        Me.TabPage2.Controls.Add(Me.LbEndday2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียดใบกำกับภาษี"
        '
        'ComboCardtype2
        '
        Me.ComboCardtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype2.FormattingEnabled = True
        Me.ComboCardtype2.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype2.Location = New System.Drawing.Point(663, 108)
        Me.ComboCardtype2.Name = "ComboCardtype2"
        Me.ComboCardtype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype2.TabIndex = 590
        '
        'LbCardtype2
        '
        Me.LbCardtype2.AutoSize = True
        Me.LbCardtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype2.Location = New System.Drawing.Point(559, 111)
        Me.LbCardtype2.Name = "LbCardtype2"
        Me.LbCardtype2.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype2.TabIndex = 591
        Me.LbCardtype2.Text = "ชนิดการ์ด"
        '
        'LbTaxtype2
        '
        Me.LbTaxtype2.AutoSize = True
        Me.LbTaxtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype2.Location = New System.Drawing.Point(559, 84)
        Me.LbTaxtype2.Name = "LbTaxtype2"
        Me.LbTaxtype2.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype2.TabIndex = 519
        Me.LbTaxtype2.Text = "ชนิดภาษี"
        '
        'Lbpaytype2
        '
        Me.Lbpaytype2.AutoSize = True
        Me.Lbpaytype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lbpaytype2.Location = New System.Drawing.Point(559, 85)
        Me.Lbpaytype2.Name = "Lbpaytype2"
        Me.Lbpaytype2.Size = New System.Drawing.Size(70, 13)
        Me.Lbpaytype2.TabIndex = 518
        Me.Lbpaytype2.Text = "ชนิดการชำระ"
        '
        'ComboPaytype2
        '
        Me.ComboPaytype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype2.FormattingEnabled = True
        Me.ComboPaytype2.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.ComboPaytype2.Location = New System.Drawing.Point(663, 81)
        Me.ComboPaytype2.Name = "ComboPaytype2"
        Me.ComboPaytype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboPaytype2.TabIndex = 517
        '
        'ComboTaxtype2
        '
        Me.ComboTaxtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype2.FormattingEnabled = True
        Me.ComboTaxtype2.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน"})
        Me.ComboTaxtype2.Location = New System.Drawing.Point(663, 81)
        Me.ComboTaxtype2.Name = "ComboTaxtype2"
        Me.ComboTaxtype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxtype2.TabIndex = 516
        '
        'LbDoc2
        '
        Me.LbDoc2.AutoSize = True
        Me.LbDoc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDoc2.Location = New System.Drawing.Point(559, 85)
        Me.LbDoc2.Name = "LbDoc2"
        Me.LbDoc2.Size = New System.Drawing.Size(60, 13)
        Me.LbDoc2.TabIndex = 515
        Me.LbDoc2.Text = "เลขที่สัญญา"
        '
        'Txtdaybegin2
        '
        Me.Txtdaybegin2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin2.Location = New System.Drawing.Point(663, 29)
        Me.Txtdaybegin2.Name = "Txtdaybegin2"
        Me.Txtdaybegin2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdaybegin2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdaybegin2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdaybegin2.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin2.TabIndex = 509
        '
        'BtnSeek12
        '
        Me.BtnSeek12.Image = CType(resources.GetObject("BtnSeek12.Image"), System.Drawing.Image)
        Me.BtnSeek12.Location = New System.Drawing.Point(849, 80)
        Me.BtnSeek12.Name = "BtnSeek12"
        Me.BtnSeek12.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek12.TabIndex = 512
        Me.BtnSeek12.TabStop = False
        Me.BtnSeek12.UseVisualStyleBackColor = True
        '
        'Txtdayend2
        '
        Me.Txtdayend2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdayend2.Location = New System.Drawing.Point(663, 55)
        Me.Txtdayend2.Name = "Txtdayend2"
        Me.Txtdayend2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdayend2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdayend2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdayend2.Size = New System.Drawing.Size(180, 20)
        Me.Txtdayend2.TabIndex = 510
        '
        'LbBeginday2
        '
        Me.LbBeginday2.AutoSize = True
        Me.LbBeginday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday2.Location = New System.Drawing.Point(559, 32)
        Me.LbBeginday2.Name = "LbBeginday2"
        Me.LbBeginday2.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday2.TabIndex = 513
        Me.LbBeginday2.Text = "ตั้งแต่วันที่"
        '
        'TxtCode12
        '
        Me.TxtCode12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode12.Location = New System.Drawing.Point(663, 81)
        Me.TxtCode12.MaxLength = 20
        Me.TxtCode12.Name = "TxtCode12"
        Me.TxtCode12.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode12.TabIndex = 511
        '
        'LbEndday2
        '
        Me.LbEndday2.AutoSize = True
        Me.LbEndday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday2.Location = New System.Drawing.Point(559, 58)
        Me.LbEndday2.Name = "LbEndday2"
        Me.LbEndday2.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday2.TabIndex = 514
        Me.LbEndday2.Text = "ถึงวันที่"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton12)
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox1.TabIndex = 385
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(249, 17)
        Me.RadioButton12.TabIndex = 8
        Me.RadioButton12.Text = "รายงานรายละเอียดยกเลิกใบกำกับภาษีประจำวัน"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(239, 17)
        Me.RadioButton11.TabIndex = 3
        Me.RadioButton11.Text = "รายงานรายละเอียดใบกำกับภาษีตามเลขสัญญา"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(214, 17)
        Me.RadioButton10.TabIndex = 2
        Me.RadioButton10.Text = "รายงานรายละเอียดภาษีขายตามชนิดภาษี"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(196, 17)
        Me.RadioButton9.TabIndex = 0
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "รายงานรายละเอียดภาษีขายประจำวัน"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.ComboCardtype3)
        Me.TabPage3.Controls.Add(Me.LbCardtype3)
        Me.TabPage3.Controls.Add(Me.TxtYear)
        Me.TabPage3.Controls.Add(Me.LbYear)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิคราะห์ใบกำกับภาษี"
        '
        'ComboCardtype3
        '
        Me.ComboCardtype3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype3.FormattingEnabled = True
        Me.ComboCardtype3.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype3.Location = New System.Drawing.Point(663, 55)
        Me.ComboCardtype3.Name = "ComboCardtype3"
        Me.ComboCardtype3.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype3.TabIndex = 592
        '
        'LbCardtype3
        '
        Me.LbCardtype3.AutoSize = True
        Me.LbCardtype3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype3.Location = New System.Drawing.Point(559, 58)
        Me.LbCardtype3.Name = "LbCardtype3"
        Me.LbCardtype3.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype3.TabIndex = 593
        Me.LbCardtype3.Text = "ชนิดการ์ด"
        '
        'TxtYear
        '
        Me.TxtYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtYear.Location = New System.Drawing.Point(663, 29)
        Me.TxtYear.MaxLength = 4
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(82, 20)
        Me.TxtYear.TabIndex = 388
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(559, 32)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(43, 13)
        Me.LbYear.TabIndex = 389
        Me.LbYear.Text = "ประจำปี"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 385
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(238, 17)
        Me.RadioButton14.TabIndex = 3
        Me.RadioButton14.Text = "รายงานใบกำกับภาษีประจำปีตามชนิดการชำระ"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(135, 17)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "รายงานภาษีขายประจำปี"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'Frm_repbilltax
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repbilltax"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานใบกำกับภาษี"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Txtdaybegin2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
