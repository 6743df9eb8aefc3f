Partial Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repvehiclereg))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.LbRegno = New System.Windows.Forms.Label
        Me.TxtTxtMultiend = New System.Windows.Forms.TextBox
        Me.LbVehicle_machinenoend = New System.Windows.Forms.Label
        Me.BtnSeekEnd = New System.Windows.Forms.Button
        Me.LbDay = New System.Windows.Forms.Label
        Me.BtnRefreshVehicle_province = New System.Windows.Forms.Button
        Me.BtnRefreshlocation = New System.Windows.Forms.Button
        Me.ComboLocation = New System.Windows.Forms.ComboBox
        Me.LbLocation = New System.Windows.Forms.Label
        Me.ComboVehicle_expmonth = New System.Windows.Forms.ComboBox
        Me.TxtVehicle_regis = New DevExpress.XtraEditors.DateEdit
        Me.LbVehicle_regis = New System.Windows.Forms.Label
        Me.BtnRefreshvehicle_part = New System.Windows.Forms.Button
        Me.BtnRefreshvehicle_brand = New System.Windows.Forms.Button
        Me.TxtDaybegin = New DevExpress.XtraEditors.DateEdit
        Me.TxtDayend = New DevExpress.XtraEditors.DateEdit
        Me.LbBeginday = New System.Windows.Forms.Label
        Me.LbEndday = New System.Windows.Forms.Label
        Me.LbExpmount = New System.Windows.Forms.Label
        Me.TxtMultibegin = New System.Windows.Forms.TextBox
        Me.LbVehicle_machineno = New System.Windows.Forms.Label
        Me.BtnSeekBegin = New System.Windows.Forms.Button
        Me.ComboVehicle_province = New System.Windows.Forms.ComboBox
        Me.LbVehicle_province = New System.Windows.Forms.Label
        Me.ComboVehicle_brand = New System.Windows.Forms.ComboBox
        Me.LbVehicle_brand = New System.Windows.Forms.Label
        Me.ComboVehicle_part = New System.Windows.Forms.ComboBox
        Me.LbVehicle_part = New System.Windows.Forms.Label
        Me.ComboCardtype = New System.Windows.Forms.ComboBox
        Me.LbCardtype = New System.Windows.Forms.Label
        Me.ComboVehicle_status = New System.Windows.Forms.ComboBox
        Me.LbVehicle_status = New System.Windows.Forms.Label
        Me.ComboStatus = New System.Windows.Forms.ComboBox
        Me.LbStatus = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtVehicle_regis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtVehicle_regis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip.TabIndex = 1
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
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 386
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.LbRegno)
        Me.TabPage3.Controls.Add(Me.TxtTxtMultiend)
        Me.TabPage3.Controls.Add(Me.LbVehicle_machinenoend)
        Me.TabPage3.Controls.Add(Me.BtnSeekEnd)
        Me.TabPage3.Controls.Add(Me.LbDay)
        Me.TabPage3.Controls.Add(Me.BtnRefreshVehicle_province)
        Me.TabPage3.Controls.Add(Me.BtnRefreshlocation)
        Me.TabPage3.Controls.Add(Me.ComboLocation)
        Me.TabPage3.Controls.Add(Me.LbLocation)
        Me.TabPage3.Controls.Add(Me.ComboVehicle_expmonth)
        Me.TabPage3.Controls.Add(Me.TxtVehicle_regis)
        Me.TabPage3.Controls.Add(Me.LbVehicle_regis)
        Me.TabPage3.Controls.Add(Me.BtnRefreshvehicle_part)
        Me.TabPage3.Controls.Add(Me.BtnRefreshvehicle_brand)
        Me.TabPage3.Controls.Add(Me.TxtDaybegin)
        Me.TabPage3.Controls.Add(Me.TxtDayend)
        Me.TabPage3.Controls.Add(Me.LbBeginday)
        Me.TabPage3.Controls.Add(Me.LbEndday)
        Me.TabPage3.Controls.Add(Me.LbExpmount)
        Me.TabPage3.Controls.Add(Me.TxtMultibegin)
        Me.TabPage3.Controls.Add(Me.LbVehicle_machineno)
        Me.TabPage3.Controls.Add(Me.BtnSeekBegin)
        Me.TabPage3.Controls.Add(Me.ComboVehicle_province)
        Me.TabPage3.Controls.Add(Me.LbVehicle_province)
        Me.TabPage3.Controls.Add(Me.ComboVehicle_brand)
        Me.TabPage3.Controls.Add(Me.LbVehicle_brand)
        Me.TabPage3.Controls.Add(Me.ComboVehicle_part)
        Me.TabPage3.Controls.Add(Me.LbVehicle_part)
        Me.TabPage3.Controls.Add(Me.ComboCardtype)
        Me.TabPage3.Controls.Add(Me.LbCardtype)
        Me.TabPage3.Controls.Add(Me.ComboVehicle_status)
        Me.TabPage3.Controls.Add(Me.LbVehicle_status)
        Me.TabPage3.Controls.Add(Me.ComboStatus)
        Me.TabPage3.Controls.Add(Me.LbStatus)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถ"
        '
        'LbRegno
        '
        Me.LbRegno.AutoSize = True
        Me.LbRegno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRegno.Location = New System.Drawing.Point(559, 405)
        Me.LbRegno.Name = "LbRegno"
        Me.LbRegno.Size = New System.Drawing.Size(63, 13)
        Me.LbRegno.TabIndex = 632
        Me.LbRegno.Text = "เลขทะเบียน"
        '
        'TxtTxtMultiend
        '
        Me.TxtTxtMultiend.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTxtMultiend.Location = New System.Drawing.Point(663, 133)
        Me.TxtTxtMultiend.MaxLength = 30
        Me.TxtTxtMultiend.Name = "TxtTxtMultiend"
        Me.TxtTxtMultiend.Size = New System.Drawing.Size(180, 20)
        Me.TxtTxtMultiend.TabIndex = 629
        '
        'LbVehicle_machinenoend
        '
        Me.LbVehicle_machinenoend.AutoSize = True
        Me.LbVehicle_machinenoend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_machinenoend.Location = New System.Drawing.Point(559, 136)
        Me.LbVehicle_machinenoend.Name = "LbVehicle_machinenoend"
        Me.LbVehicle_machinenoend.Size = New System.Drawing.Size(19, 13)
        Me.LbVehicle_machinenoend.TabIndex = 631
        Me.LbVehicle_machinenoend.Text = "ถึง"
        '
        'BtnSeekEnd
        '
        Me.BtnSeekEnd.Image = CType(resources.GetObject("BtnSeekEnd.Image"), System.Drawing.Image)
        Me.BtnSeekEnd.Location = New System.Drawing.Point(849, 131)
        Me.BtnSeekEnd.Name = "BtnSeekEnd"
        Me.BtnSeekEnd.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekEnd.TabIndex = 630
        Me.BtnSeekEnd.TabStop = False
        Me.ToolTip.SetToolTip(Me.BtnSeekEnd, "ค้นหา")
        Me.BtnSeekEnd.UseVisualStyleBackColor = True
        '
        'LbDay
        '
        Me.LbDay.AutoSize = True
        Me.LbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDay.Location = New System.Drawing.Point(559, 381)
        Me.LbDay.Name = "LbDay"
        Me.LbDay.Size = New System.Drawing.Size(40, 13)
        Me.LbDay.TabIndex = 628
        Me.LbDay.Text = "ณ วันที่"
        '
        'BtnRefreshVehicle_province
        '
        Me.BtnRefreshVehicle_province.Image = CType(resources.GetObject("BtnRefreshVehicle_province.Image"), System.Drawing.Image)
        Me.BtnRefreshVehicle_province.Location = New System.Drawing.Point(849, 323)
        Me.BtnRefreshVehicle_province.Name = "BtnRefreshVehicle_province"
        Me.BtnRefreshVehicle_province.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshVehicle_province.TabIndex = 627
        Me.BtnRefreshVehicle_province.TabStop = False
        Me.BtnRefreshVehicle_province.UseVisualStyleBackColor = True
        '
        'BtnRefreshlocation
        '
        Me.BtnRefreshlocation.Image = CType(resources.GetObject("BtnRefreshlocation.Image"), System.Drawing.Image)
        Me.BtnRefreshlocation.Location = New System.Drawing.Point(849, 79)
        Me.BtnRefreshlocation.Name = "BtnRefreshlocation"
        Me.BtnRefreshlocation.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshlocation.TabIndex = 626
        Me.BtnRefreshlocation.TabStop = False
        Me.BtnRefreshlocation.UseVisualStyleBackColor = True
        '
        'ComboLocation
        '
        Me.ComboLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLocation.FormattingEnabled = True
        Me.ComboLocation.Location = New System.Drawing.Point(663, 159)
        Me.ComboLocation.Name = "ComboLocation"
        Me.ComboLocation.Size = New System.Drawing.Size(180, 21)
        Me.ComboLocation.TabIndex = 624
        '
        'LbLocation
        '
        Me.LbLocation.AutoSize = True
        Me.LbLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbLocation.Location = New System.Drawing.Point(559, 162)
        Me.LbLocation.Name = "LbLocation"
        Me.LbLocation.Size = New System.Drawing.Size(59, 13)
        Me.LbLocation.TabIndex = 625
        Me.LbLocation.Text = "สถานที่เก็บ"
        '
        'ComboVehicle_expmonth
        '
        Me.ComboVehicle_expmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_expmonth.FormattingEnabled = True
        Me.ComboVehicle_expmonth.Items.AddRange(New Object() {"01 = มกราคม", "02 = กุมภาพันธ์", "03 = มีนาคม", "04 = เมษายน", "05 = พฤษาคม", "06 = มิถุนายน", "07 = กรกฏาคม", "08 = สิงหาคม", "09 = กันยายน", "10 = ตุลาคม", "11 = พฤศจิกายน", "12 = ธันวาคม"})
        Me.ComboVehicle_expmonth.Location = New System.Drawing.Point(663, 81)
        Me.ComboVehicle_expmonth.Name = "ComboVehicle_expmonth"
        Me.ComboVehicle_expmonth.Size = New System.Drawing.Size(180, 21)
        Me.ComboVehicle_expmonth.TabIndex = 623
        '
        'TxtVehicle_regis
        '
        Me.TxtVehicle_regis.EditValue = New Date(2019, 9, 2, 15, 20, 41, 792)
        Me.TxtVehicle_regis.Location = New System.Drawing.Point(663, 350)
        Me.TxtVehicle_regis.Name = "TxtVehicle_regis"
        Me.TxtVehicle_regis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtVehicle_regis.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtVehicle_regis.Size = New System.Drawing.Size(180, 20)
        Me.TxtVehicle_regis.TabIndex = 621
        '
        'LbVehicle_regis
        '
        Me.LbVehicle_regis.AutoSize = True
        Me.LbVehicle_regis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_regis.Location = New System.Drawing.Point(559, 353)
        Me.LbVehicle_regis.Name = "LbVehicle_regis"
        Me.LbVehicle_regis.Size = New System.Drawing.Size(80, 13)
        Me.LbVehicle_regis.TabIndex = 622
        Me.LbVehicle_regis.Text = "วันที่จดทะเบียน"
        '
        'BtnRefreshvehicle_part
        '
        Me.BtnRefreshvehicle_part.Image = CType(resources.GetObject("BtnRefreshvehicle_part.Image"), System.Drawing.Image)
        Me.BtnRefreshvehicle_part.Location = New System.Drawing.Point(849, 269)
        Me.BtnRefreshvehicle_part.Name = "BtnRefreshvehicle_part"
        Me.BtnRefreshvehicle_part.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshvehicle_part.TabIndex = 620
        Me.BtnRefreshvehicle_part.TabStop = False
        Me.BtnRefreshvehicle_part.UseVisualStyleBackColor = True
        '
        'BtnRefreshvehicle_brand
        '
        Me.BtnRefreshvehicle_brand.Image = CType(resources.GetObject("BtnRefreshvehicle_brand.Image"), System.Drawing.Image)
        Me.BtnRefreshvehicle_brand.Location = New System.Drawing.Point(849, 295)
        Me.BtnRefreshvehicle_brand.Name = "BtnRefreshvehicle_brand"
        Me.BtnRefreshvehicle_brand.Size = New System.Drawing.Size(27, 23)
        Me.BtnRefreshvehicle_brand.TabIndex = 618
        Me.BtnRefreshvehicle_brand.TabStop = False
        Me.BtnRefreshvehicle_brand.UseVisualStyleBackColor = True
        '
        'TxtDaybegin
        '
        Me.TxtDaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDaybegin.Location = New System.Drawing.Point(663, 29)
        Me.TxtDaybegin.Name = "TxtDaybegin"
        Me.TxtDaybegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDaybegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDaybegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDaybegin.Size = New System.Drawing.Size(180, 20)
        Me.TxtDaybegin.TabIndex = 613
        '
        'TxtDayend
        '
        Me.TxtDayend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDayend.Location = New System.Drawing.Point(663, 55)
        Me.TxtDayend.Name = "TxtDayend"
        Me.TxtDayend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDayend.Size = New System.Drawing.Size(180, 20)
        Me.TxtDayend.TabIndex = 614
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday.Location = New System.Drawing.Point(559, 32)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday.TabIndex = 615
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday.Location = New System.Drawing.Point(559, 58)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday.TabIndex = 616
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'LbExpmount
        '
        Me.LbExpmount.AutoSize = True
        Me.LbExpmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbExpmount.Location = New System.Drawing.Point(559, 84)
        Me.LbExpmount.Name = "LbExpmount"
        Me.LbExpmount.Size = New System.Drawing.Size(33, 13)
        Me.LbExpmount.TabIndex = 611
        Me.LbExpmount.Text = "เดือน"
        '
        'TxtMultibegin
        '
        Me.TxtMultibegin.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtMultibegin.Location = New System.Drawing.Point(663, 107)
        Me.TxtMultibegin.MaxLength = 30
        Me.TxtMultibegin.Name = "TxtMultibegin"
        Me.TxtMultibegin.Size = New System.Drawing.Size(180, 20)
        Me.TxtMultibegin.TabIndex = 608
        '
        'LbVehicle_machineno
        '
        Me.LbVehicle_machineno.AutoSize = True
        Me.LbVehicle_machineno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_machineno.Location = New System.Drawing.Point(559, 110)
        Me.LbVehicle_machineno.Name = "LbVehicle_machineno"
        Me.LbVehicle_machineno.Size = New System.Drawing.Size(75, 13)
        Me.LbVehicle_machineno.TabIndex = 610
        Me.LbVehicle_machineno.Text = "เลขเครื่องยนต์"
        '
        'BtnSeekBegin
        '
        Me.BtnSeekBegin.Image = CType(resources.GetObject("BtnSeekBegin.Image"), System.Drawing.Image)
        Me.BtnSeekBegin.Location = New System.Drawing.Point(849, 106)
        Me.BtnSeekBegin.Name = "BtnSeekBegin"
        Me.BtnSeekBegin.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekBegin.TabIndex = 609
        Me.BtnSeekBegin.TabStop = False
        Me.BtnSeekBegin.UseVisualStyleBackColor = True
        '
        'ComboVehicle_province
        '
        Me.ComboVehicle_province.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_province.FormattingEnabled = True
        Me.ComboVehicle_province.Location = New System.Drawing.Point(663, 323)
        Me.ComboVehicle_province.Name = "ComboVehicle_province"
        Me.ComboVehicle_province.Size = New System.Drawing.Size(180, 21)
        Me.ComboVehicle_province.TabIndex = 606
        '
        'LbVehicle_province
        '
        Me.LbVehicle_province.AutoSize = True
        Me.LbVehicle_province.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_province.Location = New System.Drawing.Point(559, 325)
        Me.LbVehicle_province.Name = "LbVehicle_province"
        Me.LbVehicle_province.Size = New System.Drawing.Size(38, 13)
        Me.LbVehicle_province.TabIndex = 607
        Me.LbVehicle_province.Text = "จังหวัด"
        '
        'ComboVehicle_brand
        '
        Me.ComboVehicle_brand.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_brand.FormattingEnabled = True
        Me.ComboVehicle_brand.Location = New System.Drawing.Point(663, 296)
        Me.ComboVehicle_brand.Name = "ComboVehicle_brand"
        Me.ComboVehicle_brand.Size = New System.Drawing.Size(180, 21)
        Me.ComboVehicle_brand.TabIndex = 602
        '
        'LbVehicle_brand
        '
        Me.LbVehicle_brand.AutoSize = True
        Me.LbVehicle_brand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_brand.Location = New System.Drawing.Point(559, 298)
        Me.LbVehicle_brand.Name = "LbVehicle_brand"
        Me.LbVehicle_brand.Size = New System.Drawing.Size(27, 13)
        Me.LbVehicle_brand.TabIndex = 603
        Me.LbVehicle_brand.Text = "ยี่ห้อ"
        '
        'ComboVehicle_part
        '
        Me.ComboVehicle_part.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_part.FormattingEnabled = True
        Me.ComboVehicle_part.Location = New System.Drawing.Point(663, 269)
        Me.ComboVehicle_part.Name = "ComboVehicle_part"
        Me.ComboVehicle_part.Size = New System.Drawing.Size(180, 21)
        Me.ComboVehicle_part.TabIndex = 600
        '
        'LbVehicle_part
        '
        Me.LbVehicle_part.AutoSize = True
        Me.LbVehicle_part.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_part.Location = New System.Drawing.Point(559, 271)
        Me.LbVehicle_part.Name = "LbVehicle_part"
        Me.LbVehicle_part.Size = New System.Drawing.Size(57, 13)
        Me.LbVehicle_part.TabIndex = 601
        Me.LbVehicle_part.Text = "ประเภทรถ"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 242)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype.TabIndex = 598
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(559, 244)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 599
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'ComboVehicle_status
        '
        Me.ComboVehicle_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboVehicle_status.FormattingEnabled = True
        Me.ComboVehicle_status.Items.AddRange(New Object() {"ALL", "1 = ในระยะสัญญา", "2 = ปิดบัญชี", "3 = ยึดยกเลิกสัญญา"})
        Me.ComboVehicle_status.Location = New System.Drawing.Point(663, 188)
        Me.ComboVehicle_status.Name = "ComboVehicle_status"
        Me.ComboVehicle_status.Size = New System.Drawing.Size(180, 21)
        Me.ComboVehicle_status.TabIndex = 596
        '
        'LbVehicle_status
        '
        Me.LbVehicle_status.AutoSize = True
        Me.LbVehicle_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbVehicle_status.Location = New System.Drawing.Point(559, 190)
        Me.LbVehicle_status.Name = "LbVehicle_status"
        Me.LbVehicle_status.Size = New System.Drawing.Size(67, 13)
        Me.LbVehicle_status.TabIndex = 597
        Me.LbVehicle_status.Text = "สถานะสัญญา"
        '
        'ComboStatus
        '
        Me.ComboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStatus.FormattingEnabled = True
        Me.ComboStatus.Items.AddRange(New Object() {"ALL", "I = IN", "O = OUT"})
        Me.ComboStatus.Location = New System.Drawing.Point(663, 215)
        Me.ComboStatus.Name = "ComboStatus"
        Me.ComboStatus.Size = New System.Drawing.Size(180, 21)
        Me.ComboStatus.TabIndex = 592
        '
        'LbStatus
        '
        Me.LbStatus.AutoSize = True
        Me.LbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus.Location = New System.Drawing.Point(559, 217)
        Me.LbStatus.Name = "LbStatus"
        Me.LbStatus.Size = New System.Drawing.Size(64, 13)
        Me.LbStatus.TabIndex = 593
        Me.LbStatus.Text = "สถานะสต๊อก"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton11)
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Controls.Add(Me.RadioButton9)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 385
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(6, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton2.TabIndex = 10
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "รายงานสต๊อกการ์ดหลักทรัพย์เล่มทะเบียนตามเลขทะเบียนรถ"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(6, 254)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(288, 17)
        Me.RadioButton11.TabIndex = 9
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามจังหวัดที่จดทะเบียน"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(6, 231)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(269, 17)
        Me.RadioButton10.TabIndex = 8
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามรหัสสถานที่เก็บ"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(6, 185)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(271, 17)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามวันที่จดทะเบียน"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(6, 208)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(277, 17)
        Me.RadioButton9.TabIndex = 6
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามชนิดการ์ดสินเชื่อ"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(6, 162)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(218, 17)
        Me.RadioButton7.TabIndex = 5
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามยี่ห้อ"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(6, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(248, 17)
        Me.RadioButton6.TabIndex = 4
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามประเภทรถ"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(6, 116)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(299, 17)
        Me.RadioButton5.TabIndex = 3
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามวันที่ครบกำหนดส่งคืน"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(6, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(331, 17)
        Me.RadioButton4.TabIndex = 2
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามเดือนที่ครบกำหนดต่อประกัน"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(6, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(318, 17)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถตามเดือนที่ครบกำหนดต่อภาษี"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 26)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(215, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถคงเหลือ"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Frm_repvehiclereg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repvehiclereg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานหลักทรัพย์เล่มทะเบียนรถ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtVehicle_regis.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtVehicle_regis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDaybegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
