Partial Class Frm_reploancard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reploancard))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboPaytype1 = New System.Windows.Forms.ComboBox()
        Me.LbPaytype1 = New System.Windows.Forms.Label()
        Me.ComboCardstatus1 = New System.Windows.Forms.ComboBox()
        Me.LbEnd1 = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.LbBegin1 = New System.Windows.Forms.Label()
        Me.TxtDayend1 = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCodeend1 = New System.Windows.Forms.TextBox()
        Me.TxtDaybegin1 = New DevExpress.XtraEditors.DateEdit()
        Me.LbCardstatus1 = New System.Windows.Forms.Label()
        Me.BtnSeekend1 = New System.Windows.Forms.Button()
        Me.LbDateend1 = New System.Windows.Forms.Label()
        Me.BtnSeekbegin1 = New System.Windows.Forms.Button()
        Me.TxtCodebegin1 = New System.Windows.Forms.TextBox()
        Me.LbDatebegin1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboPaytype2 = New System.Windows.Forms.ComboBox()
        Me.LbPaytype2 = New System.Windows.Forms.Label()
        Me.ComboCardstatus2 = New System.Windows.Forms.ComboBox()
        Me.LbEnd2 = New System.Windows.Forms.Label()
        Me.LbBegin2 = New System.Windows.Forms.Label()
        Me.TxtDayend2 = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCodeend2 = New System.Windows.Forms.TextBox()
        Me.TxtDaybegin2 = New DevExpress.XtraEditors.DateEdit()
        Me.LbCardstatus2 = New System.Windows.Forms.Label()
        Me.BtnSeekend2 = New System.Windows.Forms.Button()
        Me.LbDateend2 = New System.Windows.Forms.Label()
        Me.BtnSeekbegin2 = New System.Windows.Forms.Button()
        Me.TxtCodebegin2 = New System.Windows.Forms.TextBox()
        Me.LbDatebegin2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.LbYear = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.TextBox()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.TxtDayend1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.TabIndex = 389
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboPaytype1)
        Me.TabPage1.Controls.Add(Me.LbPaytype1)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus1)
        Me.TabPage1.Controls.Add(Me.LbEnd1)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbBegin1)
        Me.TabPage1.Controls.Add(Me.TxtDayend1)
        Me.TabPage1.Controls.Add(Me.TxtCodeend1)
        Me.TabPage1.Controls.Add(Me.TxtDaybegin1)
        Me.TabPage1.Controls.Add(Me.LbCardstatus1)
        Me.TabPage1.Controls.Add(Me.BtnSeekend1)
        Me.TabPage1.Controls.Add(Me.LbDateend1)
        Me.TabPage1.Controls.Add(Me.BtnSeekbegin1)
        Me.TabPage1.Controls.Add(Me.TxtCodebegin1)
        Me.TabPage1.Controls.Add(Me.LbDatebegin1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานสรุป"
        '
        'ComboPaytype1
        '
        Me.ComboPaytype1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype1.FormattingEnabled = True
        Me.ComboPaytype1.Items.AddRange(New Object() {"1 = มาชำระเอง", "2 = เก็บที่บ้าน", "3 = เก็บที่ทำงาน", "4 = เก็บผู้ค้ำ", "5 = ผ่านธนาคาร", "6 = อื่น ๆ"})
        Me.ComboPaytype1.Location = New System.Drawing.Point(663, 163)
        Me.ComboPaytype1.Name = "ComboPaytype1"
        Me.ComboPaytype1.Size = New System.Drawing.Size(144, 21)
        Me.ComboPaytype1.TabIndex = 560
        '
        'LbPaytype1
        '
        Me.LbPaytype1.AutoSize = True
        Me.LbPaytype1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype1.Location = New System.Drawing.Point(559, 166)
        Me.LbPaytype1.Name = "LbPaytype1"
        Me.LbPaytype1.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype1.TabIndex = 559
        Me.LbPaytype1.Text = "ชนิดการชำระ"
        '
        'ComboCardstatus1
        '
        Me.ComboCardstatus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus1.FormattingEnabled = True
        Me.ComboCardstatus1.Items.AddRange(New Object() {"All", "1 = กำลังผ่อน", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเดินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่นๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus1.Location = New System.Drawing.Point(663, 136)
        Me.ComboCardstatus1.Name = "ComboCardstatus1"
        Me.ComboCardstatus1.Size = New System.Drawing.Size(144, 21)
        Me.ComboCardstatus1.TabIndex = 558
        '
        'LbEnd1
        '
        Me.LbEnd1.AutoSize = True
        Me.LbEnd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd1.Location = New System.Drawing.Point(559, 113)
        Me.LbEnd1.Name = "LbEnd1"
        Me.LbEnd1.Size = New System.Drawing.Size(43, 13)
        Me.LbEnd1.TabIndex = 534
        Me.LbEnd1.Text = "ถึงเลขที่"
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 387
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(24, 148)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(262, 17)
        Me.RadioButton6.TabIndex = 42
        Me.RadioButton6.Text = "รายงานสรุปการ์ดสินเชื่อลูกหนี้เงินกู้ตามเลขที่สัญญา"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(24, 125)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(272, 17)
        Me.RadioButton5.TabIndex = 41
        Me.RadioButton5.Text = "รายงานสรุปการ์ดสินเชื่อลูกหนี้เงินกู้ตามชนิดการชำระ"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(24, 102)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(300, 17)
        Me.RadioButton4.TabIndex = 40
        Me.RadioButton4.Text = "รายงานสรุปการรับเงินจากการ์ดสินเชื่อลูกหนี้เงินกู้ประจำวัน"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(24, 77)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(287, 17)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.Text = "รายงานสรุปจำนวนเงินคงค้างของการ์ดสินเชื่อลูกหนี้เงินกู้"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(24, 52)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(265, 17)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "รายงานสรุปการ์ดสินเชื่อลูกหนี้เงินกู้ตามสถานะการ์ด"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(24, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(271, 17)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปการ์ดสินเชื่อลูกหนี้เงินกู้ตามวันที่ทำสัญญา"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'LbBegin1
        '
        Me.LbBegin1.AutoSize = True
        Me.LbBegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin1.Location = New System.Drawing.Point(559, 139)
        Me.LbBegin1.Name = "LbBegin1"
        Me.LbBegin1.Size = New System.Drawing.Size(58, 13)
        Me.LbBegin1.TabIndex = 533
        Me.LbBegin1.Text = "ตั้งแต่เลขที่"
        '
        'TxtDayend1
        '
        Me.TxtDayend1.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayend1.Location = New System.Drawing.Point(663, 58)
        Me.TxtDayend1.Name = "TxtDayend1"
        Me.TxtDayend1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayend1.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayend1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayend1.Size = New System.Drawing.Size(144, 20)
        Me.TxtDayend1.TabIndex = 1
        '
        'TxtCodeend1
        '
        Me.TxtCodeend1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend1.Location = New System.Drawing.Point(663, 110)
        Me.TxtCodeend1.MaxLength = 20
        Me.TxtCodeend1.Name = "TxtCodeend1"
        Me.TxtCodeend1.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend1.TabIndex = 531
        '
        'TxtDaybegin1
        '
        Me.TxtDaybegin1.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaybegin1.Location = New System.Drawing.Point(663, 32)
        Me.TxtDaybegin1.Name = "TxtDaybegin1"
        Me.TxtDaybegin1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaybegin1.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaybegin1.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaybegin1.Size = New System.Drawing.Size(144, 20)
        Me.TxtDaybegin1.TabIndex = 0
        '
        'LbCardstatus1
        '
        Me.LbCardstatus1.AutoSize = True
        Me.LbCardstatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus1.Location = New System.Drawing.Point(559, 87)
        Me.LbCardstatus1.Name = "LbCardstatus1"
        Me.LbCardstatus1.Size = New System.Drawing.Size(63, 13)
        Me.LbCardstatus1.TabIndex = 519
        Me.LbCardstatus1.Text = "สถานะการ์ด"
        '
        'BtnSeekend1
        '
        Me.BtnSeekend1.Image = CType(resources.GetObject("BtnSeekend1.Image"), System.Drawing.Image)
        Me.BtnSeekend1.Location = New System.Drawing.Point(813, 108)
        Me.BtnSeekend1.Name = "BtnSeekend1"
        Me.BtnSeekend1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend1.TabIndex = 532
        Me.BtnSeekend1.TabStop = False
        Me.BtnSeekend1.UseVisualStyleBackColor = True
        '
        'LbDateend1
        '
        Me.LbDateend1.AutoSize = True
        Me.LbDateend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDateend1.Location = New System.Drawing.Point(559, 61)
        Me.LbDateend1.Name = "LbDateend1"
        Me.LbDateend1.Size = New System.Drawing.Size(40, 13)
        Me.LbDateend1.TabIndex = 510
        Me.LbDateend1.Text = "ถึงวันที่"
        '
        'BtnSeekbegin1
        '
        Me.BtnSeekbegin1.Image = CType(resources.GetObject("BtnSeekbegin1.Image"), System.Drawing.Image)
        Me.BtnSeekbegin1.Location = New System.Drawing.Point(813, 82)
        Me.BtnSeekbegin1.Name = "BtnSeekbegin1"
        Me.BtnSeekbegin1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin1.TabIndex = 530
        Me.BtnSeekbegin1.TabStop = False
        Me.BtnSeekbegin1.UseVisualStyleBackColor = True
        '
        'TxtCodebegin1
        '
        Me.TxtCodebegin1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin1.Location = New System.Drawing.Point(663, 84)
        Me.TxtCodebegin1.MaxLength = 20
        Me.TxtCodebegin1.Name = "TxtCodebegin1"
        Me.TxtCodebegin1.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin1.TabIndex = 529
        '
        'LbDatebegin1
        '
        Me.LbDatebegin1.AutoSize = True
        Me.LbDatebegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDatebegin1.Location = New System.Drawing.Point(559, 35)
        Me.LbDatebegin1.Name = "LbDatebegin1"
        Me.LbDatebegin1.Size = New System.Drawing.Size(55, 13)
        Me.LbDatebegin1.TabIndex = 384
        Me.LbDatebegin1.Text = "ตั้งแต่วันที่"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.ComboPaytype2)
        Me.TabPage2.Controls.Add(Me.LbPaytype2)
        Me.TabPage2.Controls.Add(Me.ComboCardstatus2)
        Me.TabPage2.Controls.Add(Me.LbEnd2)
        Me.TabPage2.Controls.Add(Me.LbBegin2)
        Me.TabPage2.Controls.Add(Me.TxtDayend2)
        Me.TabPage2.Controls.Add(Me.TxtCodeend2)
        Me.TabPage2.Controls.Add(Me.TxtDaybegin2)
        Me.TabPage2.Controls.Add(Me.LbCardstatus2)
        Me.TabPage2.Controls.Add(Me.BtnSeekend2)
        Me.TabPage2.Controls.Add(Me.LbDateend2)
        Me.TabPage2.Controls.Add(Me.BtnSeekbegin2)
        Me.TabPage2.Controls.Add(Me.TxtCodebegin2)
        Me.TabPage2.Controls.Add(Me.LbDatebegin2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียด"
        '
        'ComboPaytype2
        '
        Me.ComboPaytype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype2.FormattingEnabled = True
        Me.ComboPaytype2.Items.AddRange(New Object() {"1 = มาชำระเอง", "2 = เก็บที่บ้าน", "3 = เก็บที่ทำงาน", "4 = เก็บผู้ค้ำ", "5 = ผ่านธนาคาร", "6 = อื่น ๆ"})
        Me.ComboPaytype2.Location = New System.Drawing.Point(663, 163)
        Me.ComboPaytype2.Name = "ComboPaytype2"
        Me.ComboPaytype2.Size = New System.Drawing.Size(144, 21)
        Me.ComboPaytype2.TabIndex = 574
        '
        'LbPaytype2
        '
        Me.LbPaytype2.AutoSize = True
        Me.LbPaytype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPaytype2.Location = New System.Drawing.Point(559, 166)
        Me.LbPaytype2.Name = "LbPaytype2"
        Me.LbPaytype2.Size = New System.Drawing.Size(70, 13)
        Me.LbPaytype2.TabIndex = 573
        Me.LbPaytype2.Text = "ชนิดการชำระ"
        '
        'ComboCardstatus2
        '
        Me.ComboCardstatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus2.FormattingEnabled = True
        Me.ComboCardstatus2.Items.AddRange(New Object() {"All", "1 = กำลังผ่อน", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเดินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่นๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus2.Location = New System.Drawing.Point(663, 136)
        Me.ComboCardstatus2.Name = "ComboCardstatus2"
        Me.ComboCardstatus2.Size = New System.Drawing.Size(144, 21)
        Me.ComboCardstatus2.TabIndex = 572
        '
        'LbEnd2
        '
        Me.LbEnd2.AutoSize = True
        Me.LbEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd2.Location = New System.Drawing.Point(559, 113)
        Me.LbEnd2.Name = "LbEnd2"
        Me.LbEnd2.Size = New System.Drawing.Size(43, 13)
        Me.LbEnd2.TabIndex = 571
        Me.LbEnd2.Text = "ถึงเลขที่"
        '
        'LbBegin2
        '
        Me.LbBegin2.AutoSize = True
        Me.LbBegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin2.Location = New System.Drawing.Point(559, 139)
        Me.LbBegin2.Name = "LbBegin2"
        Me.LbBegin2.Size = New System.Drawing.Size(58, 13)
        Me.LbBegin2.TabIndex = 570
        Me.LbBegin2.Text = "ตั้งแต่เลขที่"
        '
        'TxtDayend2
        '
        Me.TxtDayend2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayend2.Location = New System.Drawing.Point(663, 58)
        Me.TxtDayend2.Name = "TxtDayend2"
        Me.TxtDayend2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayend2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayend2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayend2.Size = New System.Drawing.Size(144, 20)
        Me.TxtDayend2.TabIndex = 562
        '
        'TxtCodeend2
        '
        Me.TxtCodeend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend2.Location = New System.Drawing.Point(663, 110)
        Me.TxtCodeend2.MaxLength = 20
        Me.TxtCodeend2.Name = "TxtCodeend2"
        Me.TxtCodeend2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend2.TabIndex = 568
        '
        'TxtDaybegin2
        '
        Me.TxtDaybegin2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaybegin2.Location = New System.Drawing.Point(663, 32)
        Me.TxtDaybegin2.Name = "TxtDaybegin2"
        Me.TxtDaybegin2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaybegin2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaybegin2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaybegin2.Size = New System.Drawing.Size(144, 20)
        Me.TxtDaybegin2.TabIndex = 561
        '
        'LbCardstatus2
        '
        Me.LbCardstatus2.AutoSize = True
        Me.LbCardstatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus2.Location = New System.Drawing.Point(559, 87)
        Me.LbCardstatus2.Name = "LbCardstatus2"
        Me.LbCardstatus2.Size = New System.Drawing.Size(63, 13)
        Me.LbCardstatus2.TabIndex = 565
        Me.LbCardstatus2.Text = "สถานะการ์ด"
        '
        'BtnSeekend2
        '
        Me.BtnSeekend2.Image = CType(resources.GetObject("BtnSeekend2.Image"), System.Drawing.Image)
        Me.BtnSeekend2.Location = New System.Drawing.Point(813, 110)
        Me.BtnSeekend2.Name = "BtnSeekend2"
        Me.BtnSeekend2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend2.TabIndex = 569
        Me.BtnSeekend2.TabStop = False
        Me.BtnSeekend2.UseVisualStyleBackColor = True
        '
        'LbDateend2
        '
        Me.LbDateend2.AutoSize = True
        Me.LbDateend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDateend2.Location = New System.Drawing.Point(559, 61)
        Me.LbDateend2.Name = "LbDateend2"
        Me.LbDateend2.Size = New System.Drawing.Size(40, 13)
        Me.LbDateend2.TabIndex = 564
        Me.LbDateend2.Text = "ถึงวันที่"
        '
        'BtnSeekbegin2
        '
        Me.BtnSeekbegin2.Image = CType(resources.GetObject("BtnSeekbegin2.Image"), System.Drawing.Image)
        Me.BtnSeekbegin2.Location = New System.Drawing.Point(813, 84)
        Me.BtnSeekbegin2.Name = "BtnSeekbegin2"
        Me.BtnSeekbegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin2.TabIndex = 567
        Me.BtnSeekbegin2.TabStop = False
        Me.BtnSeekbegin2.UseVisualStyleBackColor = True
        '
        'TxtCodebegin2
        '
        Me.TxtCodebegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin2.Location = New System.Drawing.Point(663, 84)
        Me.TxtCodebegin2.MaxLength = 20
        Me.TxtCodebegin2.Name = "TxtCodebegin2"
        Me.TxtCodebegin2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin2.TabIndex = 566
        '
        'LbDatebegin2
        '
        Me.LbDatebegin2.AutoSize = True
        Me.LbDatebegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDatebegin2.Location = New System.Drawing.Point(559, 35)
        Me.LbDatebegin2.Name = "LbDatebegin2"
        Me.LbDatebegin2.Size = New System.Drawing.Size(55, 13)
        Me.LbDatebegin2.TabIndex = 563
        Me.LbDatebegin2.Text = "ตั้งแต่วันที่"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.GroupBox1.Controls.Add(Me.RadioButton8)
        Me.GroupBox1.Controls.Add(Me.RadioButton7)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox1.TabIndex = 388
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(24, 123)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(297, 17)
        Me.RadioButton11.TabIndex = 42
        Me.RadioButton11.Text = "รายงานรายละเอียดการ์ดสินเชื่อลูกหนี้เงินกู้ตามเลขที่สัญญา"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(24, 100)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(307, 17)
        Me.RadioButton10.TabIndex = 41
        Me.RadioButton10.Text = "รายงานรายละเอียดการ์ดสินเชื่อลูกหนี้เงินกู้ตามชนิดการชำระ"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(24, 77)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(322, 17)
        Me.RadioButton9.TabIndex = 39
        Me.RadioButton9.Text = "รายงานรายละเอียดจำนวนเงินคงค้างของการ์ดสินเชื่อลูกหนี้เงินกู้"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(24, 52)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(300, 17)
        Me.RadioButton8.TabIndex = 38
        Me.RadioButton8.Text = "รายงานรายละเอียดการ์ดสินเชื่อลูกหนี้เงินกู้ตามสถานะการ์ด"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Location = New System.Drawing.Point(24, 27)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(306, 17)
        Me.RadioButton7.TabIndex = 37
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "รายงานรายละเอียดการ์ดสินเชื่อลูกหนี้เงินกู้ตามวันที่ทำสัญญา"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.LbYear)
        Me.TabPage3.Controls.Add(Me.TxtYear)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิเคราะห์"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 575
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(24, 52)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(356, 17)
        Me.RadioButton13.TabIndex = 38
        Me.RadioButton13.Text = "รายงานเชิงวิเคราะห์สรุปจำนวนการ์ดสินเชื่อลูกหนี้เงินกู้ตามสถานะการ์ด"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(24, 27)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(332, 17)
        Me.RadioButton12.TabIndex = 37
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "รายงานเชิงวิเคราะห์การรับเงินจากการ์ดสินเชื่อลูกหนี้เงินกู้ประจำปี"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(559, 31)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(43, 13)
        Me.LbYear.TabIndex = 384
        Me.LbYear.Text = "ประจำปี"
        '
        'TxtYear
        '
        Me.TxtYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtYear.Location = New System.Drawing.Point(663, 28)
        Me.TxtYear.MaxLength = 50
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(144, 20)
        Me.TxtYear.TabIndex = 1
        '
        'Frm_reploancard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reploancard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานการ์ดสินเชื่อลูกหนี้เงินกู้"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.TxtDayend1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin1.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
