<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_electronic
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbElectronic_SN = New System.Windows.Forms.Label()
        Me.TxtElectronic_SN = New System.Windows.Forms.TextBox()
        Me.BtnSeekElectronic_SN = New System.Windows.Forms.Button()
        Me.LbElectronic_code = New System.Windows.Forms.Label()
        Me.TxtElectronic_code = New System.Windows.Forms.TextBox()
        Me.BtnSeekElectronic_code = New System.Windows.Forms.Button()
        Me.TxtElectronic_part = New System.Windows.Forms.TextBox()
        Me.LbElectronic_brandcode = New System.Windows.Forms.Label()
        Me.TxtElectronic_brandcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekElectronic_brandcode = New System.Windows.Forms.Button()
        Me.TxtElectronic_brand = New System.Windows.Forms.TextBox()
        Me.LbElectronic_model = New System.Windows.Forms.Label()
        Me.TxtElectronic_model = New System.Windows.Forms.TextBox()
        Me.LbElectronic_color = New System.Windows.Forms.Label()
        Me.TxtElectronic_color = New System.Windows.Forms.TextBox()
        Me.LbElectronic_other = New System.Windows.Forms.Label()
        Me.TxtElectronic_other = New System.Windows.Forms.TextBox()
        Me.LbElectronic_status = New System.Windows.Forms.Label()
        Me.ComboElectronic_status = New System.Windows.Forms.ComboBox()
        Me.LbElectronic_cost = New System.Windows.Forms.Label()
        Me.TxtElectronic_cost = New DevExpress.XtraEditors.CalcEdit()
        Me.LbElectronic_price = New System.Windows.Forms.Label()
        Me.TxtElectronic_price = New DevExpress.XtraEditors.CalcEdit()
        Me.LbProfit = New System.Windows.Forms.Label()
        Me.TxtProfit = New DevExpress.XtraEditors.CalcEdit()
        Me.LbElectronic_stock = New System.Windows.Forms.Label()
        Me.ComboElectronic_stock = New System.Windows.Forms.ComboBox()
        Me.LbArcardtype = New System.Windows.Forms.Label()
        Me.ComboArcardtype = New System.Windows.Forms.ComboBox()
        Me.LbRefproduct = New System.Windows.Forms.Label()
        Me.TxtRefproduct = New System.Windows.Forms.TextBox()
        Me.LbElectronic_locationcode = New System.Windows.Forms.Label()
        Me.TxtElectronic_locationcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekElectronic_locationcode = New System.Windows.Forms.Button()
        Me.TxtElectronic_locationdes = New System.Windows.Forms.TextBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 54
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 56
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbElectronic_SN)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_SN)
        Me.TabPage1.Controls.Add(Me.BtnSeekElectronic_SN)
        Me.TabPage1.Controls.Add(Me.LbElectronic_code)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_code)
        Me.TabPage1.Controls.Add(Me.BtnSeekElectronic_code)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_part)
        Me.TabPage1.Controls.Add(Me.LbElectronic_brandcode)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_brandcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekElectronic_brandcode)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_brand)
        Me.TabPage1.Controls.Add(Me.LbElectronic_model)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_model)
        Me.TabPage1.Controls.Add(Me.LbElectronic_color)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_color)
        Me.TabPage1.Controls.Add(Me.LbElectronic_other)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_other)
        Me.TabPage1.Controls.Add(Me.LbElectronic_status)
        Me.TabPage1.Controls.Add(Me.ComboElectronic_status)
        Me.TabPage1.Controls.Add(Me.LbElectronic_cost)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_cost)
        Me.TabPage1.Controls.Add(Me.LbElectronic_price)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_price)
        Me.TabPage1.Controls.Add(Me.LbProfit)
        Me.TabPage1.Controls.Add(Me.TxtProfit)
        Me.TabPage1.Controls.Add(Me.LbElectronic_stock)
        Me.TabPage1.Controls.Add(Me.ComboElectronic_stock)
        Me.TabPage1.Controls.Add(Me.LbArcardtype)
        Me.TabPage1.Controls.Add(Me.ComboArcardtype)
        Me.TabPage1.Controls.Add(Me.LbRefproduct)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.LbElectronic_locationcode)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_locationcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekElectronic_locationcode)
        Me.TabPage1.Controls.Add(Me.TxtElectronic_locationdes)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลเครื่องใช้ไฟฟ้า"
        '
        'LbElectronic_SN
        '
        Me.LbElectronic_SN.AutoSize = True
        Me.LbElectronic_SN.Location = New System.Drawing.Point(8, 18)
        Me.LbElectronic_SN.Name = "LbElectronic_SN"
        Me.LbElectronic_SN.Text = "หมายเลขเครื่อง"
        '
        'TxtElectronic_SN
        '
        Me.TxtElectronic_SN.Location = New System.Drawing.Point(140, 15)
        Me.TxtElectronic_SN.Name = "TxtElectronic_SN"
        Me.TxtElectronic_SN.Size = New System.Drawing.Size(180, 20)
        Me.TxtElectronic_SN.TabIndex = 1
        Me.TxtElectronic_SN.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekElectronic_SN
        '
        Me.BtnSeekElectronic_SN.Location = New System.Drawing.Point(326, 13)
        Me.BtnSeekElectronic_SN.Name = "BtnSeekElectronic_SN"
        Me.BtnSeekElectronic_SN.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekElectronic_SN.TabIndex = 2
        Me.BtnSeekElectronic_SN.TabStop = False
        Me.BtnSeekElectronic_SN.Text = "..."
        Me.BtnSeekElectronic_SN.UseVisualStyleBackColor = True
        '
        'LbElectronic_code
        '
        Me.LbElectronic_code.AutoSize = True
        Me.LbElectronic_code.Location = New System.Drawing.Point(8, 45)
        Me.LbElectronic_code.Name = "LbElectronic_code"
        Me.LbElectronic_code.Text = "รหัสประเภท"
        '
        'TxtElectronic_code
        '
        Me.TxtElectronic_code.Location = New System.Drawing.Point(140, 42)
        Me.TxtElectronic_code.Name = "TxtElectronic_code"
        Me.TxtElectronic_code.Size = New System.Drawing.Size(120, 20)
        Me.TxtElectronic_code.TabIndex = 3
        Me.TxtElectronic_code.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekElectronic_code
        '
        Me.BtnSeekElectronic_code.Location = New System.Drawing.Point(266, 40)
        Me.BtnSeekElectronic_code.Name = "BtnSeekElectronic_code"
        Me.BtnSeekElectronic_code.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekElectronic_code.TabIndex = 4
        Me.BtnSeekElectronic_code.TabStop = False
        Me.BtnSeekElectronic_code.Text = "..."
        Me.BtnSeekElectronic_code.UseVisualStyleBackColor = True
        '
        'TxtElectronic_part
        '
        Me.TxtElectronic_part.Location = New System.Drawing.Point(300, 42)
        Me.TxtElectronic_part.Name = "TxtElectronic_part"
        Me.TxtElectronic_part.Size = New System.Drawing.Size(300, 20)
        Me.TxtElectronic_part.TabIndex = 5
        Me.TxtElectronic_part.ReadOnly = True
        '
        'LbElectronic_brandcode
        '
        Me.LbElectronic_brandcode.AutoSize = True
        Me.LbElectronic_brandcode.Location = New System.Drawing.Point(8, 72)
        Me.LbElectronic_brandcode.Name = "LbElectronic_brandcode"
        Me.LbElectronic_brandcode.Text = "รหัสยี่ห้อ"
        '
        'TxtElectronic_brandcode
        '
        Me.TxtElectronic_brandcode.Location = New System.Drawing.Point(140, 69)
        Me.TxtElectronic_brandcode.Name = "TxtElectronic_brandcode"
        Me.TxtElectronic_brandcode.Size = New System.Drawing.Size(120, 20)
        Me.TxtElectronic_brandcode.TabIndex = 6
        Me.TxtElectronic_brandcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekElectronic_brandcode
        '
        Me.BtnSeekElectronic_brandcode.Location = New System.Drawing.Point(266, 67)
        Me.BtnSeekElectronic_brandcode.Name = "BtnSeekElectronic_brandcode"
        Me.BtnSeekElectronic_brandcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekElectronic_brandcode.TabIndex = 7
        Me.BtnSeekElectronic_brandcode.TabStop = False
        Me.BtnSeekElectronic_brandcode.Text = "..."
        Me.BtnSeekElectronic_brandcode.UseVisualStyleBackColor = True
        '
        'TxtElectronic_brand
        '
        Me.TxtElectronic_brand.Location = New System.Drawing.Point(300, 69)
        Me.TxtElectronic_brand.Name = "TxtElectronic_brand"
        Me.TxtElectronic_brand.Size = New System.Drawing.Size(300, 20)
        Me.TxtElectronic_brand.TabIndex = 8
        Me.TxtElectronic_brand.ReadOnly = True
        '
        'LbElectronic_model
        '
        Me.LbElectronic_model.AutoSize = True
        Me.LbElectronic_model.Location = New System.Drawing.Point(8, 99)
        Me.LbElectronic_model.Name = "LbElectronic_model"
        Me.LbElectronic_model.Text = "รุ่น"
        '
        'TxtElectronic_model
        '
        Me.TxtElectronic_model.Location = New System.Drawing.Point(140, 96)
        Me.TxtElectronic_model.Name = "TxtElectronic_model"
        Me.TxtElectronic_model.Size = New System.Drawing.Size(300, 20)
        Me.TxtElectronic_model.TabIndex = 9
        '
        'LbElectronic_color
        '
        Me.LbElectronic_color.AutoSize = True
        Me.LbElectronic_color.Location = New System.Drawing.Point(8, 126)
        Me.LbElectronic_color.Name = "LbElectronic_color"
        Me.LbElectronic_color.Text = "สี"
        '
        'TxtElectronic_color
        '
        Me.TxtElectronic_color.Location = New System.Drawing.Point(140, 123)
        Me.TxtElectronic_color.Name = "TxtElectronic_color"
        Me.TxtElectronic_color.Size = New System.Drawing.Size(180, 20)
        Me.TxtElectronic_color.TabIndex = 10
        '
        'LbElectronic_other
        '
        Me.LbElectronic_other.AutoSize = True
        Me.LbElectronic_other.Location = New System.Drawing.Point(8, 153)
        Me.LbElectronic_other.Name = "LbElectronic_other"
        Me.LbElectronic_other.Text = "รายละเอียดอื่น ๆ"
        '
        'TxtElectronic_other
        '
        Me.TxtElectronic_other.Location = New System.Drawing.Point(140, 150)
        Me.TxtElectronic_other.Name = "TxtElectronic_other"
        Me.TxtElectronic_other.Size = New System.Drawing.Size(460, 20)
        Me.TxtElectronic_other.TabIndex = 11
        '
        'LbElectronic_status
        '
        Me.LbElectronic_status.AutoSize = True
        Me.LbElectronic_status.Location = New System.Drawing.Point(8, 180)
        Me.LbElectronic_status.Name = "LbElectronic_status"
        Me.LbElectronic_status.Text = "สถานะสินค้า"
        '
        'ComboElectronic_status
        '
        Me.ComboElectronic_status.Location = New System.Drawing.Point(140, 177)
        Me.ComboElectronic_status.Name = "ComboElectronic_status"
        Me.ComboElectronic_status.Size = New System.Drawing.Size(200, 21)
        Me.ComboElectronic_status.TabIndex = 12
        Me.ComboElectronic_status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboElectronic_status.Items.AddRange(New Object() {"1 = ของใหม่", "2 = ของใช้แล้ว", "3 = ยึด", "4 = ต่อแลก", "5 = ฝากขาย", "6 = อื่นๆ"})
        '
        'LbElectronic_cost
        '
        Me.LbElectronic_cost.AutoSize = True
        Me.LbElectronic_cost.Location = New System.Drawing.Point(8, 207)
        Me.LbElectronic_cost.Name = "LbElectronic_cost"
        Me.LbElectronic_cost.Text = "ราคาทุน"
        '
        'TxtElectronic_cost
        '
        Me.TxtElectronic_cost.Location = New System.Drawing.Point(140, 204)
        Me.TxtElectronic_cost.Name = "TxtElectronic_cost"
        Me.TxtElectronic_cost.Size = New System.Drawing.Size(120, 20)
        Me.TxtElectronic_cost.TabIndex = 13
        Me.TxtElectronic_cost.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtElectronic_cost.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbElectronic_price
        '
        Me.LbElectronic_price.AutoSize = True
        Me.LbElectronic_price.Location = New System.Drawing.Point(8, 234)
        Me.LbElectronic_price.Name = "LbElectronic_price"
        Me.LbElectronic_price.Text = "ราคาขาย"
        '
        'TxtElectronic_price
        '
        Me.TxtElectronic_price.Location = New System.Drawing.Point(140, 231)
        Me.TxtElectronic_price.Name = "TxtElectronic_price"
        Me.TxtElectronic_price.Size = New System.Drawing.Size(120, 20)
        Me.TxtElectronic_price.TabIndex = 14
        Me.TxtElectronic_price.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtElectronic_price.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbProfit
        '
        Me.LbProfit.AutoSize = True
        Me.LbProfit.Location = New System.Drawing.Point(8, 261)
        Me.LbProfit.Name = "LbProfit"
        Me.LbProfit.Text = "กำไร"
        '
        'TxtProfit
        '
        Me.TxtProfit.Location = New System.Drawing.Point(140, 258)
        Me.TxtProfit.Name = "TxtProfit"
        Me.TxtProfit.Size = New System.Drawing.Size(120, 20)
        Me.TxtProfit.TabIndex = 15
        Me.TxtProfit.Properties.ReadOnly = True
        Me.TxtProfit.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtProfit.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbElectronic_stock
        '
        Me.LbElectronic_stock.AutoSize = True
        Me.LbElectronic_stock.Location = New System.Drawing.Point(8, 288)
        Me.LbElectronic_stock.Name = "LbElectronic_stock"
        Me.LbElectronic_stock.Text = "ตัดสต๊อก"
        '
        'ComboElectronic_stock
        '
        Me.ComboElectronic_stock.Location = New System.Drawing.Point(140, 285)
        Me.ComboElectronic_stock.Name = "ComboElectronic_stock"
        Me.ComboElectronic_stock.Size = New System.Drawing.Size(200, 21)
        Me.ComboElectronic_stock.TabIndex = 16
        Me.ComboElectronic_stock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboElectronic_stock.Items.AddRange(New Object() {"Y = ตัด", "N = ยังไม่ตัด"})
        '
        'LbArcardtype
        '
        Me.LbArcardtype.AutoSize = True
        Me.LbArcardtype.Location = New System.Drawing.Point(8, 315)
        Me.LbArcardtype.Name = "LbArcardtype"
        Me.LbArcardtype.Text = "ประเภทสัญญา"
        '
        'ComboArcardtype
        '
        Me.ComboArcardtype.Location = New System.Drawing.Point(140, 312)
        Me.ComboArcardtype.Name = "ComboArcardtype"
        Me.ComboArcardtype.Size = New System.Drawing.Size(200, 21)
        Me.ComboArcardtype.TabIndex = 17
        Me.ComboArcardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArcardtype.Items.AddRange(New Object() {"1 = สินเชื่อดอกเบี้ยคงที่", "2 = สินเชื่อลดต้นลดดอก", "3 = สินเชื่อเงินกู้"})
        '
        'LbRefproduct
        '
        Me.LbRefproduct.AutoSize = True
        Me.LbRefproduct.Location = New System.Drawing.Point(360, 315)
        Me.LbRefproduct.Name = "LbRefproduct"
        Me.LbRefproduct.Text = "เลขที่สัญญา"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.Location = New System.Drawing.Point(440, 312)
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(160, 20)
        Me.TxtRefproduct.TabIndex = 18
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'LbElectronic_locationcode
        '
        Me.LbElectronic_locationcode.AutoSize = True
        Me.LbElectronic_locationcode.Location = New System.Drawing.Point(8, 342)
        Me.LbElectronic_locationcode.Name = "LbElectronic_locationcode"
        Me.LbElectronic_locationcode.Text = "สถานที่เก็บ"
        '
        'TxtElectronic_locationcode
        '
        Me.TxtElectronic_locationcode.Location = New System.Drawing.Point(140, 339)
        Me.TxtElectronic_locationcode.Name = "TxtElectronic_locationcode"
        Me.TxtElectronic_locationcode.Size = New System.Drawing.Size(120, 20)
        Me.TxtElectronic_locationcode.TabIndex = 19
        Me.TxtElectronic_locationcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekElectronic_locationcode
        '
        Me.BtnSeekElectronic_locationcode.Location = New System.Drawing.Point(266, 337)
        Me.BtnSeekElectronic_locationcode.Name = "BtnSeekElectronic_locationcode"
        Me.BtnSeekElectronic_locationcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekElectronic_locationcode.TabIndex = 20
        Me.BtnSeekElectronic_locationcode.TabStop = False
        Me.BtnSeekElectronic_locationcode.Text = "..."
        Me.BtnSeekElectronic_locationcode.UseVisualStyleBackColor = True
        '
        'TxtElectronic_locationdes
        '
        Me.TxtElectronic_locationdes.Location = New System.Drawing.Point(300, 339)
        Me.TxtElectronic_locationdes.Name = "TxtElectronic_locationdes"
        Me.TxtElectronic_locationdes.Size = New System.Drawing.Size(300, 20)
        Me.TxtElectronic_locationdes.TabIndex = 21
        Me.TxtElectronic_locationdes.ReadOnly = True
        '
        'Frm_electronic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_electronic"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกหลักทรัพย์ประเภทเครื่องใช้ไฟฟ้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbElectronic_SN As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_SN As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekElectronic_SN As System.Windows.Forms.Button
    Friend WithEvents LbElectronic_code As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_code As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekElectronic_code As System.Windows.Forms.Button
    Friend WithEvents TxtElectronic_part As System.Windows.Forms.TextBox
    Friend WithEvents LbElectronic_brandcode As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_brandcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekElectronic_brandcode As System.Windows.Forms.Button
    Friend WithEvents TxtElectronic_brand As System.Windows.Forms.TextBox
    Friend WithEvents LbElectronic_model As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_model As System.Windows.Forms.TextBox
    Friend WithEvents LbElectronic_color As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_color As System.Windows.Forms.TextBox
    Friend WithEvents LbElectronic_other As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_other As System.Windows.Forms.TextBox
    Friend WithEvents LbElectronic_status As System.Windows.Forms.Label
    Friend WithEvents ComboElectronic_status As System.Windows.Forms.ComboBox
    Friend WithEvents LbElectronic_cost As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_cost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbElectronic_price As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_price As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProfit As System.Windows.Forms.Label
    Friend WithEvents TxtProfit As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbElectronic_stock As System.Windows.Forms.Label
    Friend WithEvents ComboElectronic_stock As System.Windows.Forms.ComboBox
    Friend WithEvents LbArcardtype As System.Windows.Forms.Label
    Friend WithEvents ComboArcardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbRefproduct As System.Windows.Forms.Label
    Friend WithEvents TxtRefproduct As System.Windows.Forms.TextBox
    Friend WithEvents LbElectronic_locationcode As System.Windows.Forms.Label
    Friend WithEvents TxtElectronic_locationcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekElectronic_locationcode As System.Windows.Forms.Button
    Friend WithEvents TxtElectronic_locationdes As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
