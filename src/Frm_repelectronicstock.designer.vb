Partial Class Frm_repelectronicstock
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repelectronicstock))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.LbDes = New System.Windows.Forms.Label
        Me.ComboStatus1 = New System.Windows.Forms.ComboBox
        Me.ComboStock1 = New System.Windows.Forms.ComboBox
        Me.LbStatus1 = New System.Windows.Forms.Label
        Me.LbPlace1 = New System.Windows.Forms.Label
        Me.LbPdclass1 = New System.Windows.Forms.Label
        Me.LbPdbrand1 = New System.Windows.Forms.Label
        Me.LbStock1 = New System.Windows.Forms.Label
        Me.LbPdtype1 = New System.Windows.Forms.Label
        Me.LbDes1 = New System.Windows.Forms.Label
        Me.TxtCodeend1 = New System.Windows.Forms.TextBox
        Me.BtnSeekEnd = New System.Windows.Forms.Button
        Me.LbEnd1 = New System.Windows.Forms.Label
        Me.LbBegin1 = New System.Windows.Forms.Label
        Me.TxtCodebegin1 = New System.Windows.Forms.TextBox
        Me.BtnSeekBegin = New System.Windows.Forms.Button
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboCardtype = New System.Windows.Forms.ComboBox
        Me.LbCardtype = New System.Windows.Forms.Label
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LbDes3 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.ComboStock2 = New System.Windows.Forms.ComboBox
        Me.ComboStatus2 = New System.Windows.Forms.ComboBox
        Me.LbEnd2 = New System.Windows.Forms.Label
        Me.BtnSeekend2 = New System.Windows.Forms.Button
        Me.LbBegin2 = New System.Windows.Forms.Label
        Me.TxtCodeend2 = New System.Windows.Forms.TextBox
        Me.LbStatus2 = New System.Windows.Forms.Label
        Me.TxtCodebegin2 = New System.Windows.Forms.TextBox
        Me.LbDes2 = New System.Windows.Forms.Label
        Me.LbPlace2 = New System.Windows.Forms.Label
        Me.BtnSeekbegin2 = New System.Windows.Forms.Button
        Me.LbPdclass2 = New System.Windows.Forms.Label
        Me.LbPdtype2 = New System.Windows.Forms.Label
        Me.LbStock2 = New System.Windows.Forms.Label
        Me.LbPdbrand2 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox
        Me.LbCardstatus = New System.Windows.Forms.Label
        Me.TxtYear = New DevExpress.XtraEditors.CalcEdit
        Me.LbYear = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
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
        'LbDes
        '
        Me.LbDes.AutoSize = True
        Me.LbDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDes.Location = New System.Drawing.Point(663, 165)
        Me.LbDes.Name = "LbDes"
        Me.LbDes.Size = New System.Drawing.Size(63, 13)
        Me.LbDes.TabIndex = 535
        Me.LbDes.Text = "XXXXXXXX"
        Me.LbDes.Visible = False
        '
        'ComboStatus1
        '
        Me.ComboStatus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStatus1.FormattingEnabled = True
        Me.ComboStatus1.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว"})
        Me.ComboStatus1.Location = New System.Drawing.Point(663, 108)
        Me.ComboStatus1.Name = "ComboStatus1"
        Me.ComboStatus1.Size = New System.Drawing.Size(144, 21)
        Me.ComboStatus1.TabIndex = 534
        '
        'ComboStock1
        '
        Me.ComboStock1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStock1.FormattingEnabled = True
        Me.ComboStock1.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboStock1.Location = New System.Drawing.Point(663, 81)
        Me.ComboStock1.Name = "ComboStock1"
        Me.ComboStock1.Size = New System.Drawing.Size(144, 21)
        Me.ComboStock1.TabIndex = 533
        '
        'LbStatus1
        '
        Me.LbStatus1.AutoSize = True
        Me.LbStatus1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus1.Location = New System.Drawing.Point(559, 210)
        Me.LbStatus1.Name = "LbStatus1"
        Me.LbStatus1.Size = New System.Drawing.Size(38, 13)
        Me.LbStatus1.TabIndex = 523
        Me.LbStatus1.Text = "สถานะ"
        '
        'LbPlace1
        '
        Me.LbPlace1.AutoSize = True
        Me.LbPlace1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPlace1.Location = New System.Drawing.Point(559, 187)
        Me.LbPlace1.Name = "LbPlace1"
        Me.LbPlace1.Size = New System.Drawing.Size(59, 13)
        Me.LbPlace1.TabIndex = 522
        Me.LbPlace1.Text = "สถานที่เก็บ"
        '
        'LbPdclass1
        '
        Me.LbPdclass1.AutoSize = True
        Me.LbPdclass1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdclass1.Location = New System.Drawing.Point(559, 165)
        Me.LbPdclass1.Name = "LbPdclass1"
        Me.LbPdclass1.Size = New System.Drawing.Size(47, 13)
        Me.LbPdclass1.TabIndex = 521
        Me.LbPdclass1.Text = "รุ่นสินค้า"
        '
        'LbPdbrand1
        '
        Me.LbPdbrand1.AutoSize = True
        Me.LbPdbrand1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdbrand1.Location = New System.Drawing.Point(559, 142)
        Me.LbPdbrand1.Name = "LbPdbrand1"
        Me.LbPdbrand1.Size = New System.Drawing.Size(53, 13)
        Me.LbPdbrand1.TabIndex = 520
        Me.LbPdbrand1.Text = "ยี่ห้อสินค้า"
        '
        'LbStock1
        '
        Me.LbStock1.AutoSize = True
        Me.LbStock1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStock1.Location = New System.Drawing.Point(559, 111)
        Me.LbStock1.Name = "LbStock1"
        Me.LbStock1.Size = New System.Drawing.Size(96, 13)
        Me.LbStock1.TabIndex = 519
        Me.LbStock1.Text = "สถานะการตัดสต๊อก"
        '
        'LbPdtype1
        '
        Me.LbPdtype1.AutoSize = True
        Me.LbPdtype1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdtype1.Location = New System.Drawing.Point(559, 84)
        Me.LbPdtype1.Name = "LbPdtype1"
        Me.LbPdtype1.Size = New System.Drawing.Size(70, 13)
        Me.LbPdtype1.TabIndex = 518
        Me.LbPdtype1.Text = "ประเภทสินค้า"
        '
        'LbDes1
        '
        Me.LbDes1.AutoSize = True
        Me.LbDes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDes1.Location = New System.Drawing.Point(663, 142)
        Me.LbDes1.Name = "LbDes1"
        Me.LbDes1.Size = New System.Drawing.Size(63, 13)
        Me.LbDes1.TabIndex = 515
        Me.LbDes1.Text = "XXXXXXXX"
        Me.LbDes1.Visible = False
        '
        'TxtCodeend1
        '
        Me.TxtCodeend1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend1.Location = New System.Drawing.Point(663, 55)
        Me.TxtCodeend1.MaxLength = 30
        Me.TxtCodeend1.Name = "TxtCodeend1"
        Me.TxtCodeend1.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend1.TabIndex = 511
        '
        'BtnSeekEnd
        '
        Me.BtnSeekEnd.Image = CType(resources.GetObject("BtnSeekEnd.Image"), System.Drawing.Image)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(813, 55)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 512
        Me.BtnSeekEnd.TabStop = False
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'LbEnd1
        '
        Me.LbEnd1.AutoSize = True
        Me.LbEnd1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd1.Location = New System.Drawing.Point(559, 58)
        Me.LbEnd1.Name = "LbEnd1"
        Me.LbEnd1.Size = New System.Drawing.Size(62, 13)
        Me.LbEnd1.TabIndex = 510
        Me.LbEnd1.Text = "ถึงหมายเลข"
        '
        'LbBegin1
        '
        Me.LbBegin1.AutoSize = True
        Me.LbBegin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin1.Location = New System.Drawing.Point(559, 31)
        Me.LbBegin1.Name = "LbBegin1"
        Me.LbBegin1.Size = New System.Drawing.Size(77, 13)
        Me.LbBegin1.TabIndex = 384
        Me.LbBegin1.Text = "ตั้งแต่หมายเลข"
        '
        'TxtCodebegin1
        '
        Me.TxtCodebegin1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin1.Location = New System.Drawing.Point(663, 28)
        Me.TxtCodebegin1.MaxLength = 30
        Me.TxtCodebegin1.Name = "TxtCodebegin1"
        Me.TxtCodebegin1.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin1.TabIndex = 1
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(813, 28)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 142
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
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
        Me.TabControl.TabIndex = 388
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.LbDes)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.ComboStatus1)
        Me.TabPage1.Controls.Add(Me.LbEnd1)
        Me.TabPage1.Controls.Add(Me.BtnSeekEnd)
        Me.TabPage1.Controls.Add(Me.ComboStock1)
        Me.TabPage1.Controls.Add(Me.LbBegin1)
        Me.TabPage1.Controls.Add(Me.TxtCodeend1)
        Me.TabPage1.Controls.Add(Me.LbStatus1)
        Me.TabPage1.Controls.Add(Me.TxtCodebegin1)
        Me.TabPage1.Controls.Add(Me.LbDes1)
        Me.TabPage1.Controls.Add(Me.LbPlace1)
        Me.TabPage1.Controls.Add(Me.BtnSeekBegin)
        Me.TabPage1.Controls.Add(Me.LbPdclass1)
        Me.TabPage1.Controls.Add(Me.LbPdtype1)
        Me.TabPage1.Controls.Add(Me.LbStock1)
        Me.TabPage1.Controls.Add(Me.LbPdbrand1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานสรุปหลักทรัพย์"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก", "3 = การ์ดเงินกู้"})
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 81)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(144, 21)
        Me.ComboCardtype.TabIndex = 619
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(559, 85)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 620
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox.Controls.Add(Me.RadioButton27)
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 386
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(24, 197)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(300, 17)
        Me.RadioButton27.TabIndex = 50
        Me.RadioButton27.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าตามชนิดการ์ด"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(24, 174)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(320, 17)
        Me.RadioButton7.TabIndex = 43
        Me.RadioButton7.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามสถานะ"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(24, 151)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(303, 17)
        Me.RadioButton6.TabIndex = 42
        Me.RadioButton6.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือทั้งหมด"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(24, 126)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(361, 17)
        Me.RadioButton5.TabIndex = 41
        Me.RadioButton5.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามหมายเลขเครื่อง"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(24, 102)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(341, 17)
        Me.RadioButton4.TabIndex = 40
        Me.RadioButton4.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามสถานที่เก็บ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(24, 77)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(303, 17)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามรุ่น"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(24, 52)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(309, 17)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามยี่ห้อ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(24, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(326, 17)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามประเภท"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.LbDes3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.ComboStock2)
        Me.TabPage2.Controls.Add(Me.ComboStatus2)
        Me.TabPage2.Controls.Add(Me.LbEnd2)
        Me.TabPage2.Controls.Add(Me.BtnSeekend2)
        Me.TabPage2.Controls.Add(Me.LbBegin2)
        Me.TabPage2.Controls.Add(Me.TxtCodeend2)
        Me.TabPage2.Controls.Add(Me.LbStatus2)
        Me.TabPage2.Controls.Add(Me.TxtCodebegin2)
        Me.TabPage2.Controls.Add(Me.LbDes2)
        Me.TabPage2.Controls.Add(Me.LbPlace2)
        Me.TabPage2.Controls.Add(Me.BtnSeekbegin2)
        Me.TabPage2.Controls.Add(Me.LbPdclass2)
        Me.TabPage2.Controls.Add(Me.LbPdtype2)
        Me.TabPage2.Controls.Add(Me.LbStock2)
        Me.TabPage2.Controls.Add(Me.LbPdbrand2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียดหลักทรัพย์"
        '
        'LbDes3
        '
        Me.LbDes3.AutoSize = True
        Me.LbDes3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDes3.Location = New System.Drawing.Point(663, 167)
        Me.LbDes3.Name = "LbDes3"
        Me.LbDes3.Size = New System.Drawing.Size(63, 13)
        Me.LbDes3.TabIndex = 535
        Me.LbDes3.Text = "XXXXXXXX"
        Me.LbDes3.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.RadioButton14)
        Me.GroupBox2.Controls.Add(Me.RadioButton13)
        Me.GroupBox2.Controls.Add(Me.RadioButton12)
        Me.GroupBox2.Controls.Add(Me.RadioButton11)
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Controls.Add(Me.RadioButton9)
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 388
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(24, 174)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(355, 17)
        Me.RadioButton14.TabIndex = 43
        Me.RadioButton14.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามสถานะ"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(24, 151)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(338, 17)
        Me.RadioButton13.TabIndex = 42
        Me.RadioButton13.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือทั้งหมด"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(24, 126)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(396, 17)
        Me.RadioButton12.TabIndex = 41
        Me.RadioButton12.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามหมายเลขเครื่อง"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(24, 102)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(376, 17)
        Me.RadioButton11.TabIndex = 40
        Me.RadioButton11.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามสถานที่เก็บ"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(24, 77)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(338, 17)
        Me.RadioButton10.TabIndex = 39
        Me.RadioButton10.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามรุ่น"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(24, 52)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(344, 17)
        Me.RadioButton9.TabIndex = 38
        Me.RadioButton9.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามยี่ห้อ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(24, 27)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(361, 17)
        Me.RadioButton8.TabIndex = 37
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าคงเหลือตามประเภท"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'ComboStock2
        '
        Me.ComboStock2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStock2.FormattingEnabled = True
        Me.ComboStock2.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboStock2.Location = New System.Drawing.Point(663, 81)
        Me.ComboStock2.Name = "ComboStock2"
        Me.ComboStock2.Size = New System.Drawing.Size(144, 21)
        Me.ComboStock2.TabIndex = 533
        '
        'ComboStatus2
        '
        Me.ComboStatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStatus2.FormattingEnabled = True
        Me.ComboStatus2.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว"})
        Me.ComboStatus2.Location = New System.Drawing.Point(663, 110)
        Me.ComboStatus2.Name = "ComboStatus2"
        Me.ComboStatus2.Size = New System.Drawing.Size(144, 21)
        Me.ComboStatus2.TabIndex = 534
        '
        'LbEnd2
        '
        Me.LbEnd2.AutoSize = True
        Me.LbEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd2.Location = New System.Drawing.Point(559, 58)
        Me.LbEnd2.Name = "LbEnd2"
        Me.LbEnd2.Size = New System.Drawing.Size(62, 13)
        Me.LbEnd2.TabIndex = 510
        Me.LbEnd2.Text = "ถึงหมายเลข"
        '
        'BtnSeekend2
        '
        Me.BtnSeekend2.Image = CType(resources.GetObject("BtnSeekend2.Image"), System.Drawing.Image)
        Me.BtnSeekend2.Location = New System.Drawing.Point(813, 53)
        Me.BtnSeekend2.Name = "BtnSeekend2"
        Me.BtnSeekend2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekend2.TabIndex = 512
        Me.BtnSeekend2.TabStop = False
        Me.BtnSeekend2.UseVisualStyleBackColor = True
        '
        'LbBegin2
        '
        Me.LbBegin2.AutoSize = True
        Me.LbBegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin2.Location = New System.Drawing.Point(559, 31)
        Me.LbBegin2.Name = "LbBegin2"
        Me.LbBegin2.Size = New System.Drawing.Size(77, 13)
        Me.LbBegin2.TabIndex = 384
        Me.LbBegin2.Text = "ตั้งแต่หมายเลข"
        '
        'TxtCodeend2
        '
        Me.TxtCodeend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend2.Location = New System.Drawing.Point(663, 55)
        Me.TxtCodeend2.MaxLength = 30
        Me.TxtCodeend2.Name = "TxtCodeend2"
        Me.TxtCodeend2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend2.TabIndex = 511
        '
        'LbStatus2
        '
        Me.LbStatus2.AutoSize = True
        Me.LbStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus2.Location = New System.Drawing.Point(559, 212)
        Me.LbStatus2.Name = "LbStatus2"
        Me.LbStatus2.Size = New System.Drawing.Size(38, 13)
        Me.LbStatus2.TabIndex = 523
        Me.LbStatus2.Text = "สถานะ"
        '
        'TxtCodebegin2
        '
        Me.TxtCodebegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin2.Location = New System.Drawing.Point(663, 28)
        Me.TxtCodebegin2.MaxLength = 30
        Me.TxtCodebegin2.Name = "TxtCodebegin2"
        Me.TxtCodebegin2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin2.TabIndex = 1
        '
        'LbDes2
        '
        Me.LbDes2.AutoSize = True
        Me.LbDes2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDes2.Location = New System.Drawing.Point(663, 144)
        Me.LbDes2.Name = "LbDes2"
        Me.LbDes2.Size = New System.Drawing.Size(63, 13)
        Me.LbDes2.TabIndex = 515
        Me.LbDes2.Text = "XXXXXXXX"
        Me.LbDes2.Visible = False
        '
        'LbPlace2
        '
        Me.LbPlace2.AutoSize = True
        Me.LbPlace2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPlace2.Location = New System.Drawing.Point(559, 189)
        Me.LbPlace2.Name = "LbPlace2"
        Me.LbPlace2.Size = New System.Drawing.Size(59, 13)
        Me.LbPlace2.TabIndex = 522
        Me.LbPlace2.Text = "สถานที่เก็บ"
        '
        'BtnSeekbegin2
        '
        Me.BtnSeekbegin2.Image = CType(resources.GetObject("BtnSeekbegin2.Image"), System.Drawing.Image)
        Me.BtnSeekbegin2.Location = New System.Drawing.Point(813, 26)
        Me.BtnSeekbegin2.Name = "BtnSeekbegin2"
        Me.BtnSeekbegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekbegin2.TabIndex = 142
        Me.BtnSeekbegin2.TabStop = False
        Me.BtnSeekbegin2.UseVisualStyleBackColor = True
        '
        'LbPdclass2
        '
        Me.LbPdclass2.AutoSize = True
        Me.LbPdclass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdclass2.Location = New System.Drawing.Point(559, 167)
        Me.LbPdclass2.Name = "LbPdclass2"
        Me.LbPdclass2.Size = New System.Drawing.Size(47, 13)
        Me.LbPdclass2.TabIndex = 521
        Me.LbPdclass2.Text = "รุ่นสินค้า"
        '
        'LbPdtype2
        '
        Me.LbPdtype2.AutoSize = True
        Me.LbPdtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdtype2.Location = New System.Drawing.Point(559, 84)
        Me.LbPdtype2.Name = "LbPdtype2"
        Me.LbPdtype2.Size = New System.Drawing.Size(70, 13)
        Me.LbPdtype2.TabIndex = 518
        Me.LbPdtype2.Text = "ประเภทสินค้า"
        '
        'LbStock2
        '
        Me.LbStock2.AutoSize = True
        Me.LbStock2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStock2.Location = New System.Drawing.Point(559, 113)
        Me.LbStock2.Name = "LbStock2"
        Me.LbStock2.Size = New System.Drawing.Size(96, 13)
        Me.LbStock2.TabIndex = 519
        Me.LbStock2.Text = "สถานะการตัดสต๊อก"
        '
        'LbPdbrand2
        '
        Me.LbPdbrand2.AutoSize = True
        Me.LbPdbrand2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbPdbrand2.Location = New System.Drawing.Point(559, 144)
        Me.LbPdbrand2.Name = "LbPdbrand2"
        Me.LbPdbrand2.Size = New System.Drawing.Size(53, 13)
        Me.LbPdbrand2.TabIndex = 520
        Me.LbPdbrand2.Text = "ยี่ห้อสินค้า"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.ComboCardstatus)
        Me.TabPage3.Controls.Add(Me.LbCardstatus)
        Me.TabPage3.Controls.Add(Me.TxtYear)
        Me.TabPage3.Controls.Add(Me.LbYear)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิเคราะห์หลักทรัพย์"
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.FormattingEnabled = True
        Me.ComboCardstatus.Items.AddRange(New Object() {"ALL", "1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(663, 52)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(131, 21)
        Me.ComboCardstatus.TabIndex = 578
        '
        'LbCardstatus
        '
        Me.LbCardstatus.AutoSize = True
        Me.LbCardstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus.Location = New System.Drawing.Point(559, 56)
        Me.LbCardstatus.Name = "LbCardstatus"
        Me.LbCardstatus.Size = New System.Drawing.Size(63, 13)
        Me.LbCardstatus.TabIndex = 577
        Me.LbCardstatus.Text = "สถานะการ์ด"
        '
        'TxtYear
        '
        Me.TxtYear.Location = New System.Drawing.Point(663, 26)
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtYear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtYear.Properties.DisplayFormat.FormatString = "f0"
        Me.TxtYear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtYear.Properties.EditFormat.FormatString = "n0"
        Me.TxtYear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtYear.Properties.Mask.EditMask = "f0"
        Me.TxtYear.Properties.NullText = "0"
        Me.TxtYear.Size = New System.Drawing.Size(131, 20)
        Me.TxtYear.TabIndex = 573
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(559, 29)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(14, 13)
        Me.LbYear.TabIndex = 384
        Me.LbYear.Text = "ปี"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Controls.Add(Me.RadioButton29)
        Me.GroupBox4.Controls.Add(Me.RadioButton28)
        Me.GroupBox4.Controls.Add(Me.RadioButton16)
        Me.GroupBox4.Controls.Add(Me.RadioButton15)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox4.TabIndex = 392
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(16, 96)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(311, 17)
        Me.RadioButton29.TabIndex = 52
        Me.RadioButton29.Text = "รายงานเชิงวิเคราะห์หลักทรัพย์เครื่องใช้ไฟฟ้าประจำปีตามยี่ห้อ"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(16, 73)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(328, 17)
        Me.RadioButton28.TabIndex = 51
        Me.RadioButton28.Text = "รายงานเชิงวิเคราะห์หลักทรัพย์เครื่องใช้ไฟฟ้าประจำปีตามประเภท"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(16, 50)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(400, 17)
        Me.RadioButton16.TabIndex = 38
        Me.RadioButton16.Text = "รายงานเชิงวิเคราะห์จำนวนการตัดสต๊อกหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าประจำปี"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Checked = True
        Me.RadioButton15.Location = New System.Drawing.Point(16, 27)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(407, 17)
        Me.RadioButton15.TabIndex = 37
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "รายงานเชิงวิเคราะห์ราคาทุนและราคาขายหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้าประจำปี"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'Frm_repelectronicstock
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repelectronicstock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
