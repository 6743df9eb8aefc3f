Partial Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repcarstock))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboCardtype = New System.Windows.Forms.ComboBox
        Me.LbCardtype = New System.Windows.Forms.Label
        Me.LbCar_gear = New System.Windows.Forms.Label
        Me.ComboCar_gear = New System.Windows.Forms.ComboBox
        Me.LbOwner = New System.Windows.Forms.Label
        Me.LbMonth = New System.Windows.Forms.Label
        Me.LbName = New System.Windows.Forms.Label
        Me.LbLocation = New System.Windows.Forms.Label
        Me.LbClass = New System.Windows.Forms.Label
        Me.LbBrand = New System.Windows.Forms.Label
        Me.GroupBox = New System.Windows.Forms.GroupBox
        Me.RadioButton27 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.GridControl = New DevExpress.XtraGrid.GridControl
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Car_machineno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Car_tankno = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.TxtCodeend = New System.Windows.Forms.TextBox
        Me.Txtname = New System.Windows.Forms.TextBox
        Me.LabelDes = New System.Windows.Forms.Label
        Me.BtnSeekEnd = New System.Windows.Forms.Button
        Me.ComboMonth = New System.Windows.Forms.ComboBox
        Me.LabelDes1 = New System.Windows.Forms.Label
        Me.BtnSeek3 = New System.Windows.Forms.Button
        Me.LbEnd = New System.Windows.Forms.Label
        Me.Lbtype = New System.Windows.Forms.Label
        Me.ComboCar_stockend = New System.Windows.Forms.ComboBox
        Me.LbBegin = New System.Windows.Forms.Label
        Me.Txtcode3 = New System.Windows.Forms.TextBox
        Me.ComboCar_stock = New System.Windows.Forms.ComboBox
        Me.BtnSeekBegin = New System.Windows.Forms.Button
        Me.TxtCodebegin = New System.Windows.Forms.TextBox
        Me.LbStatus = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LbCar_gear2 = New System.Windows.Forms.Label
        Me.ComboCar_gear2 = New System.Windows.Forms.ComboBox
        Me.LbOwner2 = New System.Windows.Forms.Label
        Me.LbMonth2 = New System.Windows.Forms.Label
        Me.LbName2 = New System.Windows.Forms.Label
        Me.LbLocation2 = New System.Windows.Forms.Label
        Me.LbClass2 = New System.Windows.Forms.Label
        Me.LbBrand2 = New System.Windows.Forms.Label
        Me.TxtCodeend2 = New System.Windows.Forms.TextBox
        Me.Txtname2 = New System.Windows.Forms.TextBox
        Me.BtnSeekEnd2 = New System.Windows.Forms.Button
        Me.ComboMonth2 = New System.Windows.Forms.ComboBox
        Me.BtnSeek32 = New System.Windows.Forms.Button
        Me.LbEnd2 = New System.Windows.Forms.Label
        Me.Lbtype2 = New System.Windows.Forms.Label
        Me.ComboCar_stockend2 = New System.Windows.Forms.ComboBox
        Me.LbBegin2 = New System.Windows.Forms.Label
        Me.Txtcode32 = New System.Windows.Forms.TextBox
        Me.ComboCar_stock2 = New System.Windows.Forms.ComboBox
        Me.BtnSeekBegin2 = New System.Windows.Forms.Button
        Me.TxtCodebegin2 = New System.Windows.Forms.TextBox
        Me.LbStatus2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton24 = New System.Windows.Forms.RadioButton
        Me.RadioButton23 = New System.Windows.Forms.RadioButton
        Me.RadioButton22 = New System.Windows.Forms.RadioButton
        Me.RadioButton21 = New System.Windows.Forms.RadioButton
        Me.RadioButton20 = New System.Windows.Forms.RadioButton
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox
        Me.LbCardstatus = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.TxtYear = New DevExpress.XtraEditors.CalcEdit
        Me.LbYear = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton29 = New System.Windows.Forms.RadioButton
        Me.RadioButton28 = New System.Windows.Forms.RadioButton
        Me.RadioButton25 = New System.Windows.Forms.RadioButton
        Me.RadioButton26 = New System.Windows.Forms.RadioButton
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 528
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.LbCar_gear)
        Me.TabPage1.Controls.Add(Me.ComboCar_gear)
        Me.TabPage1.Controls.Add(Me.LbOwner)
        Me.TabPage1.Controls.Add(Me.LbMonth)
        Me.TabPage1.Controls.Add(Me.LbName)
        Me.TabPage1.Controls.Add(Me.LbLocation)
        Me.TabPage1.Controls.Add(Me.LbClass)
        Me.TabPage1.Controls.Add(Me.LbBrand)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.TxtCodeend)
        Me.TabPage1.Controls.Add(Me.Txtname)
        Me.TabPage1.Controls.Add(Me.LabelDes)
        Me.TabPage1.Controls.Add(Me.BtnSeekEnd)
        Me.TabPage1.Controls.Add(Me.ComboMonth)
        Me.TabPage1.Controls.Add(Me.LabelDes1)
        Me.TabPage1.Controls.Add(Me.BtnSeek3)
        Me.TabPage1.Controls.Add(Me.LbEnd)
        Me.TabPage1.Controls.Add(Me.Lbtype)
        Me.TabPage1.Controls.Add(Me.ComboCar_stockend)
        Me.TabPage1.Controls.Add(Me.LbBegin)
        Me.TabPage1.Controls.Add(Me.Txtcode3)
        Me.TabPage1.Controls.Add(Me.ComboCar_stock)
        Me.TabPage1.Controls.Add(Me.BtnSeekBegin)
        Me.TabPage1.Controls.Add(Me.TxtCodebegin)
        Me.TabPage1.Controls.Add(Me.LbStatus)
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
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 77)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(144, 21)
        Me.ComboCardtype.TabIndex = 617
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(559, 81)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 618
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'LbCar_gear
        '
        Me.LbCar_gear.AutoSize = True
        Me.LbCar_gear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_gear.Location = New System.Drawing.Point(559, 55)
        Me.LbCar_gear.Name = "LbCar_gear"
        Me.LbCar_gear.Size = New System.Drawing.Size(57, 13)
        Me.LbCar_gear.TabIndex = 615
        Me.LbCar_gear.Text = "ระบบเกียร์"
        '
        'ComboCar_gear
        '
        Me.ComboCar_gear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_gear.FormattingEnabled = True
        Me.ComboCar_gear.Items.AddRange(New Object() {"M = ธรรมดา", "A = Automatic"})
        Me.ComboCar_gear.Location = New System.Drawing.Point(663, 52)
        Me.ComboCar_gear.Name = "ComboCar_gear"
        Me.ComboCar_gear.Size = New System.Drawing.Size(142, 21)
        Me.ComboCar_gear.TabIndex = 614
        '
        'LbOwner
        '
        Me.LbOwner.AutoSize = True
        Me.LbOwner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwner.Location = New System.Drawing.Point(559, 29)
        Me.LbOwner.Name = "LbOwner"
        Me.LbOwner.Size = New System.Drawing.Size(83, 13)
        Me.LbOwner.TabIndex = 533
        Me.LbOwner.Text = "รหัสผู้ครอบครอง"
        '
        'LbMonth
        '
        Me.LbMonth.AutoSize = True
        Me.LbMonth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMonth.Location = New System.Drawing.Point(559, 30)
        Me.LbMonth.Name = "LbMonth"
        Me.LbMonth.Size = New System.Drawing.Size(33, 13)
        Me.LbMonth.TabIndex = 532
        Me.LbMonth.Text = "เดือน"
        '
        'LbName
        '
        Me.LbName.AutoSize = True
        Me.LbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbName.Location = New System.Drawing.Point(559, 29)
        Me.LbName.Name = "LbName"
        Me.LbName.Size = New System.Drawing.Size(20, 13)
        Me.LbName.TabIndex = 531
        Me.LbName.Text = "ชื่อ"
        '
        'LbLocation
        '
        Me.LbLocation.AutoSize = True
        Me.LbLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLocation.Location = New System.Drawing.Point(559, 29)
        Me.LbLocation.Name = "LbLocation"
        Me.LbLocation.Size = New System.Drawing.Size(59, 13)
        Me.LbLocation.TabIndex = 530
        Me.LbLocation.Text = "สถานที่เก็บ"
        '
        'LbClass
        '
        Me.LbClass.AutoSize = True
        Me.LbClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbClass.Location = New System.Drawing.Point(559, 29)
        Me.LbClass.Name = "LbClass"
        Me.LbClass.Size = New System.Drawing.Size(21, 13)
        Me.LbClass.TabIndex = 529
        Me.LbClass.Text = "รุ่น"
        '
        'LbBrand
        '
        Me.LbBrand.AutoSize = True
        Me.LbBrand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrand.Location = New System.Drawing.Point(559, 29)
        Me.LbBrand.Name = "LbBrand"
        Me.LbBrand.Size = New System.Drawing.Size(27, 13)
        Me.LbBrand.TabIndex = 528
        Me.LbBrand.Text = "ยี่ห้อ"
        '
        'GroupBox
        '
        Me.GroupBox.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox.Controls.Add(Me.RadioButton27)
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
        Me.GroupBox.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 386
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(16, 295)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(244, 17)
        Me.RadioButton27.TabIndex = 49
        Me.RadioButton27.Text = "รายงานสรุปหลักทรัพย์ประเภทรถตามชนิดการ์ด"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(16, 272)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(244, 17)
        Me.RadioButton12.TabIndex = 48
        Me.RadioButton12.Text = "รายงานสรุปหลักทรัพย์ประเภทรถตามชนิดเกียร์"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(15, 249)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(228, 17)
        Me.RadioButton11.TabIndex = 47
        Me.RadioButton11.Text = "รายงานสรุปหลักทรัพย์ประเภทรถตามสถานะ"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(16, 226)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(236, 17)
        Me.RadioButton10.TabIndex = 46
        Me.RadioButton10.Text = "รายงานสรุปหลักทรัพย์ประเภทรถตามชื่อผู้ฝาก"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(15, 203)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(256, 17)
        Me.RadioButton9.TabIndex = 45
        Me.RadioButton9.Text = "รายงานสรุปหลักทรัพย์ประเภทรถตามชื่อเจ้าของรถ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(15, 180)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(254, 17)
        Me.RadioButton8.TabIndex = 44
        Me.RadioButton8.Text = "รายงานสรุปหลักทรัพย์ประเภทรถตามผู้ครอบครอง"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(16, 157)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(247, 17)
        Me.RadioButton7.TabIndex = 43
        Me.RadioButton7.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือทั้งหมด"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(16, 134)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(339, 17)
        Me.RadioButton6.TabIndex = 42
        Me.RadioButton6.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือตามวันครบกำหนดเสียภาษี"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(16, 111)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(289, 17)
        Me.RadioButton5.TabIndex = 41
        Me.RadioButton5.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือตามเลขทะเบียน"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(16, 88)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(285, 17)
        Me.RadioButton4.TabIndex = 40
        Me.RadioButton4.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือตามสถานที่เก็บ"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(16, 65)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(247, 17)
        Me.RadioButton3.TabIndex = 39
        Me.RadioButton3.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือตามรุ่น"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(16, 42)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(253, 17)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือตามยี่ห้อ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(16, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(270, 17)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปหลักทรัพย์ประเภทรถคงเหลือตามประเภท"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(676, 337)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(279, 129)
        Me.GridControl.TabIndex = 527
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView, Me.GridView1})
        Me.GridControl.Visible = False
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Car_machineno, Me.Car_tankno})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Car_machineno
        '
        Me.Car_machineno.Caption = "Car_machineno"
        Me.Car_machineno.FieldName = "Car_machineno"
        Me.Car_machineno.Name = "Car_machineno"
        Me.Car_machineno.Visible = True
        Me.Car_machineno.VisibleIndex = 0
        Me.Car_machineno.Width = 80
        '
        'Car_tankno
        '
        Me.Car_tankno.Caption = "Car_tankno"
        Me.Car_tankno.FieldName = "Car_tankno"
        Me.Car_tankno.Name = "Car_tankno"
        Me.Car_tankno.OptionsFilter.AllowFilter = False
        Me.Car_tankno.Visible = True
        Me.Car_tankno.VisibleIndex = 1
        Me.Car_tankno.Width = 124
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl
        Me.GridView1.Name = "GridView1"
        '
        'TxtCodeend
        '
        Me.TxtCodeend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend.Location = New System.Drawing.Point(663, 52)
        Me.TxtCodeend.MaxLength = 50
        Me.TxtCodeend.Name = "TxtCodeend"
        Me.TxtCodeend.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend.TabIndex = 511
        '
        'Txtname
        '
        Me.Txtname.Location = New System.Drawing.Point(663, 26)
        Me.Txtname.MaxLength = 50
        Me.Txtname.Name = "Txtname"
        Me.Txtname.Size = New System.Drawing.Size(144, 20)
        Me.Txtname.TabIndex = 526
        '
        'LabelDes
        '
        Me.LabelDes.AutoSize = True
        Me.LabelDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDes.Location = New System.Drawing.Point(673, 169)
        Me.LabelDes.Name = "LabelDes"
        Me.LabelDes.Size = New System.Drawing.Size(63, 13)
        Me.LabelDes.TabIndex = 513
        Me.LabelDes.Text = "XXXXXXXX"
        Me.LabelDes.Visible = False
        '
        'BtnSeekEnd
        '
        Me.BtnSeekEnd.Image = CType(resources.GetObject("BtnSeekEnd.Image"), System.Drawing.Image)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(813, 50)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 512
        Me.BtnSeekEnd.TabStop = False
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'ComboMonth
        '
        Me.ComboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth.FormattingEnabled = True
        Me.ComboMonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth.Location = New System.Drawing.Point(663, 25)
        Me.ComboMonth.Name = "ComboMonth"
        Me.ComboMonth.Size = New System.Drawing.Size(144, 21)
        Me.ComboMonth.TabIndex = 525
        '
        'LabelDes1
        '
        Me.LabelDes1.AutoSize = True
        Me.LabelDes1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LabelDes1.Location = New System.Drawing.Point(742, 169)
        Me.LabelDes1.Name = "LabelDes1"
        Me.LabelDes1.Size = New System.Drawing.Size(63, 13)
        Me.LabelDes1.TabIndex = 515
        Me.LabelDes1.Text = "XXXXXXXX"
        Me.LabelDes1.Visible = False
        '
        'BtnSeek3
        '
        Me.BtnSeek3.Image = CType(resources.GetObject("BtnSeek3.Image"), System.Drawing.Image)
        Me.BtnSeek3.Location = New System.Drawing.Point(813, 75)
        Me.BtnSeek3.Name = "BtnSeek3"
        Me.BtnSeek3.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek3.TabIndex = 524
        Me.BtnSeek3.TabStop = False
        Me.BtnSeek3.UseVisualStyleBackColor = True
        '
        'LbEnd
        '
        Me.LbEnd.AutoSize = True
        Me.LbEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd.Location = New System.Drawing.Point(559, 55)
        Me.LbEnd.Name = "LbEnd"
        Me.LbEnd.Size = New System.Drawing.Size(19, 13)
        Me.LbEnd.TabIndex = 510
        Me.LbEnd.Text = "ถึง"
        '
        'Lbtype
        '
        Me.Lbtype.AutoSize = True
        Me.Lbtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lbtype.Location = New System.Drawing.Point(559, 81)
        Me.Lbtype.Name = "Lbtype"
        Me.Lbtype.Size = New System.Drawing.Size(70, 13)
        Me.Lbtype.TabIndex = 519
        Me.Lbtype.Text = "ประเภทสินค้า"
        '
        'ComboCar_stockend
        '
        Me.ComboCar_stockend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_stockend.FormattingEnabled = True
        Me.ComboCar_stockend.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboCar_stockend.Location = New System.Drawing.Point(663, 104)
        Me.ComboCar_stockend.Name = "ComboCar_stockend"
        Me.ComboCar_stockend.Size = New System.Drawing.Size(144, 21)
        Me.ComboCar_stockend.TabIndex = 523
        '
        'LbBegin
        '
        Me.LbBegin.AutoSize = True
        Me.LbBegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin.Location = New System.Drawing.Point(559, 30)
        Me.LbBegin.Name = "LbBegin"
        Me.LbBegin.Size = New System.Drawing.Size(58, 13)
        Me.LbBegin.TabIndex = 384
        Me.LbBegin.Text = "ตั้งแต่เลขที่"
        '
        'Txtcode3
        '
        Me.Txtcode3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtcode3.Location = New System.Drawing.Point(663, 78)
        Me.Txtcode3.MaxLength = 50
        Me.Txtcode3.Name = "Txtcode3"
        Me.Txtcode3.Size = New System.Drawing.Size(144, 20)
        Me.Txtcode3.TabIndex = 522
        '
        'ComboCar_stock
        '
        Me.ComboCar_stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_stock.FormattingEnabled = True
        Me.ComboCar_stock.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboCar_stock.Location = New System.Drawing.Point(663, 52)
        Me.ComboCar_stock.Name = "ComboCar_stock"
        Me.ComboCar_stock.Size = New System.Drawing.Size(142, 21)
        Me.ComboCar_stock.TabIndex = 520
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(813, 25)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 142
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
        '
        'TxtCodebegin
        '
        Me.TxtCodebegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin.Location = New System.Drawing.Point(663, 26)
        Me.TxtCodebegin.MaxLength = 50
        Me.TxtCodebegin.Name = "TxtCodebegin"
        Me.TxtCodebegin.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin.TabIndex = 1
        '
        'LbStatus
        '
        Me.LbStatus.AutoSize = True
        Me.LbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus.Location = New System.Drawing.Point(559, 107)
        Me.LbStatus.Name = "LbStatus"
        Me.LbStatus.Size = New System.Drawing.Size(96, 13)
        Me.LbStatus.TabIndex = 521
        Me.LbStatus.Text = "สถานะการตัดสต๊อก"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.LbCar_gear2)
        Me.TabPage2.Controls.Add(Me.ComboCar_gear2)
        Me.TabPage2.Controls.Add(Me.LbOwner2)
        Me.TabPage2.Controls.Add(Me.LbMonth2)
        Me.TabPage2.Controls.Add(Me.LbName2)
        Me.TabPage2.Controls.Add(Me.LbLocation2)
        Me.TabPage2.Controls.Add(Me.LbClass2)
        Me.TabPage2.Controls.Add(Me.LbBrand2)
        Me.TabPage2.Controls.Add(Me.TxtCodeend2)
        Me.TabPage2.Controls.Add(Me.Txtname2)
        Me.TabPage2.Controls.Add(Me.BtnSeekEnd2)
        Me.TabPage2.Controls.Add(Me.ComboMonth2)
        Me.TabPage2.Controls.Add(Me.BtnSeek32)
        Me.TabPage2.Controls.Add(Me.LbEnd2)
        Me.TabPage2.Controls.Add(Me.Lbtype2)
        Me.TabPage2.Controls.Add(Me.ComboCar_stockend2)
        Me.TabPage2.Controls.Add(Me.LbBegin2)
        Me.TabPage2.Controls.Add(Me.Txtcode32)
        Me.TabPage2.Controls.Add(Me.ComboCar_stock2)
        Me.TabPage2.Controls.Add(Me.BtnSeekBegin2)
        Me.TabPage2.Controls.Add(Me.TxtCodebegin2)
        Me.TabPage2.Controls.Add(Me.LbStatus2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายงานรายละเอียดหลักทรัพย์"
        '
        'LbCar_gear2
        '
        Me.LbCar_gear2.AutoSize = True
        Me.LbCar_gear2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCar_gear2.Location = New System.Drawing.Point(559, 55)
        Me.LbCar_gear2.Name = "LbCar_gear2"
        Me.LbCar_gear2.Size = New System.Drawing.Size(57, 13)
        Me.LbCar_gear2.TabIndex = 637
        Me.LbCar_gear2.Text = "ระบบเกียร์"
        '
        'ComboCar_gear2
        '
        Me.ComboCar_gear2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_gear2.FormattingEnabled = True
        Me.ComboCar_gear2.Items.AddRange(New Object() {"M = ธรรมดา", "A = Automatic"})
        Me.ComboCar_gear2.Location = New System.Drawing.Point(663, 52)
        Me.ComboCar_gear2.Name = "ComboCar_gear2"
        Me.ComboCar_gear2.Size = New System.Drawing.Size(144, 21)
        Me.ComboCar_gear2.TabIndex = 636
        '
        'LbOwner2
        '
        Me.LbOwner2.AutoSize = True
        Me.LbOwner2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbOwner2.Location = New System.Drawing.Point(559, 29)
        Me.LbOwner2.Name = "LbOwner2"
        Me.LbOwner2.Size = New System.Drawing.Size(83, 13)
        Me.LbOwner2.TabIndex = 635
        Me.LbOwner2.Text = "รหัสผู้ครอบครอง"
        '
        'LbMonth2
        '
        Me.LbMonth2.AutoSize = True
        Me.LbMonth2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbMonth2.Location = New System.Drawing.Point(559, 29)
        Me.LbMonth2.Name = "LbMonth2"
        Me.LbMonth2.Size = New System.Drawing.Size(33, 13)
        Me.LbMonth2.TabIndex = 634
        Me.LbMonth2.Text = "เดือน"
        '
        'LbName2
        '
        Me.LbName2.AutoSize = True
        Me.LbName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbName2.Location = New System.Drawing.Point(559, 29)
        Me.LbName2.Name = "LbName2"
        Me.LbName2.Size = New System.Drawing.Size(20, 13)
        Me.LbName2.TabIndex = 633
        Me.LbName2.Text = "ชื่อ"
        '
        'LbLocation2
        '
        Me.LbLocation2.AutoSize = True
        Me.LbLocation2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLocation2.Location = New System.Drawing.Point(559, 29)
        Me.LbLocation2.Name = "LbLocation2"
        Me.LbLocation2.Size = New System.Drawing.Size(59, 13)
        Me.LbLocation2.TabIndex = 632
        Me.LbLocation2.Text = "สถานที่เก็บ"
        '
        'LbClass2
        '
        Me.LbClass2.AutoSize = True
        Me.LbClass2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbClass2.Location = New System.Drawing.Point(559, 29)
        Me.LbClass2.Name = "LbClass2"
        Me.LbClass2.Size = New System.Drawing.Size(21, 13)
        Me.LbClass2.TabIndex = 631
        Me.LbClass2.Text = "รุ่น"
        '
        'LbBrand2
        '
        Me.LbBrand2.AutoSize = True
        Me.LbBrand2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBrand2.Location = New System.Drawing.Point(559, 29)
        Me.LbBrand2.Name = "LbBrand2"
        Me.LbBrand2.Size = New System.Drawing.Size(27, 13)
        Me.LbBrand2.TabIndex = 630
        Me.LbBrand2.Text = "ยี่ห้อ"
        '
        'TxtCodeend2
        '
        Me.TxtCodeend2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodeend2.Location = New System.Drawing.Point(663, 52)
        Me.TxtCodeend2.MaxLength = 50
        Me.TxtCodeend2.Name = "TxtCodeend2"
        Me.TxtCodeend2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodeend2.TabIndex = 620
        '
        'Txtname2
        '
        Me.Txtname2.Location = New System.Drawing.Point(663, 25)
        Me.Txtname2.MaxLength = 50
        Me.Txtname2.Name = "Txtname2"
        Me.Txtname2.Size = New System.Drawing.Size(144, 20)
        Me.Txtname2.TabIndex = 629
        '
        'BtnSeekEnd2
        '
        Me.BtnSeekEnd2.Image = CType(resources.GetObject("BtnSeekEnd2.Image"), System.Drawing.Image)
        Me.BtnSeekEnd2.Location = New System.Drawing.Point(813, 50)
        Me.BtnSeekEnd2.Name = "BtnSeekEnd2"
        Me.BtnSeekEnd2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd2.TabIndex = 621
        Me.BtnSeekEnd2.TabStop = False
        Me.BtnSeekEnd2.UseVisualStyleBackColor = True
        '
        'ComboMonth2
        '
        Me.ComboMonth2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboMonth2.FormattingEnabled = True
        Me.ComboMonth2.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษภาคม", "06 = มิถุนายน", "07 = กรกฎาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboMonth2.Location = New System.Drawing.Point(663, 24)
        Me.ComboMonth2.Name = "ComboMonth2"
        Me.ComboMonth2.Size = New System.Drawing.Size(144, 21)
        Me.ComboMonth2.TabIndex = 628
        '
        'BtnSeek32
        '
        Me.BtnSeek32.Image = CType(resources.GetObject("BtnSeek32.Image"), System.Drawing.Image)
        Me.BtnSeek32.Location = New System.Drawing.Point(813, 76)
        Me.BtnSeek32.Name = "BtnSeek32"
        Me.BtnSeek32.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek32.TabIndex = 627
        Me.BtnSeek32.TabStop = False
        Me.BtnSeek32.UseVisualStyleBackColor = True
        '
        'LbEnd2
        '
        Me.LbEnd2.AutoSize = True
        Me.LbEnd2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEnd2.Location = New System.Drawing.Point(559, 55)
        Me.LbEnd2.Name = "LbEnd2"
        Me.LbEnd2.Size = New System.Drawing.Size(19, 13)
        Me.LbEnd2.TabIndex = 619
        Me.LbEnd2.Text = "ถึง"
        '
        'Lbtype2
        '
        Me.Lbtype2.AutoSize = True
        Me.Lbtype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Lbtype2.Location = New System.Drawing.Point(559, 81)
        Me.Lbtype2.Name = "Lbtype2"
        Me.Lbtype2.Size = New System.Drawing.Size(70, 13)
        Me.Lbtype2.TabIndex = 622
        Me.Lbtype2.Text = "ประเภทสินค้า"
        '
        'ComboCar_stockend2
        '
        Me.ComboCar_stockend2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_stockend2.FormattingEnabled = True
        Me.ComboCar_stockend2.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboCar_stockend2.Location = New System.Drawing.Point(663, 104)
        Me.ComboCar_stockend2.Name = "ComboCar_stockend2"
        Me.ComboCar_stockend2.Size = New System.Drawing.Size(144, 21)
        Me.ComboCar_stockend2.TabIndex = 626
        '
        'LbBegin2
        '
        Me.LbBegin2.AutoSize = True
        Me.LbBegin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegin2.Location = New System.Drawing.Point(559, 29)
        Me.LbBegin2.Name = "LbBegin2"
        Me.LbBegin2.Size = New System.Drawing.Size(58, 13)
        Me.LbBegin2.TabIndex = 618
        Me.LbBegin2.Text = "ตั้งแต่เลขที่"
        '
        'Txtcode32
        '
        Me.Txtcode32.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.Txtcode32.Location = New System.Drawing.Point(663, 78)
        Me.Txtcode32.MaxLength = 50
        Me.Txtcode32.Name = "Txtcode32"
        Me.Txtcode32.Size = New System.Drawing.Size(144, 20)
        Me.Txtcode32.TabIndex = 625
        '
        'ComboCar_stock2
        '
        Me.ComboCar_stock2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCar_stock2.FormattingEnabled = True
        Me.ComboCar_stock2.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        Me.ComboCar_stock2.Location = New System.Drawing.Point(663, 52)
        Me.ComboCar_stock2.Name = "ComboCar_stock2"
        Me.ComboCar_stock2.Size = New System.Drawing.Size(144, 21)
        Me.ComboCar_stock2.TabIndex = 623
        '
        'BtnSeekBegin2
        '
        Me.BtnSeekBegin2.Image = CType(resources.GetObject("BtnSeekBegin2.Image"), System.Drawing.Image)
        Me.BtnSeekBegin2.Location = New System.Drawing.Point(813, 22)
        Me.BtnSeekBegin2.Name = "BtnSeekBegin2"
        Me.BtnSeekBegin2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin2.TabIndex = 617
        Me.BtnSeekBegin2.TabStop = False
        Me.BtnSeekBegin2.UseVisualStyleBackColor = True
        '
        'TxtCodebegin2
        '
        Me.TxtCodebegin2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCodebegin2.Location = New System.Drawing.Point(663, 25)
        Me.TxtCodebegin2.MaxLength = 50
        Me.TxtCodebegin2.Name = "TxtCodebegin2"
        Me.TxtCodebegin2.Size = New System.Drawing.Size(144, 20)
        Me.TxtCodebegin2.TabIndex = 616
        '
        'LbStatus2
        '
        Me.LbStatus2.AutoSize = True
        Me.LbStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus2.Location = New System.Drawing.Point(559, 107)
        Me.LbStatus2.Name = "LbStatus2"
        Me.LbStatus2.Size = New System.Drawing.Size(96, 13)
        Me.LbStatus2.TabIndex = 624
        Me.LbStatus2.Text = "สถานะการตัดสต๊อก"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.RadioButton24)
        Me.GroupBox1.Controls.Add(Me.RadioButton23)
        Me.GroupBox1.Controls.Add(Me.RadioButton22)
        Me.GroupBox1.Controls.Add(Me.RadioButton21)
        Me.GroupBox1.Controls.Add(Me.RadioButton20)
        Me.GroupBox1.Controls.Add(Me.RadioButton19)
        Me.GroupBox1.Controls.Add(Me.RadioButton18)
        Me.GroupBox1.Controls.Add(Me.RadioButton17)
        Me.GroupBox1.Controls.Add(Me.RadioButton16)
        Me.GroupBox1.Controls.Add(Me.RadioButton15)
        Me.GroupBox1.Controls.Add(Me.RadioButton14)
        Me.GroupBox1.Controls.Add(Me.RadioButton13)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox1.TabIndex = 387
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(16, 272)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(279, 17)
        Me.RadioButton24.TabIndex = 48
        Me.RadioButton24.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถตามชนิดเกียร์"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(15, 249)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(263, 17)
        Me.RadioButton23.TabIndex = 47
        Me.RadioButton23.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถตามสถานะ"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(16, 226)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(271, 17)
        Me.RadioButton22.TabIndex = 46
        Me.RadioButton22.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถตามชื่อผู้ฝาก"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(15, 203)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(291, 17)
        Me.RadioButton21.TabIndex = 45
        Me.RadioButton21.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถตามชื่อเจ้าของรถ"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(15, 180)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(289, 17)
        Me.RadioButton20.TabIndex = 44
        Me.RadioButton20.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถตามผู้ครอบครอง"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(16, 157)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(282, 17)
        Me.RadioButton19.TabIndex = 43
        Me.RadioButton19.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือทั้งหมด"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(16, 134)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(374, 17)
        Me.RadioButton18.TabIndex = 42
        Me.RadioButton18.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือตามวันครบกำหนดเสียภาษี"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(16, 111)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(324, 17)
        Me.RadioButton17.TabIndex = 41
        Me.RadioButton17.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือตามเลขทะเบียน"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(16, 88)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(320, 17)
        Me.RadioButton16.TabIndex = 40
        Me.RadioButton16.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือตามสถานที่เก็บ"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(16, 65)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(282, 17)
        Me.RadioButton15.TabIndex = 39
        Me.RadioButton15.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือตามรุ่น"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(16, 42)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(288, 17)
        Me.RadioButton14.TabIndex = 38
        Me.RadioButton14.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือตามยี่ห้อ"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Location = New System.Drawing.Point(16, 19)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton13.TabIndex = 37
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "รายงานรายละเอียดหลักทรัพย์ประเภทรถคงเหลือตามประเภท"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.ComboCardstatus)
        Me.TabPage3.Controls.Add(Me.LbCardstatus)
        Me.TabPage3.Controls.Add(Me.ProgressBar)
        Me.TabPage3.Controls.Add(Me.TxtYear)
        Me.TabPage3.Controls.Add(Me.LbYear)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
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
        Me.ComboCardstatus.TabIndex = 576
        '
        'LbCardstatus
        '
        Me.LbCardstatus.AutoSize = True
        Me.LbCardstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardstatus.Location = New System.Drawing.Point(559, 56)
        Me.LbCardstatus.Name = "LbCardstatus"
        Me.LbCardstatus.Size = New System.Drawing.Size(63, 13)
        Me.LbCardstatus.TabIndex = 575
        Me.LbCardstatus.Text = "สถานะการ์ด"
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(6, 493)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(984, 15)
        Me.ProgressBar.TabIndex = 574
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
        Me.TxtYear.TabIndex = 572
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(559, 29)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(14, 13)
        Me.LbYear.TabIndex = 573
        Me.LbYear.Text = "ปี"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.RadioButton29)
        Me.GroupBox2.Controls.Add(Me.RadioButton28)
        Me.GroupBox2.Controls.Add(Me.RadioButton25)
        Me.GroupBox2.Controls.Add(Me.RadioButton26)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 481)
        Me.GroupBox2.TabIndex = 388
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Location = New System.Drawing.Point(24, 96)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(255, 17)
        Me.RadioButton29.TabIndex = 50
        Me.RadioButton29.Text = "รายงานเชิงวิเคราะห์หลักทรัพย์รถประจำปีตามยี่ห้อ"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(24, 73)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(272, 17)
        Me.RadioButton28.TabIndex = 49
        Me.RadioButton28.Text = "รายงานเชิงวิเคราะห์หลักทรัพย์รถประจำปีตามประเภท"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Checked = True
        Me.RadioButton25.Location = New System.Drawing.Point(24, 27)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(351, 17)
        Me.RadioButton25.TabIndex = 48
        Me.RadioButton25.TabStop = True
        Me.RadioButton25.Text = "รายงานเชิงวิเคราะห์ราคาทุนและราคาขายหลักทรัพย์ประเภทรถประจำปี"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(24, 50)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(344, 17)
        Me.RadioButton26.TabIndex = 47
        Me.RadioButton26.Text = "รายงานเชิงวิเคราะห์จำนวนการตัดสต๊อกหลักทรัพย์ประเภทรถประจำปี"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'Frm_repcarstock
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repcarstock"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานหลักทรัพย์ประเภทรถ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
