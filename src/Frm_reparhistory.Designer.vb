Partial Class Frm_reparhistory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reparhistory))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox
        Me.LbStatuscard = New System.Windows.Forms.Label
        Me.LbBeginday = New System.Windows.Forms.Label
        Me.TxtNamebegin1 = New System.Windows.Forms.TextBox
        Me.TxtNameend1 = New System.Windows.Forms.TextBox
        Me.LbIncomebegin1 = New System.Windows.Forms.Label
        Me.LbIncomeend1 = New System.Windows.Forms.Label
        Me.TxtIncomeend1 = New DevExpress.XtraEditors.CalcEdit
        Me.LbArhome1 = New System.Windows.Forms.Label
        Me.ComboLevelend1 = New System.Windows.Forms.ComboBox
        Me.TxtIncomebegin1 = New DevExpress.XtraEditors.CalcEdit
        Me.ComboArhome1 = New System.Windows.Forms.ComboBox
        Me.ComboArmarriestatus1 = New System.Windows.Forms.ComboBox
        Me.ComboMonth1 = New System.Windows.Forms.ComboBox
        Me.ComboLevelbegin1 = New System.Windows.Forms.ComboBox
        Me.LbLevelend1 = New System.Windows.Forms.Label
        Me.LbEnd1 = New System.Windows.Forms.Label
        Me.BtnSeekEnd1 = New System.Windows.Forms.Button
        Me.LbBegin1 = New System.Windows.Forms.Label
        Me.TxtCodeend1 = New System.Windows.Forms.TextBox
        Me.LbLevelbegin1 = New System.Windows.Forms.Label
        Me.TxtCodebegin1 = New System.Windows.Forms.TextBox
        Me.LbMonth1 = New System.Windows.Forms.Label
        Me.LbNameend1 = New System.Windows.Forms.Label
        Me.BtnSeekBegin1 = New System.Windows.Forms.Button
        Me.LbArmarriestatus1 = New System.Windows.Forms.Label
        Me.LbNamebegin1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TxtNamebegin2 = New System.Windows.Forms.TextBox
        Me.TxtNameend2 = New System.Windows.Forms.TextBox
        Me.ComboLevelend2 = New System.Windows.Forms.ComboBox
        Me.ComboMonth2 = New System.Windows.Forms.ComboBox
        Me.ComboLevelbegin2 = New System.Windows.Forms.ComboBox
        Me.LbLevelend2 = New System.Windows.Forms.Label
        Me.LbEnd2 = New System.Windows.Forms.Label
        Me.BtnSeekend2 = New System.Windows.Forms.Button
        Me.LbBegin2 = New System.Windows.Forms.Label
        Me.TxtCodeend2 = New System.Windows.Forms.TextBox
        Me.LbLevelbegin2 = New System.Windows.Forms.Label
        Me.TxtCodebegin2 = New System.Windows.Forms.TextBox
        Me.LbMonth2 = New System.Windows.Forms.Label
        Me.LbNameend2 = New System.Windows.Forms.Label
        Me.BtnSeekbegin2 = New System.Windows.Forms.Button
        Me.LbNamebegin2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtIncomeend1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtIncomebegin1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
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
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox.Controls.Add(Me.RadioButton17)
        Me.GroupBox.Controls.Add(Me.RadioButton16)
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
        Me.GroupBox.TabIndex = 386
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(12, 208)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(212, 17)
        Me.RadioButton17.TabIndex = 45
        Me.RadioButton17.Text = "รายงานสรุปสถานะสินเชื่อของผู้ค้ำประกัน"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 185)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(197, 17)
        Me.RadioButton16.TabIndex = 44
        Me.RadioButton16.Text = "รายงานสรุปสถานะสินเชื่อของผู้เช่าซื้อ"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(269, 17)
        Me.RadioButton7.TabIndex = 43
        Me.RadioButton7.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามรายได้"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(293, 17)
        Me.RadioButton6.TabIndex = 42
        Me.RadioButton6.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามลักษณะที่อยู่"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(284, 17)
        Me.RadioButton5.TabIndex = 41
        Me.RadioButton5.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามสถานภาพ"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(271, 17)
        Me.RadioButton4.TabIndex = 40
        Me.RadioButton4.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามวันเกิด"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(263, 17)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามระดับ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(251, 17)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามชื่อ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(257, 17)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปประวัติผู้เช่าซื้อและผู้ค้ำประกันตามรหัส"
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
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ProgressBar)
        Me.TabPage1.Controls.Add(Me.TxtBeginday)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Controls.Add(Me.LbStatuscard)
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.TxtNamebegin1)
        Me.TabPage1.Controls.Add(Me.TxtNameend1)
        Me.TabPage1.Controls.Add(Me.LbIncomebegin1)
        Me.TabPage1.Controls.Add(Me.LbIncomeend1)
        Me.TabPage1.Controls.Add(Me.TxtIncomeend1)
        Me.TabPage1.Controls.Add(Me.LbArhome1)
        Me.TabPage1.Controls.Add(Me.ComboLevelend1)
        Me.TabPage1.Controls.Add(Me.TxtIncomebegin1)
        Me.TabPage1.Controls.Add(Me.ComboArhome1)
        Me.TabPage1.Controls.Add(Me.ComboArmarriestatus1)
        Me.TabPage1.Controls.Add(Me.ComboMonth1)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.ComboLevelbegin1)
        Me.TabPage1.Controls.Add(Me.LbLevelend1)
        Me.TabPage1.Controls.Add(Me.LbEnd1)
        Me.TabPage1.Controls.Add(Me.BtnSeekEnd1)
        Me.TabPage1.Controls.Add(Me.LbBegin1)
        Me.TabPage1.Controls.Add(Me.TxtCodeend1)
        Me.TabPage1.Controls.Add(Me.LbLevelbegin1)
        Me.TabPage1.Controls.Add(Me.TxtCodebegin1)
        Me.TabPage1.Controls.Add(Me.LbMonth1)
        Me.TabPage1.Controls.Add(Me.LbNameend1)
        Me.TabPage1.Controls.Add(Me.BtnSeekBegin1)
        Me.TabPage1.Controls.Add(Me.LbArmarriestatus1)
        Me.TabPage1.Controls.Add(Me.LbNamebegin1)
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
        Me.ProgressBar.Location = New System.Drawing.Point(6, 493)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(982, 16)
        Me.ProgressBar.TabIndex = 552
        '
        'TxtBeginday
        '
        Me.TxtBeginday.EditValue = New Date(2007, 3, 26, 0, 0, 0, 0)
        Me.TxtBeginday.Location = New System.Drawing.Point(663, 82)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TxtBeginday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtBeginday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.TxtBeginday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.TxtBeginday.Size = New System.Drawing.Size(144, 20)
        Me.TxtBeginday.TabIndex = 551
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.FormattingEnabled = True
        Me.ComboCardstatus.Items.AddRange(New Object() {"ALL", "1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(663, 108)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(144, 21)
        Me.ComboCardstatus.TabIndex = 550
        '
        'LbStatuscard
        '
        Me.LbStatuscard.AutoSize = True
        Me.LbStatuscard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatuscard.Location = New System.Drawing.Point(559, 109)
        Me.LbStatuscard.Name = "LbStatuscard"
        Me.LbStatuscard.Size = New System.Drawing.Size(63, 13)
        Me.LbStatuscard.TabIndex = 549
        Me.LbStatuscard.Text = "สถานะการ์ด"
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday.Location = New System.Drawing.Point(559, 83)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Size = New System.Drawing.Size(40, 13)
        Me.LbBeginday.TabIndex = 547
        Me.LbBeginday.Text = "ณ วันที่"
        '
        'TxtNamebegin1
        '
        Me.TxtNamebegin1.Location = New System.Drawing.Point(663, 30)
        Me.TxtNamebegin1.MaxLength = 100
        Me.TxtNamebegin1.Name = "TxtNamebegin1"
        Me.TxtNamebegin1.Size = New System.Drawing.Size(144, 20)
        Me.TxtNamebegin1.TabIndex = 545
        '
        'TxtNameend1
        '
        Me.TxtNameend1.Location = New System.Drawing.Point(663, 56)
        Me.TxtNameend1.MaxLength = 100
        Me.TxtNameend1.Name = "TxtNameend1"
        Me.TxtNameend1.Size = New System.Drawing.Size(144, 20)
        Me.TxtNameend1.TabIndex = 546
        '
        'LbIncomebegin1
        '
        Me.LbIncomebegin1.AutoSize = True
        Me.LbIncomebegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbIncomebegin1.Location = New System.Drawing.Point(559, 32)
        Me.LbIncomebegin1.Name = "LbIncomebegin1"
        Me.LbIncomebegin1.Size = New System.Drawing.Size(65, 13)
        Me.LbIncomebegin1.TabIndex = 544
        Me.LbIncomebegin1.Text = "รายได้ตั้งแต่"
        '
        'LbIncomeend1
        '
        Me.LbIncomeend1.AutoSize = True
        Me.LbIncomeend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbIncomeend1.Location = New System.Drawing.Point(559, 58)
        Me.LbIncomeend1.Name = "LbIncomeend1"
        Me.LbIncomeend1.Size = New System.Drawing.Size(19, 13)
        Me.LbIncomeend1.TabIndex = 543
        Me.LbIncomeend1.Text = "ถึง"
        '
        'TxtIncomeend1
        '
        Me.TxtIncomeend1.Location = New System.Drawing.Point(663, 56)
        Me.TxtIncomeend1.Name = "TxtIncomeend1"
        Me.TxtIncomeend1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtIncomeend1.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtIncomeend1.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtIncomeend1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomeend1.Properties.EditFormat.FormatString = "n2"
        Me.TxtIncomeend1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomeend1.Properties.NullText = "0.00"
        Me.TxtIncomeend1.Size = New System.Drawing.Size(144, 20)
        Me.TxtIncomeend1.TabIndex = 542
        '
        'LbArhome1
        '
        Me.LbArhome1.AutoSize = True
        Me.LbArhome1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArhome1.Location = New System.Drawing.Point(559, 32)
        Me.LbArhome1.Name = "LbArhome1"
        Me.LbArhome1.Size = New System.Drawing.Size(62, 13)
        Me.LbArhome1.TabIndex = 541
        Me.LbArhome1.Text = "ลักษณะที่อยู่"
        '
        'ComboLevelend1
        '
        Me.ComboLevelend1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLevelend1.FormattingEnabled = True
        Me.ComboLevelend1.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboLevelend1.Location = New System.Drawing.Point(663, 56)
        Me.ComboLevelend1.Name = "ComboLevelend1"
        Me.ComboLevelend1.Size = New System.Drawing.Size(144, 21)
        Me.ComboLevelend1.TabIndex = 540
        '
        'TxtIncomebegin1
        '
        Me.TxtIncomebegin1.Location = New System.Drawing.Point(663, 30)
        Me.TxtIncomebegin1.Name = "TxtIncomebegin1"
        Me.TxtIncomebegin1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtIncomebegin1.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtIncomebegin1.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtIncomebegin1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomebegin1.Properties.EditFormat.FormatString = "n2"
        Me.TxtIncomebegin1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtIncomebegin1.Properties.NullText = "0.00"
        Me.TxtIncomebegin1.Size = New System.Drawing.Size(144, 20)
        Me.TxtIncomebegin1.TabIndex = 537
        '
        'ComboArhome1
        '
        Me.ComboArhome1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArhome1.FormattingEnabled = True
        Me.ComboArhome1.Items.AddRange(New Object() {"1 = บ้านตัวเอง", "2 = เช่า", "3 = อาศัย", "4 = อื่นๆ"})
        Me.ComboArhome1.Location = New System.Drawing.Point(663, 30)
        Me.ComboArhome1.Name = "ComboArhome1"
        Me.ComboArhome1.Size = New System.Drawing.Size(144, 21)
        Me.ComboArhome1.TabIndex = 539
        '
        'ComboArmarriestatus1
        '
        Me.ComboArmarriestatus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArmarriestatus1.FormattingEnabled = True
        Me.ComboArmarriestatus1.Items.AddRange(New Object() {"1 = โสด", "2 = สมรส", "3 = หย่า"})
        Me.ComboArmarriestatus1.Location = New System.Drawing.Point(663, 30)
        Me.ComboArmarriestatus1.Name = "ComboArmarriestatus1"
        Me.ComboArmarriestatus1.Size = New System.Drawing.Size(144, 21)
        Me.ComboArmarriestatus1.TabIndex = 538
        '
        'ComboMonth1
        '
        Me.ComboMonth1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth1.FormattingEnabled = True
        Me.ComboMonth1.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth1.Location = New System.Drawing.Point(663, 30)
        Me.ComboMonth1.Name = "ComboMonth1"
        Me.ComboMonth1.Size = New System.Drawing.Size(144, 21)
        Me.ComboMonth1.TabIndex = 536
        '
        'ComboLevelbegin1
        '
        Me.ComboLevelbegin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLevelbegin1.FormattingEnabled = True
        Me.ComboLevelbegin1.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboLevelbegin1.Location = New System.Drawing.Point(663, 30)
        Me.ComboLevelbegin1.Name = "ComboLevelbegin1"
        Me.ComboLevelbegin1.Size = New System.Drawing.Size(144, 21)
        Me.ComboLevelbegin1.TabIndex = 533
        '
        'LbLevelend1
        '
        Me.LbLevelend1.AutoSize = True
        Me.LbLevelend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLevelend1.Location = New System.Drawing.Point(559, 58)
        Me.LbLevelend1.Name = "LbLevelend1"
        Me.LbLevelend1.Size = New System.Drawing.Size(44, 13)
        Me.LbLevelend1.TabIndex = 534
        Me.LbLevelend1.Text = "ถึงระดับ"
        '
        'LbEnd1
        '
        Me.LbEnd1.AutoSize = True
        Me.LbEnd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd1.Location = New System.Drawing.Point(559, 58)
        Me.LbEnd1.Name = "LbEnd1"
        Me.LbEnd1.Size = New System.Drawing.Size(38, 13)
        Me.LbEnd1.TabIndex = 510
        Me.LbEnd1.Text = "ถึงรหัส"
        '
        'BtnSeekEnd1
        '
        Me.BtnSeekEnd1.Image = CType(resources.GetObject("BtnSeekEnd1.Image"), System.Drawing.Image)
        Me.BtnSeekEnd1.Location = New System.Drawing.Point(813, 57)
        Me.BtnSeekEnd1.Name = "BtnSeekEnd1"
        Me.BtnSeekEnd1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd1.TabIndex = 512
        Me.BtnSeekEnd1.TabStop = False
        Me.BtnSeekEnd1.UseVisualStyleBackColor = True
        '
        'LbBegin1
        '
        Me.LbBegin1.AutoSize = True
        Me.LbBegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin1.Location = New System.Drawing.Point(559, 32)
        Me.LbBegin1.Name = "LbBegin1"
        Me.LbBegin1.Size = New System.Drawing.Size(53, 13)
        Me.LbBegin1.TabIndex = 384
        Me.LbBegin1.Text = "ตั้งแต่รหัส"
        '
        'TxtCodeend1
        '
        Me.TxtCodeend1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend1.Location = New System.Drawing.Point(663, 58)
        Me.TxtCodeend1.MaxLength = 50
        Me.TxtCodeend1.Name = "TxtCodeend1"
        Me.TxtCodeend1.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend1.TabIndex = 511
        '
        'LbLevelbegin1
        '
        Me.LbLevelbegin1.AutoSize = True
        Me.LbLevelbegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLevelbegin1.Location = New System.Drawing.Point(559, 32)
        Me.LbLevelbegin1.Name = "LbLevelbegin1"
        Me.LbLevelbegin1.Size = New System.Drawing.Size(59, 13)
        Me.LbLevelbegin1.TabIndex = 523
        Me.LbLevelbegin1.Text = "ตั้งแต่ระดับ"
        '
        'TxtCodebegin1
        '
        Me.TxtCodebegin1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin1.Location = New System.Drawing.Point(663, 30)
        Me.TxtCodebegin1.MaxLength = 50
        Me.TxtCodebegin1.Name = "TxtCodebegin1"
        Me.TxtCodebegin1.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin1.TabIndex = 1
        '
        'LbMonth1
        '
        Me.LbMonth1.AutoSize = True
        Me.LbMonth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMonth1.Location = New System.Drawing.Point(559, 32)
        Me.LbMonth1.Name = "LbMonth1"
        Me.LbMonth1.Size = New System.Drawing.Size(62, 13)
        Me.LbMonth1.TabIndex = 513
        Me.LbMonth1.Text = "ประจำเดือน"
        Me.LbMonth1.Visible = False
        '
        'LbNameend1
        '
        Me.LbNameend1.AutoSize = True
        Me.LbNameend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbNameend1.Location = New System.Drawing.Point(559, 58)
        Me.LbNameend1.Name = "LbNameend1"
        Me.LbNameend1.Size = New System.Drawing.Size(32, 13)
        Me.LbNameend1.TabIndex = 522
        Me.LbNameend1.Text = "ถึงชื่อ"
        '
        'BtnSeekBegin1
        '
        Me.BtnSeekBegin1.Image = CType(resources.GetObject("BtnSeekBegin1.Image"), System.Drawing.Image)
        Me.BtnSeekBegin1.Location = New System.Drawing.Point(813, 28)
        Me.BtnSeekBegin1.Name = "BtnSeekBegin1"
        Me.BtnSeekBegin1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin1.TabIndex = 142
        Me.BtnSeekBegin1.TabStop = False
        Me.BtnSeekBegin1.UseVisualStyleBackColor = True
        '
        'LbArmarriestatus1
        '
        Me.LbArmarriestatus1.AutoSize = True
        Me.LbArmarriestatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmarriestatus1.Location = New System.Drawing.Point(559, 32)
        Me.LbArmarriestatus1.Name = "LbArmarriestatus1"
        Me.LbArmarriestatus1.Size = New System.Drawing.Size(53, 13)
        Me.LbArmarriestatus1.TabIndex = 515
        Me.LbArmarriestatus1.Text = "สถานภาพ"
        Me.LbArmarriestatus1.Visible = False
        '
        'LbNamebegin1
        '
        Me.LbNamebegin1.AutoSize = True
        Me.LbNamebegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbNamebegin1.Location = New System.Drawing.Point(559, 32)
        Me.LbNamebegin1.Name = "LbNamebegin1"
        Me.LbNamebegin1.Size = New System.Drawing.Size(47, 13)
        Me.LbNamebegin1.TabIndex = 519
        Me.LbNamebegin1.Text = "ตั้งแต่ชื่อ"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.TxtNamebegin2)
        Me.TabPage2.Controls.Add(Me.TxtNameend2)
        Me.TabPage2.Controls.Add(Me.ComboLevelend2)
        Me.TabPage2.Controls.Add(Me.ComboMonth2)
        Me.TabPage2.Controls.Add(Me.ComboLevelbegin2)
        Me.TabPage2.Controls.Add(Me.LbLevelend2)
        Me.TabPage2.Controls.Add(Me.LbEnd2)
        Me.TabPage2.Controls.Add(Me.BtnSeekend2)
        Me.TabPage2.Controls.Add(Me.LbBegin2)
        Me.TabPage2.Controls.Add(Me.TxtCodeend2)
        Me.TabPage2.Controls.Add(Me.LbLevelbegin2)
        Me.TabPage2.Controls.Add(Me.TxtCodebegin2)
        Me.TabPage2.Controls.Add(Me.LbMonth2)
        Me.TabPage2.Controls.Add(Me.LbNameend2)
        Me.TabPage2.Controls.Add(Me.BtnSeekbegin2)
        Me.TabPage2.Controls.Add(Me.LbNamebegin2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียด"
        '
        'TxtNamebegin2
        '
        Me.TxtNamebegin2.Location = New System.Drawing.Point(663, 30)
        Me.TxtNamebegin2.MaxLength = 100
        Me.TxtNamebegin2.Name = "TxtNamebegin2"
        Me.TxtNamebegin2.Size = New System.Drawing.Size(144, 20)
        Me.TxtNamebegin2.TabIndex = 569
        '
        'TxtNameend2
        '
        Me.TxtNameend2.Location = New System.Drawing.Point(663, 56)
        Me.TxtNameend2.MaxLength = 100
        Me.TxtNameend2.Name = "TxtNameend2"
        Me.TxtNameend2.Size = New System.Drawing.Size(144, 20)
        Me.TxtNameend2.TabIndex = 570
        '
        'ComboLevelend2
        '
        Me.ComboLevelend2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLevelend2.FormattingEnabled = True
        Me.ComboLevelend2.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboLevelend2.Location = New System.Drawing.Point(663, 56)
        Me.ComboLevelend2.Name = "ComboLevelend2"
        Me.ComboLevelend2.Size = New System.Drawing.Size(144, 21)
        Me.ComboLevelend2.TabIndex = 564
        '
        'ComboMonth2
        '
        Me.ComboMonth2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth2.FormattingEnabled = True
        Me.ComboMonth2.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth2.Location = New System.Drawing.Point(663, 30)
        Me.ComboMonth2.Name = "ComboMonth2"
        Me.ComboMonth2.Size = New System.Drawing.Size(144, 21)
        Me.ComboMonth2.TabIndex = 560
        '
        'ComboLevelbegin2
        '
        Me.ComboLevelbegin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLevelbegin2.FormattingEnabled = True
        Me.ComboLevelbegin2.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboLevelbegin2.Location = New System.Drawing.Point(663, 30)
        Me.ComboLevelbegin2.Name = "ComboLevelbegin2"
        Me.ComboLevelbegin2.Size = New System.Drawing.Size(144, 21)
        Me.ComboLevelbegin2.TabIndex = 558
        '
        'LbLevelend2
        '
        Me.LbLevelend2.AutoSize = True
        Me.LbLevelend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLevelend2.Location = New System.Drawing.Point(559, 58)
        Me.LbLevelend2.Name = "LbLevelend2"
        Me.LbLevelend2.Size = New System.Drawing.Size(44, 13)
        Me.LbLevelend2.TabIndex = 559
        Me.LbLevelend2.Text = "ถึงระดับ"
        '
        'LbEnd2
        '
        Me.LbEnd2.AutoSize = True
        Me.LbEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd2.Location = New System.Drawing.Point(559, 58)
        Me.LbEnd2.Name = "LbEnd2"
        Me.LbEnd2.Size = New System.Drawing.Size(38, 13)
        Me.LbEnd2.TabIndex = 550
        Me.LbEnd2.Text = "ถึงรหัส"
        '
        'BtnSeekend2
        '
        Me.BtnSeekend2.Image = CType(resources.GetObject("BtnSeekend2.Image"), System.Drawing.Image)
        Me.BtnSeekend2.Location = New System.Drawing.Point(813, 57)
        Me.BtnSeekend2.Name = "BtnSeekend2"
        Me.BtnSeekend2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend2.TabIndex = 552
        Me.BtnSeekend2.TabStop = False
        Me.BtnSeekend2.UseVisualStyleBackColor = True
        '
        'LbBegin2
        '
        Me.LbBegin2.AutoSize = True
        Me.LbBegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin2.Location = New System.Drawing.Point(559, 32)
        Me.LbBegin2.Name = "LbBegin2"
        Me.LbBegin2.Size = New System.Drawing.Size(53, 13)
        Me.LbBegin2.TabIndex = 549
        Me.LbBegin2.Text = "ตั้งแต่รหัส"
        '
        'TxtCodeend2
        '
        Me.TxtCodeend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend2.Location = New System.Drawing.Point(663, 56)
        Me.TxtCodeend2.MaxLength = 50
        Me.TxtCodeend2.Name = "TxtCodeend2"
        Me.TxtCodeend2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend2.TabIndex = 551
        '
        'LbLevelbegin2
        '
        Me.LbLevelbegin2.AutoSize = True
        Me.LbLevelbegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLevelbegin2.Location = New System.Drawing.Point(559, 32)
        Me.LbLevelbegin2.Name = "LbLevelbegin2"
        Me.LbLevelbegin2.Size = New System.Drawing.Size(59, 13)
        Me.LbLevelbegin2.TabIndex = 557
        Me.LbLevelbegin2.Text = "ตั้งแต่ระดับ"
        '
        'TxtCodebegin2
        '
        Me.TxtCodebegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin2.Location = New System.Drawing.Point(663, 30)
        Me.TxtCodebegin2.MaxLength = 50
        Me.TxtCodebegin2.Name = "TxtCodebegin2"
        Me.TxtCodebegin2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin2.TabIndex = 547
        '
        'LbMonth2
        '
        Me.LbMonth2.AutoSize = True
        Me.LbMonth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMonth2.Location = New System.Drawing.Point(559, 32)
        Me.LbMonth2.Name = "LbMonth2"
        Me.LbMonth2.Size = New System.Drawing.Size(62, 13)
        Me.LbMonth2.TabIndex = 553
        Me.LbMonth2.Text = "ประจำเดือน"
        Me.LbMonth2.Visible = False
        '
        'LbNameend2
        '
        Me.LbNameend2.AutoSize = True
        Me.LbNameend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbNameend2.Location = New System.Drawing.Point(559, 58)
        Me.LbNameend2.Name = "LbNameend2"
        Me.LbNameend2.Size = New System.Drawing.Size(32, 13)
        Me.LbNameend2.TabIndex = 556
        Me.LbNameend2.Text = "ถึงชื่อ"
        '
        'BtnSeekbegin2
        '
        Me.BtnSeekbegin2.Image = CType(resources.GetObject("BtnSeekbegin2.Image"), System.Drawing.Image)
        Me.BtnSeekbegin2.Location = New System.Drawing.Point(813, 28)
        Me.BtnSeekbegin2.Name = "BtnSeekbegin2"
        Me.BtnSeekbegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin2.TabIndex = 548
        Me.BtnSeekbegin2.TabStop = False
        Me.BtnSeekbegin2.UseVisualStyleBackColor = True
        '
        'LbNamebegin2
        '
        Me.LbNamebegin2.AutoSize = True
        Me.LbNamebegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbNamebegin2.Location = New System.Drawing.Point(559, 32)
        Me.LbNamebegin2.Name = "LbNamebegin2"
        Me.LbNamebegin2.Size = New System.Drawing.Size(20, 13)
        Me.LbNamebegin2.TabIndex = 555
        Me.LbNamebegin2.Text = "ชื่อ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.GroupBox1.Controls.Add(Me.RadioButton8)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox1.TabIndex = 513
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(306, 17)
        Me.RadioButton11.TabIndex = 40
        Me.RadioButton11.Text = "รายงานรายละเอียดประวัติผู้เช่าซื้อและผู้ค้ำประกันตามวันเกิด"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(298, 17)
        Me.RadioButton10.TabIndex = 39
        Me.RadioButton10.Text = "รายงานรายละเอียดประวัติผู้เช่าซื้อและผู้ค้ำประกันตามระดับ"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(286, 17)
        Me.RadioButton9.TabIndex = 38
        Me.RadioButton9.Text = "รายงานรายละเอียดประวัติผู้เช่าซื้อและผู้ค้ำประกันตามชื่อ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(292, 17)
        Me.RadioButton8.TabIndex = 37
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "รายงานรายละเอียดประวัติผู้เช่าซื้อและผู้ค้ำประกันตามรหัส"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิเคราะห์"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.RadioButton15)
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 514
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(323, 17)
        Me.RadioButton15.TabIndex = 40
        Me.RadioButton15.Text = "รายงานเชิงวิเคราะห์ประวัติผู้เช่าซื้อและผู้ค้ำประกันตามสถานภาพ"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(298, 17)
        Me.RadioButton14.TabIndex = 39
        Me.RadioButton14.Text = "รายงานเชิงวิเคราะห์ประวัติผู้เช่าซื้อและผู้ค้ำประกันตามเพศ"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(332, 17)
        Me.RadioButton13.TabIndex = 38
        Me.RadioButton13.Text = "รายงานเชิงวิเคราะห์ประวัติผู้เช่าซื้อและผู้ค้ำประกันตามลักษณะที่อยู่"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(296, 17)
        Me.RadioButton12.TabIndex = 37
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "รายงานเชิงวิเคราะห์ประวัติผู้เช่าซื้อและผู้ค้ำประกันตามรหัส"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'Frm_reparhistory
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reparhistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานประวัติผู้เช่าซื้อและผู้ค้ำประกัน"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtBeginday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtBeginday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtIncomeend1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtIncomebegin1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
