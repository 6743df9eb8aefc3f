Partial Class Frm_repbill
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repbill))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip()
        Me.LbCodeend = New System.Windows.Forms.Label()
        Me.TxtCodeend = New System.Windows.Forms.TextBox()
        Me.BtnSeekend = New System.Windows.Forms.Button()
        Me.LbCodebegin = New System.Windows.Forms.Label()
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.TxtDayend = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCodebegin = New System.Windows.Forms.TextBox()
        Me.LbDayend = New System.Windows.Forms.Label()
        Me.LbDaybegin = New System.Windows.Forms.Label()
        Me.BtnSeekbegin = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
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
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.ComboCardtype = New System.Windows.Forms.ComboBox()
        Me.LbCardtype = New System.Windows.Forms.Label()
        Me.LbPayby = New System.Windows.Forms.Label()
        Me.LbPaytype = New System.Windows.Forms.Label()
        Me.LbContract = New System.Windows.Forms.Label()
        Me.LbPerson = New System.Windows.Forms.Label()
        Me.LbArtype = New System.Windows.Forms.Label()
        Me.LbTaxtype = New System.Windows.Forms.Label()
        Me.ComboPaytype = New System.Windows.Forms.ComboBox()
        Me.ComboTaxtype = New System.Windows.Forms.ComboBox()
        Me.ComboPayby = New System.Windows.Forms.ComboBox()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboCardtype2 = New System.Windows.Forms.ComboBox()
        Me.LbCardtype2 = New System.Windows.Forms.Label()
        Me.LbPaytype2 = New System.Windows.Forms.Label()
        Me.LbContract2 = New System.Windows.Forms.Label()
        Me.LbPerson2 = New System.Windows.Forms.Label()
        Me.LbArtype2 = New System.Windows.Forms.Label()
        Me.LbTaxtype2 = New System.Windows.Forms.Label()
        Me.ComboPaytype2 = New System.Windows.Forms.ComboBox()
        Me.ComboTaxtype2 = New System.Windows.Forms.ComboBox()
        Me.ComboArtype2 = New System.Windows.Forms.ComboBox()
        Me.TxtDayend2 = New DevExpress.XtraEditors.DateEdit()
        Me.LbCodeend2 = New System.Windows.Forms.Label()
        Me.BtnSeekbegin2 = New System.Windows.Forms.Button()
        Me.LbDaybegin2 = New System.Windows.Forms.Label()
        Me.TxtCodeend2 = New System.Windows.Forms.TextBox()
        Me.LbDayend2 = New System.Windows.Forms.Label()
        Me.TxtCodebegin2 = New System.Windows.Forms.TextBox()
        Me.BtnSeekend2 = New System.Windows.Forms.Button()
        Me.TxtDaybegin2 = New DevExpress.XtraEditors.DateEdit()
        Me.LbCodebegin2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComboCardtype3 = New System.Windows.Forms.ComboBox()
        Me.LbCardtype3 = New System.Windows.Forms.Label()
        Me.LbPayby3 = New System.Windows.Forms.Label()
        Me.LbPaytype3 = New System.Windows.Forms.Label()
        Me.LbTaxtype3 = New System.Windows.Forms.Label()
        Me.ComboTaxtype3 = New System.Windows.Forms.ComboBox()
        Me.ComboPaytype3 = New System.Windows.Forms.ComboBox()
        Me.ComboPayby3 = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.LbYear = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.TextBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.TxtDayend2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'LbCodeend
        '
        Me.LbCodeend.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbCodeend.AutoSize = True
        Me.LbCodeend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodeend.Location = New System.Drawing.Point(559, 113)
        Me.LbCodeend.Name = "LbCodeend"
        Me.LbCodeend.Size = New System.Drawing.Size(43, 13)
        Me.LbCodeend.TabIndex = 510
        Me.LbCodeend.Text = "ถึงเลขที่"
        '
        'TxtCodeend
        '
        Me.TxtCodeend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend.Location = New System.Drawing.Point(663, 109)
        Me.TxtCodeend.MaxLength = 20
        Me.TxtCodeend.Name = "TxtCodeend"
        Me.TxtCodeend.Size = New System.Drawing.Size(180, 20)
        Me.TxtCodeend.TabIndex = 3
        '
        'BtnSeekend
        '
        Me.BtnSeekend.Image = CType(resources.GetObject("BtnSeekend.Image"), System.Drawing.Image)
        Me.BtnSeekend.Location = New System.Drawing.Point(849, 55)
        Me.BtnSeekend.Name = "BtnSeekend"
        Me.BtnSeekend.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend.TabIndex = 509
        Me.BtnSeekend.TabStop = False
        Me.BtnSeekend.UseVisualStyleBackColor = True
        '
        'LbCodebegin
        '
        Me.LbCodebegin.AutoSize = True
        Me.LbCodebegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodebegin.Location = New System.Drawing.Point(559, 85)
        Me.LbCodebegin.Name = "LbCodebegin"
        Me.LbCodebegin.Size = New System.Drawing.Size(58, 13)
        Me.LbCodebegin.TabIndex = 504
        Me.LbCodebegin.Text = "ตั้งแต่เลขที่"
        '
        'Txtdaybegin
        '
        Me.Txtdaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin.Location = New System.Drawing.Point(663, 31)
        Me.Txtdaybegin.Name = "Txtdaybegin"
        Me.Txtdaybegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdaybegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdaybegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdaybegin.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin.TabIndex = 0
        '
        'TxtDayend
        '
        Me.TxtDayend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayend.Location = New System.Drawing.Point(663, 57)
        Me.TxtDayend.Name = "TxtDayend"
        Me.TxtDayend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayend.Size = New System.Drawing.Size(180, 20)
        Me.TxtDayend.TabIndex = 1
        '
        'TxtCodebegin
        '
        Me.TxtCodebegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin.Location = New System.Drawing.Point(663, 83)
        Me.TxtCodebegin.MaxLength = 20
        Me.TxtCodebegin.Name = "TxtCodebegin"
        Me.TxtCodebegin.Size = New System.Drawing.Size(180, 20)
        Me.TxtCodebegin.TabIndex = 2
        '
        'LbDayend
        '
        Me.LbDayend.AutoSize = True
        Me.LbDayend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDayend.Location = New System.Drawing.Point(559, 60)
        Me.LbDayend.Name = "LbDayend"
        Me.LbDayend.Size = New System.Drawing.Size(40, 13)
        Me.LbDayend.TabIndex = 351
        Me.LbDayend.Text = "ถึงวันที่"
        '
        'LbDaybegin
        '
        Me.LbDaybegin.AutoSize = True
        Me.LbDaybegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDaybegin.Location = New System.Drawing.Point(559, 34)
        Me.LbDaybegin.Name = "LbDaybegin"
        Me.LbDaybegin.Size = New System.Drawing.Size(55, 13)
        Me.LbDaybegin.TabIndex = 350
        Me.LbDaybegin.Text = "ตั้งแต่วันที่"
        '
        'BtnSeekbegin
        '
        Me.BtnSeekbegin.Image = CType(resources.GetObject("BtnSeekbegin.Image"), System.Drawing.Image)
        Me.BtnSeekbegin.Location = New System.Drawing.Point(849, 28)
        Me.BtnSeekbegin.Name = "BtnSeekbegin"
        Me.BtnSeekbegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin.TabIndex = 142
        Me.BtnSeekbegin.TabStop = False
        Me.BtnSeekbegin.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton26)
        Me.GroupBox.Controls.Add(Me.RadioButton12)
        Me.GroupBox.Controls.Add(Me.RadioButton11)
        Me.GroupBox.Controls.Add(Me.RadioButton10)
        Me.GroupBox.Controls.Add(Me.RadioButton9)
        Me.GroupBox.Controls.Add(Me.RadioButton8)
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 481)
        Me.GroupBox.TabIndex = 384
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(13, 306)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(137, 17)
        Me.RadioButton26.TabIndex = 13
        Me.RadioButton26.Text = "รายงานภาษีธุรกิจเฉพาะ"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 283)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(184, 17)
        Me.RadioButton12.TabIndex = 12
        Me.RadioButton12.Text = "รายงานสรุปการรับเงินตามผู้บันทึก"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 260)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(226, 17)
        Me.RadioButton11.TabIndex = 11
        Me.RadioButton11.Text = "รายงานสรุปการรับเงินตามประเภทการชำระ"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 237)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(301, 17)
        Me.RadioButton10.TabIndex = 10
        Me.RadioButton10.Text = "รายงานสรุปใบเสร็จรับเงินตามเลขที่สัญญาและชนิดการชำระ"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 214)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(222, 17)
        Me.RadioButton9.TabIndex = 8
        Me.RadioButton9.Text = "รายงานสรุปยกเลิกใบเสร็จรับเงินประจำวัน"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 191)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(229, 17)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.Text = "รายงานสรุปใบเสร็จรับเงินตามชนิดการชำระ"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 168)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(225, 17)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "รายงานสรุปใบเสร็จรับเงินตามเลขที่เอกสาร"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 144)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(219, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "รายงานสรุปใบเสร็จรับเงินตามเลขที่สัญญา"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 120)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(202, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "รายงานสรุปใบเสร็จรับเงินตามผู้บันทึก"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 96)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(230, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "รายงานสรุปใบเสร็จรับเงินตามชนิดการนำส่ง"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 72)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(208, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานสรุปใบเสร็จรับเงินตามชนิดภาษี"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(217, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานสรุปใบเสร็จรับเงินตามเลขที่อ้างอิง"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(190, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปใบเสร็จรับเงินประจำวัน"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 390
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ProgressBar)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.LbPayby)
        Me.TabPage1.Controls.Add(Me.LbPaytype)
        Me.TabPage1.Controls.Add(Me.LbContract)
        Me.TabPage1.Controls.Add(Me.LbPerson)
        Me.TabPage1.Controls.Add(Me.LbArtype)
        Me.TabPage1.Controls.Add(Me.LbTaxtype)
        Me.TabPage1.Controls.Add(Me.ComboPaytype)
        Me.TabPage1.Controls.Add(Me.ComboTaxtype)
        Me.TabPage1.Controls.Add(Me.ComboPayby)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.TxtDayend)
        Me.TabPage1.Controls.Add(Me.LbCodeend)
        Me.TabPage1.Controls.Add(Me.BtnSeekbegin)
        Me.TabPage1.Controls.Add(Me.LbDaybegin)
        Me.TabPage1.Controls.Add(Me.TxtCodeend)
        Me.TabPage1.Controls.Add(Me.LbDayend)
        Me.TabPage1.Controls.Add(Me.TxtCodebegin)
        Me.TabPage1.Controls.Add(Me.BtnSeekend)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.Controls.Add(Me.LbCodebegin)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานสรุป"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(3, 496)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(985, 15)
        Me.ProgressBar.TabIndex = 580
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 135)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype.TabIndex = 578
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(559, 138)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 579
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'LbPayby
        '
        Me.LbPayby.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPayby.AutoSize = True
        Me.LbPayby.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPayby.Location = New System.Drawing.Point(559, 256)
        Me.LbPayby.Name = "LbPayby"
        Me.LbPayby.Size = New System.Drawing.Size(85, 13)
        Me.LbPayby.TabIndex = 568
        Me.LbPayby.Text = "ประเภทการชำระ"
        '
        'LbPaytype
        '
        Me.LbPaytype.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPaytype.AutoSize = True
        Me.LbPaytype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype.Location = New System.Drawing.Point(559, 233)
        Me.LbPaytype.Name = "LbPaytype"
        Me.LbPaytype.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype.TabIndex = 567
        Me.LbPaytype.Text = "ชนิดการชำระ"
        '
        'LbContract
        '
        Me.LbContract.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbContract.AutoSize = True
        Me.LbContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContract.Location = New System.Drawing.Point(559, 211)
        Me.LbContract.Name = "LbContract"
        Me.LbContract.Size = New System.Drawing.Size(60, 13)
        Me.LbContract.TabIndex = 566
        Me.LbContract.Text = "เลขที่สัญญา"
        '
        'LbPerson
        '
        Me.LbPerson.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPerson.AutoSize = True
        Me.LbPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPerson.Location = New System.Drawing.Point(559, 187)
        Me.LbPerson.Name = "LbPerson"
        Me.LbPerson.Size = New System.Drawing.Size(62, 13)
        Me.LbPerson.TabIndex = 565
        Me.LbPerson.Text = "รหัสผู้บันทึก"
        '
        'LbArtype
        '
        Me.LbArtype.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbArtype.AutoSize = True
        Me.LbArtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtype.Location = New System.Drawing.Point(559, 165)
        Me.LbArtype.Name = "LbArtype"
        Me.LbArtype.Size = New System.Drawing.Size(71, 13)
        Me.LbArtype.TabIndex = 564
        Me.LbArtype.Text = "ชนิดการนำส่ง"
        '
        'LbTaxtype
        '
        Me.LbTaxtype.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbTaxtype.AutoSize = True
        Me.LbTaxtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype.Location = New System.Drawing.Point(559, 140)
        Me.LbTaxtype.Name = "LbTaxtype"
        Me.LbTaxtype.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype.TabIndex = 563
        Me.LbTaxtype.Text = "ชนิดภาษี"
        '
        'ComboPaytype
        '
        Me.ComboPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype.FormattingEnabled = True
        Me.ComboPaytype.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.ComboPaytype.Location = New System.Drawing.Point(663, 83)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(180, 21)
        Me.ComboPaytype.TabIndex = 562
        '
        'ComboTaxtype
        '
        Me.ComboTaxtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype.FormattingEnabled = True
        Me.ComboTaxtype.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype.Location = New System.Drawing.Point(663, 83)
        Me.ComboTaxtype.Name = "ComboTaxtype"
        Me.ComboTaxtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxtype.TabIndex = 561
        '
        'ComboPayby
        '
        Me.ComboPayby.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPayby.FormattingEnabled = True
        Me.ComboPayby.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่นๆ"})
        Me.ComboPayby.Location = New System.Drawing.Point(663, 83)
        Me.ComboPayby.Name = "ComboPayby"
        Me.ComboPayby.Size = New System.Drawing.Size(180, 21)
        Me.ComboPayby.TabIndex = 560
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboArtype.Location = New System.Drawing.Point(663, 83)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboArtype.TabIndex = 559
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.ComboCardtype2)
        Me.TabPage2.Controls.Add(Me.LbCardtype2)
        Me.TabPage2.Controls.Add(Me.LbPaytype2)
        Me.TabPage2.Controls.Add(Me.LbContract2)
        Me.TabPage2.Controls.Add(Me.LbPerson2)
        Me.TabPage2.Controls.Add(Me.LbArtype2)
        Me.TabPage2.Controls.Add(Me.LbTaxtype2)
        Me.TabPage2.Controls.Add(Me.ComboPaytype2)
        Me.TabPage2.Controls.Add(Me.ComboTaxtype2)
        Me.TabPage2.Controls.Add(Me.ComboArtype2)
        Me.TabPage2.Controls.Add(Me.TxtDayend2)
        Me.TabPage2.Controls.Add(Me.LbCodeend2)
        Me.TabPage2.Controls.Add(Me.BtnSeekbegin2)
        Me.TabPage2.Controls.Add(Me.LbDaybegin2)
        Me.TabPage2.Controls.Add(Me.TxtCodeend2)
        Me.TabPage2.Controls.Add(Me.LbDayend2)
        Me.TabPage2.Controls.Add(Me.TxtCodebegin2)
        Me.TabPage2.Controls.Add(Me.BtnSeekend2)
        Me.TabPage2.Controls.Add(Me.TxtDaybegin2)
        Me.TabPage2.Controls.Add(Me.LbCodebegin2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียด"
        '
        'ComboCardtype2
        '
        Me.ComboCardtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype2.FormattingEnabled = True
        Me.ComboCardtype2.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype2.Location = New System.Drawing.Point(663, 135)
        Me.ComboCardtype2.Name = "ComboCardtype2"
        Me.ComboCardtype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype2.TabIndex = 588
        '
        'LbCardtype2
        '
        Me.LbCardtype2.AutoSize = True
        Me.LbCardtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype2.Location = New System.Drawing.Point(559, 138)
        Me.LbCardtype2.Name = "LbCardtype2"
        Me.LbCardtype2.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype2.TabIndex = 589
        Me.LbCardtype2.Text = "ชนิดการ์ด"
        '
        'LbPaytype2
        '
        Me.LbPaytype2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPaytype2.AutoSize = True
        Me.LbPaytype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype2.Location = New System.Drawing.Point(559, 233)
        Me.LbPaytype2.Name = "LbPaytype2"
        Me.LbPaytype2.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype2.TabIndex = 587
        Me.LbPaytype2.Text = "ชนิดการชำระ"
        '
        'LbContract2
        '
        Me.LbContract2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbContract2.AutoSize = True
        Me.LbContract2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContract2.Location = New System.Drawing.Point(559, 211)
        Me.LbContract2.Name = "LbContract2"
        Me.LbContract2.Size = New System.Drawing.Size(60, 13)
        Me.LbContract2.TabIndex = 586
        Me.LbContract2.Text = "เลขที่สัญญา"
        '
        'LbPerson2
        '
        Me.LbPerson2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPerson2.AutoSize = True
        Me.LbPerson2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPerson2.Location = New System.Drawing.Point(559, 187)
        Me.LbPerson2.Name = "LbPerson2"
        Me.LbPerson2.Size = New System.Drawing.Size(62, 13)
        Me.LbPerson2.TabIndex = 585
        Me.LbPerson2.Text = "รหัสผู้บันทึก"
        '
        'LbArtype2
        '
        Me.LbArtype2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbArtype2.AutoSize = True
        Me.LbArtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtype2.Location = New System.Drawing.Point(559, 165)
        Me.LbArtype2.Name = "LbArtype2"
        Me.LbArtype2.Size = New System.Drawing.Size(71, 13)
        Me.LbArtype2.TabIndex = 584
        Me.LbArtype2.Text = "ชนิดการนำส่ง"
        '
        'LbTaxtype2
        '
        Me.LbTaxtype2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbTaxtype2.AutoSize = True
        Me.LbTaxtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype2.Location = New System.Drawing.Point(559, 140)
        Me.LbTaxtype2.Name = "LbTaxtype2"
        Me.LbTaxtype2.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype2.TabIndex = 583
        Me.LbTaxtype2.Text = "ชนิดภาษี"
        '
        'ComboPaytype2
        '
        Me.ComboPaytype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype2.FormattingEnabled = True
        Me.ComboPaytype2.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.ComboPaytype2.Location = New System.Drawing.Point(663, 83)
        Me.ComboPaytype2.Name = "ComboPaytype2"
        Me.ComboPaytype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboPaytype2.TabIndex = 582
        '
        'ComboTaxtype2
        '
        Me.ComboTaxtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype2.FormattingEnabled = True
        Me.ComboTaxtype2.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype2.Location = New System.Drawing.Point(663, 83)
        Me.ComboTaxtype2.Name = "ComboTaxtype2"
        Me.ComboTaxtype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxtype2.TabIndex = 581
        '
        'ComboArtype2
        '
        Me.ComboArtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype2.FormattingEnabled = True
        Me.ComboArtype2.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboArtype2.Location = New System.Drawing.Point(663, 83)
        Me.ComboArtype2.Name = "ComboArtype2"
        Me.ComboArtype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboArtype2.TabIndex = 579
        '
        'TxtDayend2
        '
        Me.TxtDayend2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayend2.Location = New System.Drawing.Point(663, 57)
        Me.TxtDayend2.Name = "TxtDayend2"
        Me.TxtDayend2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayend2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayend2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayend2.Size = New System.Drawing.Size(180, 20)
        Me.TxtDayend2.TabIndex = 570
        '
        'LbCodeend2
        '
        Me.LbCodeend2.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbCodeend2.AutoSize = True
        Me.LbCodeend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodeend2.Location = New System.Drawing.Point(559, 113)
        Me.LbCodeend2.Name = "LbCodeend2"
        Me.LbCodeend2.Size = New System.Drawing.Size(43, 13)
        Me.LbCodeend2.TabIndex = 578
        Me.LbCodeend2.Text = "ถึงเลขที่"
        '
        'BtnSeekbegin2
        '
        Me.BtnSeekbegin2.Image = CType(resources.GetObject("BtnSeekbegin2.Image"), System.Drawing.Image)
        Me.BtnSeekbegin2.Location = New System.Drawing.Point(849, 29)
        Me.BtnSeekbegin2.Name = "BtnSeekbegin2"
        Me.BtnSeekbegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin2.TabIndex = 573
        Me.BtnSeekbegin2.TabStop = False
        Me.BtnSeekbegin2.UseVisualStyleBackColor = True
        '
        'LbDaybegin2
        '
        Me.LbDaybegin2.AutoSize = True
        Me.LbDaybegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDaybegin2.Location = New System.Drawing.Point(559, 34)
        Me.LbDaybegin2.Name = "LbDaybegin2"
        Me.LbDaybegin2.Size = New System.Drawing.Size(55, 13)
        Me.LbDaybegin2.TabIndex = 574
        Me.LbDaybegin2.Text = "ตั้งแต่วันที่"
        '
        'TxtCodeend2
        '
        Me.TxtCodeend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend2.Location = New System.Drawing.Point(663, 109)
        Me.TxtCodeend2.MaxLength = 20
        Me.TxtCodeend2.Name = "TxtCodeend2"
        Me.TxtCodeend2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCodeend2.TabIndex = 572
        '
        'LbDayend2
        '
        Me.LbDayend2.AutoSize = True
        Me.LbDayend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDayend2.Location = New System.Drawing.Point(559, 60)
        Me.LbDayend2.Name = "LbDayend2"
        Me.LbDayend2.Size = New System.Drawing.Size(40, 13)
        Me.LbDayend2.TabIndex = 575
        Me.LbDayend2.Text = "ถึงวันที่"
        '
        'TxtCodebegin2
        '
        Me.TxtCodebegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin2.Location = New System.Drawing.Point(663, 83)
        Me.TxtCodebegin2.MaxLength = 20
        Me.TxtCodebegin2.Name = "TxtCodebegin2"
        Me.TxtCodebegin2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCodebegin2.TabIndex = 571
        '
        'BtnSeekend2
        '
        Me.BtnSeekend2.Image = CType(resources.GetObject("BtnSeekend2.Image"), System.Drawing.Image)
        Me.BtnSeekend2.Location = New System.Drawing.Point(849, 55)
        Me.BtnSeekend2.Name = "BtnSeekend2"
        Me.BtnSeekend2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend2.TabIndex = 577
        Me.BtnSeekend2.TabStop = False
        Me.BtnSeekend2.UseVisualStyleBackColor = True
        '
        'TxtDaybegin2
        '
        Me.TxtDaybegin2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaybegin2.Location = New System.Drawing.Point(663, 31)
        Me.TxtDaybegin2.Name = "TxtDaybegin2"
        Me.TxtDaybegin2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaybegin2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaybegin2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaybegin2.Size = New System.Drawing.Size(180, 20)
        Me.TxtDaybegin2.TabIndex = 569
        '
        'LbCodebegin2
        '
        Me.LbCodebegin2.AutoSize = True
        Me.LbCodebegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCodebegin2.Location = New System.Drawing.Point(559, 86)
        Me.LbCodebegin2.Name = "LbCodebegin2"
        Me.LbCodebegin2.Size = New System.Drawing.Size(58, 13)
        Me.LbCodebegin2.TabIndex = 576
        Me.LbCodebegin2.Text = "ตั้งแต่เลขที่"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton21)
        Me.GroupBox1.Controls.Add(Me.RadioButton20)
        Me.GroupBox1.Controls.Add(Me.RadioButton19)
        Me.GroupBox1.Controls.Add(Me.RadioButton18)
        Me.GroupBox1.Controls.Add(Me.RadioButton17)
        Me.GroupBox1.Controls.Add(Me.RadioButton16)
        Me.GroupBox1.Controls.Add(Me.RadioButton15)
        Me.GroupBox1.Controls.Add(Me.RadioButton14)
        Me.GroupBox1.Controls.Add(Me.RadioButton13)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox1.TabIndex = 385
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(12, 214)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(257, 17)
        Me.RadioButton21.TabIndex = 8
        Me.RadioButton21.Text = "รายงานรายละเอียดยกเลิกใบเสร็จรับเงินประจำวัน"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(12, 191)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(264, 17)
        Me.RadioButton20.TabIndex = 7
        Me.RadioButton20.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามชนิดการชำระ"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(12, 168)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(260, 17)
        Me.RadioButton19.TabIndex = 6
        Me.RadioButton19.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามเลขที่เอกสาร"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(12, 144)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(254, 17)
        Me.RadioButton18.TabIndex = 5
        Me.RadioButton18.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามเลขที่สัญญา"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(12, 120)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(237, 17)
        Me.RadioButton17.TabIndex = 4
        Me.RadioButton17.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามผู้บันทึก"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 96)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(265, 17)
        Me.RadioButton16.TabIndex = 3
        Me.RadioButton16.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามชนิดการนำส่ง"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(12, 72)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(243, 17)
        Me.RadioButton15.TabIndex = 2
        Me.RadioButton15.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามชนิดภาษี"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 48)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(252, 17)
        Me.RadioButton14.TabIndex = 1
        Me.RadioButton14.Text = "รายงานรายละเอียดใบเสร็จรับเงินตามเลขที่อ้างอิง"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(225, 17)
        Me.RadioButton13.TabIndex = 0
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "รายงานรายละเอียดใบเสร็จรับเงินประจำวัน"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.ComboCardtype3)
        Me.TabPage3.Controls.Add(Me.LbCardtype3)
        Me.TabPage3.Controls.Add(Me.LbPayby3)
        Me.TabPage3.Controls.Add(Me.LbPaytype3)
        Me.TabPage3.Controls.Add(Me.LbTaxtype3)
        Me.TabPage3.Controls.Add(Me.ComboTaxtype3)
        Me.TabPage3.Controls.Add(Me.ComboPaytype3)
        Me.TabPage3.Controls.Add(Me.ComboPayby3)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.LbYear)
        Me.TabPage3.Controls.Add(Me.TxtYear)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิเคราะห์"
        '
        'ComboCardtype3
        '
        Me.ComboCardtype3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype3.FormattingEnabled = True
        Me.ComboCardtype3.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype3.Location = New System.Drawing.Point(663, 84)
        Me.ComboCardtype3.Name = "ComboCardtype3"
        Me.ComboCardtype3.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype3.TabIndex = 590
        '
        'LbCardtype3
        '
        Me.LbCardtype3.AutoSize = True
        Me.LbCardtype3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype3.Location = New System.Drawing.Point(559, 87)
        Me.LbCardtype3.Name = "LbCardtype3"
        Me.LbCardtype3.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype3.TabIndex = 591
        Me.LbCardtype3.Text = "ชนิดการ์ด"
        '
        'LbPayby3
        '
        Me.LbPayby3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPayby3.AutoSize = True
        Me.LbPayby3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPayby3.Location = New System.Drawing.Point(559, 60)
        Me.LbPayby3.Name = "LbPayby3"
        Me.LbPayby3.Size = New System.Drawing.Size(85, 13)
        Me.LbPayby3.TabIndex = 587
        Me.LbPayby3.Text = "ประเภทการชำระ"
        '
        'LbPaytype3
        '
        Me.LbPaytype3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbPaytype3.AutoSize = True
        Me.LbPaytype3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype3.Location = New System.Drawing.Point(559, 60)
        Me.LbPaytype3.Name = "LbPaytype3"
        Me.LbPaytype3.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype3.TabIndex = 586
        Me.LbPaytype3.Text = "ชนิดการชำระ"
        '
        'LbTaxtype3
        '
        Me.LbTaxtype3.AccessibleRole = System.Windows.Forms.AccessibleRole.Text
        Me.LbTaxtype3.AutoSize = True
        Me.LbTaxtype3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxtype3.Location = New System.Drawing.Point(559, 60)
        Me.LbTaxtype3.Name = "LbTaxtype3"
        Me.LbTaxtype3.Size = New System.Drawing.Size(49, 13)
        Me.LbTaxtype3.TabIndex = 585
        Me.LbTaxtype3.Text = "ชนิดภาษี"
        '
        'ComboTaxtype3
        '
        Me.ComboTaxtype3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxtype3.FormattingEnabled = True
        Me.ComboTaxtype3.Items.AddRange(New Object() {"1 = แยกนอก", "2 = รวมใน", "3 = ไม่คิดภาษี"})
        Me.ComboTaxtype3.Location = New System.Drawing.Point(663, 57)
        Me.ComboTaxtype3.Name = "ComboTaxtype3"
        Me.ComboTaxtype3.Size = New System.Drawing.Size(178, 21)
        Me.ComboTaxtype3.TabIndex = 584
        '
        'ComboPaytype3
        '
        Me.ComboPaytype3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype3.FormattingEnabled = True
        Me.ComboPaytype3.Items.AddRange(New Object() {"01 = ค่างวด", "02 = ค่าปรับ", "03 = ค่าประกัน", "04 = ค่าต่อภาษี", "05 = ค่าทำสัญญา", "06 = ค่าบริการ", "07 = ค่าดาวน์", "08 = ค่ามันจำ", "09 = ค่าปิดบัญชี", "10 = ค่าติดตาม", "11 = ค่าธรรมเนียม", "12 = อื่นๆ"})
        Me.ComboPaytype3.Location = New System.Drawing.Point(663, 57)
        Me.ComboPaytype3.Name = "ComboPaytype3"
        Me.ComboPaytype3.Size = New System.Drawing.Size(178, 21)
        Me.ComboPaytype3.TabIndex = 583
        '
        'ComboPayby3
        '
        Me.ComboPayby3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPayby3.FormattingEnabled = True
        Me.ComboPayby3.Items.AddRange(New Object() {"1 = เงินสด", "2 = บัตรเครดิต", "3 = เช็ค", "4 = เงินโอน", "5 = อื่นๆ"})
        Me.ComboPayby3.Location = New System.Drawing.Point(663, 57)
        Me.ComboPayby3.Name = "ComboPayby3"
        Me.ComboPayby3.Size = New System.Drawing.Size(178, 21)
        Me.ComboPayby3.TabIndex = 563
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton25)
        Me.GroupBox2.Controls.Add(Me.RadioButton24)
        Me.GroupBox2.Controls.Add(Me.RadioButton23)
        Me.GroupBox2.Controls.Add(Me.RadioButton22)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 386
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(12, 96)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(355, 17)
        Me.RadioButton25.TabIndex = 3
        Me.RadioButton25.Text = "รายงานการรับเงินเชิงเวิเคราะห์การรับเงินประจำปีตามประเภทการชำระ"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(12, 72)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton24.TabIndex = 2
        Me.RadioButton24.Text = "รายงานสรุปเชิงวิเคราะห์การรับเงินประจำปีตามชนิดการชำระ"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(12, 48)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(284, 17)
        Me.RadioButton23.TabIndex = 1
        Me.RadioButton23.Text = "รายงานสรุปเชิงวิเคราะห์การรับเงินประจำปีตามชนิดภาษี"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Checked = True
        Me.RadioButton22.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(223, 17)
        Me.RadioButton22.TabIndex = 0
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "รายงานสรุปเชิงวิเคราะห์การรับเงินประจำปี"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(559, 34)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(43, 13)
        Me.LbYear.TabIndex = 384
        Me.LbYear.Text = "ประจำปี"
        '
        'TxtYear
        '
        Me.TxtYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtYear.Location = New System.Drawing.Point(663, 31)
        Me.TxtYear.MaxLength = 50
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(178, 20)
        Me.TxtYear.TabIndex = 1
        '
        'Frm_repbill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repbill"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานใบเสร็จรับเงิน"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.TxtDayend2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
