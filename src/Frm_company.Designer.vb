<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_company
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_company))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtCompanyname = New System.Windows.Forms.TextBox
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtCompanySname = New System.Windows.Forms.TextBox
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtCompanyaddr1 = New System.Windows.Forms.TextBox
        Me.TxtCompanyaddr2 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtCompanytel = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtCompanyfax = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtCompanymail = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtCompanyweb = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtCompanytax = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtCompanyreg = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtTaxrate = New DevExpress.XtraEditors.CalcEdit
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtCompanybranchcode = New System.Windows.Forms.TextBox
        Me.TxtFinetype2 = New DevExpress.XtraEditors.CalcEdit
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtFinetype3 = New DevExpress.XtraEditors.CalcEdit
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtFinetype1 = New DevExpress.XtraEditors.CalcEdit
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtDayadj = New DevExpress.XtraEditors.CalcEdit
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.TxtLogclear = New DevExpress.XtraEditors.CalcEdit
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.PictureBoxBg = New System.Windows.Forms.PictureBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ComboFinetype = New System.Windows.Forms.ComboBox
        Me.ComboFormcolor = New System.Windows.Forms.ComboBox
        Me.ComboRunningdigit = New System.Windows.Forms.ComboBox
        Me.ComboSeekauto = New System.Windows.Forms.ComboBox
        Me.ComboClearText = New System.Windows.Forms.ComboBox
        Me.ComboRunningdoc = New System.Windows.Forms.ComboBox
        Me.ComboSettax = New System.Windows.Forms.ComboBox
        Me.ToolStrip.SuspendLayout()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFinetype2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFinetype3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFinetype1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDayadj.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "ชื่อกิจการ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "ชื่อย่อกิจการ"
        '
        'TxtCompanyname
        '
        Me.TxtCompanyname.Location = New System.Drawing.Point(183, 15)
        Me.TxtCompanyname.MaxLength = 100
        Me.TxtCompanyname.Name = "TxtCompanyname"
        Me.TxtCompanyname.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanyname.TabIndex = 0
        '
        'TxtCompanySname
        '
        Me.TxtCompanySname.Location = New System.Drawing.Point(183, 41)
        Me.TxtCompanySname.MaxLength = 100
        Me.TxtCompanySname.Name = "TxtCompanySname"
        Me.TxtCompanySname.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanySname.TabIndex = 1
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
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripExit})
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "ที่อยู่"
        '
        'TxtCompanyaddr1
        '
        Me.TxtCompanyaddr1.Location = New System.Drawing.Point(183, 93)
        Me.TxtCompanyaddr1.MaxLength = 200
        Me.TxtCompanyaddr1.Name = "TxtCompanyaddr1"
        Me.TxtCompanyaddr1.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanyaddr1.TabIndex = 3
        '
        'TxtCompanyaddr2
        '
        Me.TxtCompanyaddr2.Location = New System.Drawing.Point(183, 119)
        Me.TxtCompanyaddr2.MaxLength = 200
        Me.TxtCompanyaddr2.Name = "TxtCompanyaddr2"
        Me.TxtCompanyaddr2.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanyaddr2.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "โทรศัพท์"
        '
        'TxtCompanytel
        '
        Me.TxtCompanytel.Location = New System.Drawing.Point(183, 145)
        Me.TxtCompanytel.MaxLength = 100
        Me.TxtCompanytel.Name = "TxtCompanytel"
        Me.TxtCompanytel.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanytel.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 174)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "แฟกซ์"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCompanyfax
        '
        Me.TxtCompanyfax.Location = New System.Drawing.Point(183, 171)
        Me.TxtCompanyfax.MaxLength = 100
        Me.TxtCompanyfax.Name = "TxtCompanyfax"
        Me.TxtCompanyfax.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanyfax.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 200)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 13)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "E-Mail"
        '
        'TxtCompanymail
        '
        Me.TxtCompanymail.Location = New System.Drawing.Point(183, 197)
        Me.TxtCompanymail.MaxLength = 100
        Me.TxtCompanymail.Name = "TxtCompanymail"
        Me.TxtCompanymail.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanymail.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 225)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Website"
        '
        'TxtCompanyweb
        '
        Me.TxtCompanyweb.Location = New System.Drawing.Point(183, 222)
        Me.TxtCompanyweb.MaxLength = 100
        Me.TxtCompanyweb.Name = "TxtCompanyweb"
        Me.TxtCompanyweb.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanyweb.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 251)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(111, 13)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'TxtCompanytax
        '
        Me.TxtCompanytax.Location = New System.Drawing.Point(183, 248)
        Me.TxtCompanytax.MaxLength = 30
        Me.TxtCompanytax.Name = "TxtCompanytax"
        Me.TxtCompanytax.Size = New System.Drawing.Size(156, 20)
        Me.TxtCompanytax.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label9.Location = New System.Drawing.Point(450, 250)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "เลขทะเบียนนิติบุคคล"
        '
        'TxtCompanyreg
        '
        Me.TxtCompanyreg.Location = New System.Drawing.Point(627, 248)
        Me.TxtCompanyreg.MaxLength = 30
        Me.TxtCompanyreg.Name = "TxtCompanyreg"
        Me.TxtCompanyreg.Size = New System.Drawing.Size(156, 20)
        Me.TxtCompanyreg.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 278)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "ชนิดภาษี"
        '
        'TxtTaxrate
        '
        Me.TxtTaxrate.Location = New System.Drawing.Point(627, 274)
        Me.TxtTaxrate.Name = "TxtTaxrate"
        Me.TxtTaxrate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTaxrate.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTaxrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.EditFormat.FormatString = "n2"
        Me.TxtTaxrate.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTaxrate.Properties.Mask.EditMask = "n2"
        Me.TxtTaxrate.Size = New System.Drawing.Size(156, 20)
        Me.TxtTaxrate.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(450, 277)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 141
        Me.Label13.Text = "อัตราภาษี"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 304)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(143, 13)
        Me.Label14.TabIndex = 143
        Me.Label14.Text = "Runing เลขที่เอกสารอัตโนมัติ"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 331)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(171, 13)
        Me.Label15.TabIndex = 145
        Me.Label15.Text = "ล้างข้อความหลังจากบันทึกหรือแก้ไข"
        '
        'OpenFileDialog
        '
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label18.Location = New System.Drawing.Point(450, 303)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(175, 13)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "จน.หลักในการ Runing เลขที่เอกสาร"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 70)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(48, 13)
        Me.Label23.TabIndex = 203
        Me.Label23.Text = "รหัสสาขา"
        '
        'TxtCompanybranchcode
        '
        Me.TxtCompanybranchcode.Location = New System.Drawing.Point(183, 67)
        Me.TxtCompanybranchcode.MaxLength = 30
        Me.TxtCompanybranchcode.Name = "TxtCompanybranchcode"
        Me.TxtCompanybranchcode.Size = New System.Drawing.Size(600, 20)
        Me.TxtCompanybranchcode.TabIndex = 2
        '
        'TxtFinetype2
        '
        Me.TxtFinetype2.Location = New System.Drawing.Point(183, 434)
        Me.TxtFinetype2.Name = "TxtFinetype2"
        Me.TxtFinetype2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFinetype2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFinetype2.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtFinetype2.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFinetype2.Properties.EditFormat.FormatString = "n2"
        Me.TxtFinetype2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFinetype2.Properties.Mask.EditMask = "n2"
        Me.TxtFinetype2.Size = New System.Drawing.Size(156, 20)
        Me.TxtFinetype2.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label22.Location = New System.Drawing.Point(345, 437)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 201
        Me.Label22.Text = "บาท"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label21.Location = New System.Drawing.Point(345, 463)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(15, 13)
        Me.Label21.TabIndex = 200
        Me.Label21.Text = "%"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label19.Location = New System.Drawing.Point(345, 411)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(15, 13)
        Me.Label19.TabIndex = 199
        Me.Label19.Text = "%"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 463)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(101, 13)
        Me.Label17.TabIndex = 198
        Me.Label17.Text = "อัตราค่าปรับแบบที่ 3"
        '
        'TxtFinetype3
        '
        Me.TxtFinetype3.Location = New System.Drawing.Point(183, 460)
        Me.TxtFinetype3.Name = "TxtFinetype3"
        Me.TxtFinetype3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFinetype3.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFinetype3.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtFinetype3.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFinetype3.Properties.EditFormat.FormatString = "n2"
        Me.TxtFinetype3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFinetype3.Properties.Mask.EditMask = "n2"
        Me.TxtFinetype3.Size = New System.Drawing.Size(156, 20)
        Me.TxtFinetype3.TabIndex = 23
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 437)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(104, 13)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "อัตราค่าปรับแบบที่ 2 "
        '
        'TxtFinetype1
        '
        Me.TxtFinetype1.Location = New System.Drawing.Point(183, 408)
        Me.TxtFinetype1.Name = "TxtFinetype1"
        Me.TxtFinetype1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtFinetype1.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtFinetype1.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtFinetype1.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFinetype1.Properties.EditFormat.FormatString = "n2"
        Me.TxtFinetype1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtFinetype1.Properties.Mask.EditMask = "n2"
        Me.TxtFinetype1.Size = New System.Drawing.Size(156, 20)
        Me.TxtFinetype1.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 411)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 13)
        Me.Label11.TabIndex = 193
        Me.Label11.Text = "อัตราค่าปรับแบบที่ 1"
        '
        'TxtDayadj
        '
        Me.TxtDayadj.Location = New System.Drawing.Point(183, 382)
        Me.TxtDayadj.Name = "TxtDayadj"
        Me.TxtDayadj.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDayadj.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDayadj.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtDayadj.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDayadj.Properties.EditFormat.FormatString = "n2"
        Me.TxtDayadj.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtDayadj.Properties.Mask.EditMask = "n2"
        Me.TxtDayadj.Size = New System.Drawing.Size(156, 20)
        Me.TxtDayadj.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 384)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 192
        Me.Label10.Text = "จน.วันที่ปลอดค่าปรับ"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label29.Location = New System.Drawing.Point(450, 330)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(50, 13)
        Me.Label29.TabIndex = 190
        Me.Label29.Text = "สีของเมนู"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 358)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(99, 13)
        Me.Label32.TabIndex = 188
        Me.Label32.Text = "ค้นหาข้อมูลอัตโนมัติ"
        '
        'TxtLogclear
        '
        Me.TxtLogclear.Location = New System.Drawing.Point(627, 354)
        Me.TxtLogclear.Name = "TxtLogclear"
        Me.TxtLogclear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtLogclear.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtLogclear.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLogclear.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLogclear.Properties.EditFormat.FormatString = "n2"
        Me.TxtLogclear.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtLogclear.Properties.Mask.EditMask = "n2"
        Me.TxtLogclear.Size = New System.Drawing.Size(156, 20)
        Me.TxtLogclear.TabIndex = 18
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(450, 357)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(101, 13)
        Me.Label28.TabIndex = 180
        Me.Label28.Text = "จำนวนวันที่เก็บ Log"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.Label20.Location = New System.Drawing.Point(450, 384)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 13)
        Me.Label20.TabIndex = 156
        Me.Label20.Text = "รูปแบบการคิดค่าปรับ"
        '
        'PictureBoxBg
        '
        Me.PictureBoxBg.Image = CType(resources.GetObject("PictureBoxBg.Image"), System.Drawing.Image)
        Me.PictureBoxBg.Location = New System.Drawing.Point(794, 526)
        Me.PictureBoxBg.Name = "PictureBoxBg"
        Me.PictureBoxBg.Size = New System.Drawing.Size(48, 46)
        Me.PictureBoxBg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBg.TabIndex = 386
        Me.PictureBoxBg.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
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
        Me.TabPage1.Controls.Add(Me.ComboFinetype)
        Me.TabPage1.Controls.Add(Me.ComboFormcolor)
        Me.TabPage1.Controls.Add(Me.ComboRunningdigit)
        Me.TabPage1.Controls.Add(Me.ComboSeekauto)
        Me.TabPage1.Controls.Add(Me.ComboClearText)
        Me.TabPage1.Controls.Add(Me.ComboRunningdoc)
        Me.TabPage1.Controls.Add(Me.ComboSettax)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TxtCompanybranchcode)
        Me.TabPage1.Controls.Add(Me.TxtCompanymail)
        Me.TabPage1.Controls.Add(Me.TxtFinetype2)
        Me.TabPage1.Controls.Add(Me.TxtCompanyfax)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.TxtCompanyweb)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.TxtCompanytax)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.TxtFinetype3)
        Me.TabPage1.Controls.Add(Me.TxtCompanyreg)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.TxtFinetype1)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.TxtDayadj)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.TxtTaxrate)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.TxtCompanytel)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.TxtCompanyaddr2)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.TxtCompanyaddr1)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.TxtCompanyname)
        Me.TabPage1.Controls.Add(Me.TxtCompanySname)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.TxtLogclear)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลการตั้งค่าเริ่มต้นระบบ"
        '
        'ComboFinetype
        '
        Me.ComboFinetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFinetype.FormattingEnabled = True
        Me.ComboFinetype.Items.AddRange(New Object() {"0 = ไม่คิดค่าปรับ", "1 = แบบที่ 1", "2 = แบบที่ 2", "3 = แบบที่ 3", "4 = แบบที่ 4"})
        Me.ComboFinetype.Location = New System.Drawing.Point(627, 380)
        Me.ComboFinetype.Name = "ComboFinetype"
        Me.ComboFinetype.Size = New System.Drawing.Size(156, 21)
        Me.ComboFinetype.TabIndex = 20
        '
        'ComboFormcolor
        '
        Me.ComboFormcolor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboFormcolor.FormattingEnabled = True
        Me.ComboFormcolor.Items.AddRange(New Object() {"1 = Black", "2 = Silver", "3 = Blue"})
        Me.ComboFormcolor.Location = New System.Drawing.Point(627, 327)
        Me.ComboFormcolor.Name = "ComboFormcolor"
        Me.ComboFormcolor.Size = New System.Drawing.Size(156, 21)
        Me.ComboFormcolor.TabIndex = 16
        '
        'ComboRunningdigit
        '
        Me.ComboRunningdigit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRunningdigit.FormattingEnabled = True
        Me.ComboRunningdigit.Items.AddRange(New Object() {"3", "4", "5", "6", "7"})
        Me.ComboRunningdigit.Location = New System.Drawing.Point(627, 300)
        Me.ComboRunningdigit.Name = "ComboRunningdigit"
        Me.ComboRunningdigit.Size = New System.Drawing.Size(156, 21)
        Me.ComboRunningdigit.TabIndex = 14
        '
        'ComboSeekauto
        '
        Me.ComboSeekauto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSeekauto.FormattingEnabled = True
        Me.ComboSeekauto.Items.AddRange(New Object() {"Y = ค้นหาข้อมูลอัตโนมัติ", "N = ไม่ค้นหา"})
        Me.ComboSeekauto.Location = New System.Drawing.Point(183, 355)
        Me.ComboSeekauto.Name = "ComboSeekauto"
        Me.ComboSeekauto.Size = New System.Drawing.Size(156, 21)
        Me.ComboSeekauto.TabIndex = 17
        '
        'ComboClearText
        '
        Me.ComboClearText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboClearText.FormattingEnabled = True
        Me.ComboClearText.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboClearText.Location = New System.Drawing.Point(183, 328)
        Me.ComboClearText.Name = "ComboClearText"
        Me.ComboClearText.Size = New System.Drawing.Size(156, 21)
        Me.ComboClearText.TabIndex = 15
        '
        'ComboRunningdoc
        '
        Me.ComboRunningdoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRunningdoc.FormattingEnabled = True
        Me.ComboRunningdoc.Items.AddRange(New Object() {"Y", "N"})
        Me.ComboRunningdoc.Location = New System.Drawing.Point(183, 301)
        Me.ComboRunningdoc.Name = "ComboRunningdoc"
        Me.ComboRunningdoc.Size = New System.Drawing.Size(156, 21)
        Me.ComboRunningdoc.TabIndex = 13
        '
        'ComboSettax
        '
        Me.ComboSettax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSettax.FormattingEnabled = True
        Me.ComboSettax.Items.AddRange(New Object() {"1 = สินค้าแยกภาษี", "2 = สินค้ารวมภาษี", "3 = สินค้าไม่คิดภาษี"})
        Me.ComboSettax.Location = New System.Drawing.Point(183, 274)
        Me.ComboSettax.Name = "ComboSettax"
        Me.ComboSettax.Size = New System.Drawing.Size(156, 21)
        Me.ComboSettax.TabIndex = 11
        '
        'Frm_company
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.PictureBoxBg)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_company"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าเริ่มต้นระบบ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.TxtTaxrate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFinetype2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFinetype3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtFinetype1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDayadj.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtLogclear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyname As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TxtCompanySname As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompanyaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanytel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyfax As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanymail As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyweb As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanytax As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyreg As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtLogclear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents TxtDayadj As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtFinetype3 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtFinetype1 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TxtFinetype2 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanybranchcode As System.Windows.Forms.TextBox
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ComboFinetype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboFormcolor As System.Windows.Forms.ComboBox
    Friend WithEvents ComboRunningdigit As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSeekauto As System.Windows.Forms.ComboBox
    Friend WithEvents ComboClearText As System.Windows.Forms.ComboBox
    Friend WithEvents ComboRunningdoc As System.Windows.Forms.ComboBox
    Friend WithEvents ComboSettax As System.Windows.Forms.ComboBox
End Class
