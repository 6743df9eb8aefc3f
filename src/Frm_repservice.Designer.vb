<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_repservice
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_repservice))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TxtCode2 = New System.Windows.Forms.TextBox()
        Me.BtnSeek2 = New System.Windows.Forms.Button()
        Me.LbContract = New System.Windows.Forms.Label()
        Me.LbTrackcode = New System.Windows.Forms.Label()
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.Txtdayend = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCode1 = New System.Windows.Forms.TextBox()
        Me.LbDayend = New System.Windows.Forms.Label()
        Me.LbDaybegin = New System.Windows.Forms.Label()
        Me.BtnSeek1 = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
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
        Me.ComboStatus = New System.Windows.Forms.ComboBox()
        Me.LbStatus = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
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
        'TxtCode2
        '
        Me.TxtCode2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode2.Location = New System.Drawing.Point(663, 106)
        Me.TxtCode2.MaxLength = 20
        Me.TxtCode2.Name = "TxtCode2"
        Me.TxtCode2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode2.TabIndex = 506
        '
        'BtnSeek2
        '
        Me.BtnSeek2.Image = CType(resources.GetObject("BtnSeek2.Image"), System.Drawing.Image)
        Me.BtnSeek2.Location = New System.Drawing.Point(849, 104)
        Me.BtnSeek2.Name = "BtnSeek2"
        Me.BtnSeek2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek2.TabIndex = 507
        Me.BtnSeek2.TabStop = False
        Me.BtnSeek2.UseVisualStyleBackColor = True
        '
        'LbContract
        '
        Me.LbContract.AutoSize = True
        Me.LbContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContract.Location = New System.Drawing.Point(559, 136)
        Me.LbContract.Name = "LbContract"
        Me.LbContract.Size = New System.Drawing.Size(60, 13)
        Me.LbContract.TabIndex = 505
        Me.LbContract.Text = "เลขที่สัญญา"
        '
        'LbTrackcode
        '
        Me.LbTrackcode.AutoSize = True
        Me.LbTrackcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTrackcode.Location = New System.Drawing.Point(559, 109)
        Me.LbTrackcode.Name = "LbTrackcode"
        Me.LbTrackcode.Size = New System.Drawing.Size(77, 13)
        Me.LbTrackcode.TabIndex = 504
        Me.LbTrackcode.Text = "รหัสการติดตาม"
        '
        'Txtdaybegin
        '
        Me.Txtdaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin.Location = New System.Drawing.Point(663, 27)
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
        Me.Txtdayend.Location = New System.Drawing.Point(663, 53)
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
        Me.TxtCode1.Location = New System.Drawing.Point(663, 133)
        Me.TxtCode1.MaxLength = 20
        Me.TxtCode1.Name = "TxtCode1"
        Me.TxtCode1.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode1.TabIndex = 4
        '
        'LbDayend
        '
        Me.LbDayend.AutoSize = True
        Me.LbDayend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDayend.Location = New System.Drawing.Point(559, 56)
        Me.LbDayend.Name = "LbDayend"
        Me.LbDayend.Size = New System.Drawing.Size(40, 13)
        Me.LbDayend.TabIndex = 351
        Me.LbDayend.Text = "ถึงวันที่"
        '
        'LbDaybegin
        '
        Me.LbDaybegin.AutoSize = True
        Me.LbDaybegin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDaybegin.Location = New System.Drawing.Point(559, 30)
        Me.LbDaybegin.Name = "LbDaybegin"
        Me.LbDaybegin.Size = New System.Drawing.Size(55, 13)
        Me.LbDaybegin.TabIndex = 350
        Me.LbDaybegin.Text = "ตั้งแต่วันที่"
        '
        'BtnSeek1
        '
        Me.BtnSeek1.Image = CType(resources.GetObject("BtnSeek1.Image"), System.Drawing.Image)
        Me.BtnSeek1.Location = New System.Drawing.Point(849, 131)
        Me.BtnSeek1.Name = "BtnSeek1"
        Me.BtnSeek1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek1.TabIndex = 142
        Me.BtnSeek1.TabStop = False
        Me.BtnSeek1.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 384
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 144)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(212, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "รายงานสรุปค่าติดตามหนี้ตามเลขที่สัญญา"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 120)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(229, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "รายงานสรุปค่าติดตามหนี้ตามรหัสการติดตาม"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 96)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(193, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "รายงานค่าติดตามหนี้ตามเลขที่สัญญา"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 72)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(171, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานค่าติดตามหนี้ตามสถานะ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(210, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานค่าติดตามหนี้ตามรหัสการติดตาม"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(164, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานค่าติดตามหนี้ประจำวัน"
        Me.RadioButton1.UseVisualStyleBackColor = True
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
        Me.TabControl.TabIndex = 392
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.ComboStatus)
        Me.TabPage1.Controls.Add(Me.LbStatus)
        Me.TabPage1.Controls.Add(Me.TxtCode2)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbDaybegin)
        Me.TabPage1.Controls.Add(Me.BtnSeek2)
        Me.TabPage1.Controls.Add(Me.LbDayend)
        Me.TabPage1.Controls.Add(Me.BtnSeek1)
        Me.TabPage1.Controls.Add(Me.LbContract)
        Me.TabPage1.Controls.Add(Me.TxtCode1)
        Me.TabPage1.Controls.Add(Me.Txtdayend)
        Me.TabPage1.Controls.Add(Me.LbTrackcode)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานค่าบริการติดตามหนี้"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.FormattingEnabled = True
        Me.ComboCardtype.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 78)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype.TabIndex = 567
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(559, 82)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(54, 13)
        Me.LbCardtype.TabIndex = 566
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'ComboStatus
        '
        Me.ComboStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStatus.FormattingEnabled = True
        Me.ComboStatus.Items.AddRange(New Object() {"Y = ชำระแล้ว", "N = ยังไม่ชำระ"})
        Me.ComboStatus.Location = New System.Drawing.Point(663, 106)
        Me.ComboStatus.Name = "ComboStatus"
        Me.ComboStatus.Size = New System.Drawing.Size(180, 21)
        Me.ComboStatus.TabIndex = 564
        '
        'LbStatus
        '
        Me.LbStatus.AutoSize = True
        Me.LbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus.Location = New System.Drawing.Point(559, 109)
        Me.LbStatus.Name = "LbStatus"
        Me.LbStatus.Size = New System.Drawing.Size(38, 13)
        Me.LbStatus.TabIndex = 508
        Me.LbStatus.Text = "สถานะ"
        '
        'Frm_repservice
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_repservice"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานค่าบริการติดตามหนี้"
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
    Friend WithEvents LbDaybegin As System.Windows.Forms.Label
    Friend WithEvents LbDayend As System.Windows.Forms.Label
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents LbTrackcode As System.Windows.Forms.Label
    Friend WithEvents LbContract As System.Windows.Forms.Label
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbStatus As Label
    Friend WithEvents ComboStatus As ComboBox
    Friend WithEvents LbCardtype As Label
    Friend WithEvents ComboCardtype As ComboBox
End Class
