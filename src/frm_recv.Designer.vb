Partial Class Frm_recv
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_recv))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TxtTimes = New System.Windows.Forms.MaskedTextBox()
        Me.LbTimes = New System.Windows.Forms.Label()
        Me.TxtRefdoc = New System.Windows.Forms.TextBox()
        Me.LbRefdoc = New System.Windows.Forms.Label()
        Me.TxtReasoncode = New System.Windows.Forms.TextBox()
        Me.LbReasoncode = New System.Windows.Forms.Label()
        Me.BtnSeekReasoncode = New System.Windows.Forms.Button()
        Me.BtnRemoveItem = New System.Windows.Forms.Button()
        Me.BtnAddItem = New System.Windows.Forms.Button()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnSeekRefdoc = New System.Windows.Forms.Button()
        Me.BtnSeekRecv = New System.Windows.Forms.Button()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.LbTotalall = New System.Windows.Forms.Label()
        Me.TxtRecvcode = New System.Windows.Forms.TextBox()
        Me.LbRecvcode = New System.Windows.Forms.Label()
        Me.LbRecvname = New System.Windows.Forms.Label()
        Me.TxtRecvname = New System.Windows.Forms.TextBox()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.LbDocno = New System.Windows.Forms.Label()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.BtnRundoc = New System.Windows.Forms.Button()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.LbReasondes = New System.Windows.Forms.Label()
        Me.TxtReasondes = New System.Windows.Forms.TextBox()
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_machineno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpVehicle_machineno = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Vehicle_regno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_code = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_brandcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ARCardtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Refproduct = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_ownername = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_occupant = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationcode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpLocation = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Amount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Vehicle_brand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_part = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_model = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_ownerreg = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vehicle_occupantreg = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Locationdes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpVehicle_machineno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RpLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolStrip.TabIndex = 1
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
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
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
        'TxtTimes
        '
        Me.TxtTimes.Location = New System.Drawing.Point(575, 16)
        Me.TxtTimes.Mask = "00:00:00"
        Me.TxtTimes.Name = "TxtTimes"
        Me.TxtTimes.Size = New System.Drawing.Size(69, 20)
        Me.TxtTimes.TabIndex = 2
        Me.TxtTimes.ValidatingType = GetType(Date)
        '
        'LbTimes
        '
        Me.LbTimes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTimes.Location = New System.Drawing.Point(531, 18)
        Me.LbTimes.Name = "LbTimes"
        Me.LbTimes.Size = New System.Drawing.Size(38, 13)
        Me.LbTimes.TabIndex = 143
        Me.LbTimes.Text = "เวลา"
        Me.LbTimes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtRefdoc
        '
        Me.TxtRefdoc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRefdoc.Location = New System.Drawing.Point(107, 93)
        Me.TxtRefdoc.MaxLength = 30
        Me.TxtRefdoc.Name = "TxtRefdoc"
        Me.TxtRefdoc.Size = New System.Drawing.Size(153, 20)
        Me.TxtRefdoc.TabIndex = 7
        '
        'LbRefdoc
        '
        Me.LbRefdoc.AutoSize = True
        Me.LbRefdoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRefdoc.Location = New System.Drawing.Point(7, 96)
        Me.LbRefdoc.Name = "LbRefdoc"
        Me.LbRefdoc.Size = New System.Drawing.Size(96, 13)
        Me.LbRefdoc.TabIndex = 93
        Me.LbRefdoc.Text = "อ้างถึงเลขที่การเบิก"
        '
        'TxtReasoncode
        '
        Me.TxtReasoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtReasoncode.Location = New System.Drawing.Point(107, 41)
        Me.TxtReasoncode.MaxLength = 30
        Me.TxtReasoncode.Name = "TxtReasoncode"
        Me.TxtReasoncode.Size = New System.Drawing.Size(153, 20)
        Me.TxtReasoncode.TabIndex = 3
        '
        'LbReasoncode
        '
        Me.LbReasoncode.AutoSize = True
        Me.LbReasoncode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReasoncode.Location = New System.Drawing.Point(6, 44)
        Me.LbReasoncode.Name = "LbReasoncode"
        Me.LbReasoncode.Size = New System.Drawing.Size(89, 13)
        Me.LbReasoncode.TabIndex = 91
        Me.LbReasoncode.Text = "รหัสเหตุผลการรับ"
        '
        'BtnSeekReasoncode
        '
        Me.BtnSeekReasoncode.Image = CType(resources.GetObject("BtnSeekReasoncode.Image"), System.Drawing.Image)
        Me.BtnSeekReasoncode.Location = New System.Drawing.Point(266, 39)
        Me.BtnSeekReasoncode.Name = "BtnSeekReasoncode"
        Me.BtnSeekReasoncode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekReasoncode.TabIndex = 90
        Me.BtnSeekReasoncode.TabStop = False
        Me.BtnSeekReasoncode.UseVisualStyleBackColor = True
        '
        'BtnRemoveItem
        '
        Me.BtnRemoveItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRemoveItem.ForeColor = System.Drawing.Color.Red
        Me.BtnRemoveItem.Location = New System.Drawing.Point(43, 487)
        Me.BtnRemoveItem.Name = "BtnRemoveItem"
        Me.BtnRemoveItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnRemoveItem.TabIndex = 88
        Me.BtnRemoveItem.TabStop = False
        Me.BtnRemoveItem.Text = "-"
        Me.BtnRemoveItem.UseVisualStyleBackColor = True
        '
        'BtnAddItem
        '
        Me.BtnAddItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnAddItem.ForeColor = System.Drawing.Color.Blue
        Me.BtnAddItem.Location = New System.Drawing.Point(10, 487)
        Me.BtnAddItem.Name = "BtnAddItem"
        Me.BtnAddItem.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddItem.TabIndex = 87
        Me.BtnAddItem.TabStop = False
        Me.BtnAddItem.Text = "+"
        Me.BtnAddItem.UseVisualStyleBackColor = True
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
        Me.TabControl.TabIndex = 2
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.BtnSeekRefdoc)
        Me.TabPage1.Controls.Add(Me.BtnSeekRecv)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.TxtRecvcode)
        Me.TabPage1.Controls.Add(Me.LbRecvcode)
        Me.TabPage1.Controls.Add(Me.LbRecvname)
        Me.TabPage1.Controls.Add(Me.TxtRecvname)
        Me.TabPage1.Controls.Add(Me.TxtTimes)
        Me.TabPage1.Controls.Add(Me.LbTimes)
        Me.TabPage1.Controls.Add(Me.TxtRefdoc)
        Me.TabPage1.Controls.Add(Me.LbRefdoc)
        Me.TabPage1.Controls.Add(Me.TxtReasoncode)
        Me.TabPage1.Controls.Add(Me.LbReasoncode)
        Me.TabPage1.Controls.Add(Me.BtnSeekReasoncode)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtnRemoveItem)
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.BtnAddItem)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.BtnRundoc)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbReasondes)
        Me.TabPage1.Controls.Add(Me.TxtReasondes)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ข้อมูลการรับหลักทรัพย์เล่มทะเบียนรถ"
        '
        'BtnSeekRefdoc
        '
        Me.BtnSeekRefdoc.Image = CType(resources.GetObject("BtnSeekRefdoc.Image"), System.Drawing.Image)
        Me.BtnSeekRefdoc.Location = New System.Drawing.Point(266, 91)
        Me.BtnSeekRefdoc.Name = "BtnSeekRefdoc"
        Me.BtnSeekRefdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRefdoc.TabIndex = 174
        Me.BtnSeekRefdoc.TabStop = False
        Me.BtnSeekRefdoc.UseVisualStyleBackColor = True
        '
        'BtnSeekRecv
        '
        Me.BtnSeekRecv.Image = CType(resources.GetObject("BtnSeekRecv.Image"), System.Drawing.Image)
        Me.BtnSeekRecv.Location = New System.Drawing.Point(266, 65)
        Me.BtnSeekRecv.Name = "BtnSeekRecv"
        Me.BtnSeekRecv.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRecv.TabIndex = 173
        Me.BtnSeekRecv.TabStop = False
        Me.BtnSeekRecv.UseVisualStyleBackColor = True
        '
        'TxtComments
        '
        Me.TxtComments.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtComments.Location = New System.Drawing.Point(107, 120)
        Me.TxtComments.MaxLength = 255
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(656, 20)
        Me.TxtComments.TabIndex = 8
        '
        'LbComments
        '
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(7, 123)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(63, 13)
        Me.LbComments.TabIndex = 171
        Me.LbComments.Text = "หมายเหตุ"
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalall.Location = New System.Drawing.Point(745, 492)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Size = New System.Drawing.Size(107, 13)
        Me.LbTotalall.TabIndex = 169
        Me.LbTotalall.Text = "รวมเงินค่าดำเนินการ"
        '
        'TxtRecvcode
        '
        Me.TxtRecvcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtRecvcode.Location = New System.Drawing.Point(107, 67)
        Me.TxtRecvcode.MaxLength = 30
        Me.TxtRecvcode.Name = "TxtRecvcode"
        Me.TxtRecvcode.Size = New System.Drawing.Size(153, 20)
        Me.TxtRecvcode.TabIndex = 5
        '
        'LbRecvcode
        '
        Me.LbRecvcode.AutoSize = True
        Me.LbRecvcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRecvcode.Location = New System.Drawing.Point(6, 70)
        Me.LbRecvcode.Name = "LbRecvcode"
        Me.LbRecvcode.Size = New System.Drawing.Size(46, 13)
        Me.LbRecvcode.TabIndex = 168
        Me.LbRecvcode.Text = "รหัสผู้รับ"
        '
        'LbRecvname
        '
        Me.LbRecvname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbRecvname.Location = New System.Drawing.Point(312, 70)
        Me.LbRecvname.Name = "LbRecvname"
        Me.LbRecvname.Size = New System.Drawing.Size(66, 13)
        Me.LbRecvname.TabIndex = 167
        Me.LbRecvname.Text = "ชื่อ"
        Me.LbRecvname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtRecvname
        '
        Me.TxtRecvname.Location = New System.Drawing.Point(384, 67)
        Me.TxtRecvname.MaxLength = 200
        Me.TxtRecvname.Name = "TxtRecvname"
        Me.TxtRecvname.Size = New System.Drawing.Size(379, 20)
        Me.TxtRecvname.TabIndex = 6
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(107, 15)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(153, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDocno.Location = New System.Drawing.Point(7, 18)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Size = New System.Drawing.Size(66, 13)
        Me.LbDocno.TabIndex = 69
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(299, 13)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 3
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'BtnRundoc
        '
        Me.BtnRundoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.BtnRundoc.ForeColor = System.Drawing.Color.Blue
        Me.BtnRundoc.Location = New System.Drawing.Point(266, 13)
        Me.BtnRundoc.Name = "BtnRundoc"
        Me.BtnRundoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnRundoc.TabIndex = 2
        Me.BtnRundoc.TabStop = False
        Me.BtnRundoc.Text = "R"
        Me.BtnRundoc.UseVisualStyleBackColor = True
        '
        'LbDays
        '
        Me.LbDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDays.Location = New System.Drawing.Point(332, 18)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Size = New System.Drawing.Size(46, 13)
        Me.LbDays.TabIndex = 71
        Me.LbDays.Text = "วันที่"
        Me.LbDays.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtDays
        '
        Me.TxtDays.EditValue = Nothing
        Me.TxtDays.Location = New System.Drawing.Point(384, 15)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.TxtDays.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDays.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.TxtDays.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDays.Size = New System.Drawing.Size(141, 20)
        Me.TxtDays.TabIndex = 1
        '
        'LbReasondes
        '
        Me.LbReasondes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbReasondes.Location = New System.Drawing.Point(312, 44)
        Me.LbReasondes.Name = "LbReasondes"
        Me.LbReasondes.Size = New System.Drawing.Size(66, 13)
        Me.LbReasondes.TabIndex = 73
        Me.LbReasondes.Text = "รายละเอียด"
        Me.LbReasondes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TxtReasondes
        '
        Me.TxtReasondes.Location = New System.Drawing.Point(384, 41)
        Me.TxtReasondes.MaxLength = 200
        Me.TxtReasondes.Name = "TxtReasondes"
        Me.TxtReasondes.Size = New System.Drawing.Size(379, 20)
        Me.TxtReasondes.TabIndex = 4
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(866, 489)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalall.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F1)
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalall.Properties.Mask.EditMask = "n2"
        Me.TxtTotalall.Size = New System.Drawing.Size(122, 20)
        Me.TxtTotalall.TabIndex = 11
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(9, 146)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpVehicle_machineno, Me.RepositoryItemCalcEdit1, Me.RpLocation})
        Me.GridControl.Size = New System.Drawing.Size(979, 330)
        Me.GridControl.TabIndex = 9
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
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
        Me.GridView.Appearance.GroupRow.Font = CType(New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold), System.Drawing.Font)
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Vehicle_machineno, Me.Vehicle_regno, Me.Vehicle_code, Me.Vehicle_brandcode, Me.ARCardtype, Me.Refproduct, Me.Vehicle_ownername, Me.Vehicle_occupant, Me.Locationcode, Me.Amount, Me.Vehicle_brand, Me.Vehicle_part, Me.Vehicle_model, Me.Vehicle_ownerreg, Me.Vehicle_occupantreg, Me.Locationdes})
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
        'Item
        '
        Me.Item.Caption = "No."
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Item.OptionsFilter.AllowAutoFilter = False
        Me.Item.OptionsFilter.AllowFilter = False
        '
        'Vehicle_machineno
        '
        Me.Vehicle_machineno.Caption = "เลขเครื่องยนต์"
        Me.Vehicle_machineno.ColumnEdit = Me.RpVehicle_machineno
        Me.Vehicle_machineno.FieldName = "Vehicle_machineno"
        Me.Vehicle_machineno.Name = "Vehicle_machineno"
        Me.Vehicle_machineno.Visible = True
        Me.Vehicle_machineno.VisibleIndex = 0
        Me.Vehicle_machineno.Width = 130
        '
        'RpVehicle_machineno
        '
        Me.RpVehicle_machineno.AutoHeight = False
        Me.RpVehicle_machineno.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpVehicle_machineno.Name = "RpVehicle_machineno"
        '
        'Vehicle_regno
        '
        Me.Vehicle_regno.Caption = "เลขทะเบียน"
        Me.Vehicle_regno.FieldName = "Vehicle_regno"
        Me.Vehicle_regno.Name = "Vehicle_regno"
        Me.Vehicle_regno.OptionsColumn.AllowEdit = False
        Me.Vehicle_regno.OptionsColumn.AllowFocus = False
        Me.Vehicle_regno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Vehicle_regno.OptionsFilter.AllowAutoFilter = False
        Me.Vehicle_regno.OptionsFilter.AllowFilter = False
        Me.Vehicle_regno.Visible = True
        Me.Vehicle_regno.VisibleIndex = 1
        Me.Vehicle_regno.Width = 83
        '
        'Vehicle_code
        '
        Me.Vehicle_code.Caption = "รหัสประเภทรถ"
        Me.Vehicle_code.FieldName = "Vehicle_code"
        Me.Vehicle_code.Name = "Vehicle_code"
        Me.Vehicle_code.OptionsColumn.AllowEdit = False
        Me.Vehicle_code.OptionsColumn.AllowFocus = False
        Me.Vehicle_code.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Vehicle_code.OptionsFilter.AllowAutoFilter = False
        Me.Vehicle_code.OptionsFilter.AllowFilter = False
        Me.Vehicle_code.Visible = True
        Me.Vehicle_code.VisibleIndex = 2
        Me.Vehicle_code.Width = 83
        '
        'Vehicle_brandcode
        '
        Me.Vehicle_brandcode.Caption = "รหัสยี่ห้อ"
        Me.Vehicle_brandcode.FieldName = "Vehicle_brandcode"
        Me.Vehicle_brandcode.Name = "Vehicle_brandcode"
        Me.Vehicle_brandcode.OptionsColumn.AllowEdit = False
        Me.Vehicle_brandcode.OptionsColumn.AllowFocus = False
        Me.Vehicle_brandcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Vehicle_brandcode.OptionsFilter.AllowAutoFilter = False
        Me.Vehicle_brandcode.OptionsFilter.AllowFilter = False
        Me.Vehicle_brandcode.Visible = True
        Me.Vehicle_brandcode.VisibleIndex = 3
        Me.Vehicle_brandcode.Width = 83
        '
        'ARCardtype
        '
        Me.ARCardtype.Caption = "ชนิดการ์ด"
        Me.ARCardtype.FieldName = "ARCardtype"
        Me.ARCardtype.Name = "ARCardtype"
        Me.ARCardtype.OptionsColumn.AllowEdit = False
        Me.ARCardtype.OptionsColumn.AllowFocus = False
        Me.ARCardtype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.ARCardtype.OptionsFilter.AllowAutoFilter = False
        Me.ARCardtype.OptionsFilter.AllowFilter = False
        Me.ARCardtype.Visible = True
        Me.ARCardtype.VisibleIndex = 5
        Me.ARCardtype.Width = 81
        '
        'Refproduct
        '
        Me.Refproduct.Caption = "อ้างถึงเลขที่สัญญา"
        Me.Refproduct.FieldName = "Refproduct"
        Me.Refproduct.Name = "Refproduct"
        Me.Refproduct.OptionsColumn.AllowEdit = False
        Me.Refproduct.OptionsColumn.AllowFocus = False
        Me.Refproduct.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Refproduct.OptionsFilter.AllowAutoFilter = False
        Me.Refproduct.OptionsFilter.AllowFilter = False
        Me.Refproduct.Visible = True
        Me.Refproduct.VisibleIndex = 4
        Me.Refproduct.Width = 92
        '
        'Vehicle_ownername
        '
        Me.Vehicle_ownername.Caption = "ผู้ถือกรรมสิทธิ์"
        Me.Vehicle_ownername.FieldName = "Vehicle_ownername"
        Me.Vehicle_ownername.Name = "Vehicle_ownername"
        Me.Vehicle_ownername.OptionsColumn.AllowEdit = False
        Me.Vehicle_ownername.OptionsColumn.AllowFocus = False
        Me.Vehicle_ownername.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Vehicle_ownername.OptionsFilter.AllowAutoFilter = False
        Me.Vehicle_ownername.OptionsFilter.AllowFilter = False
        Me.Vehicle_ownername.Visible = True
        Me.Vehicle_ownername.VisibleIndex = 6
        Me.Vehicle_ownername.Width = 81
        '
        'Vehicle_occupant
        '
        Me.Vehicle_occupant.Caption = "ผู้ครอบครอง"
        Me.Vehicle_occupant.FieldName = "Vehicle_occupant"
        Me.Vehicle_occupant.Name = "Vehicle_occupant"
        Me.Vehicle_occupant.OptionsColumn.AllowEdit = False
        Me.Vehicle_occupant.OptionsColumn.AllowFocus = False
        Me.Vehicle_occupant.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Vehicle_occupant.OptionsFilter.AllowAutoFilter = False
        Me.Vehicle_occupant.OptionsFilter.AllowFilter = False
        Me.Vehicle_occupant.Width = 81
        '
        'Locationcode
        '
        Me.Locationcode.Caption = "รหัสสถานที่เก็บ"
        Me.Locationcode.ColumnEdit = Me.RpLocation
        Me.Locationcode.FieldName = "Locationcode"
        Me.Locationcode.Name = "Locationcode"
        Me.Locationcode.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Locationcode.OptionsFilter.AllowAutoFilter = False
        Me.Locationcode.OptionsFilter.AllowFilter = False
        Me.Locationcode.Visible = True
        Me.Locationcode.VisibleIndex = 7
        Me.Locationcode.Width = 105
        '
        'RpLocation
        '
        Me.RpLocation.AutoHeight = False
        Me.RpLocation.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RpLocation.Name = "RpLocation"
        '
        'Amount
        '
        Me.Amount.Caption = "ค่าดำเนินการ"
        Me.Amount.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Amount.DisplayFormat.FormatString = "n2"
        Me.Amount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Amount.FieldName = "Amount"
        Me.Amount.Name = "Amount"
        Me.Amount.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Amount.OptionsFilter.AllowAutoFilter = False
        Me.Amount.OptionsFilter.AllowFilter = False
        Me.Amount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Amount.Visible = True
        Me.Amount.VisibleIndex = 8
        Me.Amount.Width = 88
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Vehicle_brand
        '
        Me.Vehicle_brand.Caption = "ยี่ห้อ"
        Me.Vehicle_brand.FieldName = "Vehicle_brand"
        Me.Vehicle_brand.Name = "Vehicle_brand"
        '
        'Vehicle_part
        '
        Me.Vehicle_part.Caption = "ประเภทรถ"
        Me.Vehicle_part.FieldName = "Vehicle_part"
        Me.Vehicle_part.Name = "Vehicle_part"
        '
        'Vehicle_model
        '
        Me.Vehicle_model.Caption = "รุ่น"
        Me.Vehicle_model.FieldName = "Vehicle_model"
        Me.Vehicle_model.Name = "Vehicle_model"
        '
        'Vehicle_ownerreg
        '
        Me.Vehicle_ownerreg.Caption = "เลขที่บัตรประจำตัว"
        Me.Vehicle_ownerreg.FieldName = "Vehicle_ownerreg"
        Me.Vehicle_ownerreg.Name = "Vehicle_ownerreg"
        '
        'Vehicle_occupantreg
        '
        Me.Vehicle_occupantreg.Caption = "เลขที่บัตรประจำตัว"
        Me.Vehicle_occupantreg.FieldName = "Vehicle_occupantreg"
        Me.Vehicle_occupantreg.Name = "Vehicle_occupantreg"
        '
        'Locationdes
        '
        Me.Locationdes.Caption = "รายละเอียด"
        Me.Locationdes.FieldName = "Locationdes"
        Me.Locationdes.Name = "Locationdes"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        '
        'Frm_recv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_recv"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการรับหลักทรัพย์เล่มทะเบียนรถ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtDays.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDays.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtTotalall.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpVehicle_machineno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RpLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
