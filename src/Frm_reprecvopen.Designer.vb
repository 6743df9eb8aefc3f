<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_reprecvopen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reprecvopen))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.Txtdayend = New DevExpress.XtraEditors.DateEdit()
        Me.LbEndday = New System.Windows.Forms.Label()
        Me.LbBeginday = New System.Windows.Forms.Label()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ChkClose = New System.Windows.Forms.CheckBox()
        Me.LbCode2 = New System.Windows.Forms.Label()
        Me.BtnSeek2 = New System.Windows.Forms.Button()
        Me.TxtCode2 = New System.Windows.Forms.TextBox()
        Me.LbCode1 = New System.Windows.Forms.Label()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.TxtCode1 = New System.Windows.Forms.TextBox()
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
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday.Location = New System.Drawing.Point(559, 56)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday.TabIndex = 351
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday.Location = New System.Drawing.Point(559, 30)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday.TabIndex = 350
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton11)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton10)
        Me.GroupBox.Controls.Add(Me.RadioButton9)
        Me.GroupBox.Controls.Add(Me.RadioButton8)
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 384
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 254)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(313, 17)
        Me.RadioButton11.TabIndex = 10
        Me.RadioButton11.Text = "รายงานรายละเอียดการเบิกหลักทรัพย์เล่มทะเบียนรถประจำวัน"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(307, 17)
        Me.RadioButton5.TabIndex = 9
        Me.RadioButton5.Text = "รายงานรายละเอียดการรับหลักทรัพย์เล่มทะเบียนรถประจำวัน"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 231)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(290, 17)
        Me.RadioButton10.TabIndex = 8
        Me.RadioButton10.Text = "รายงานการเบิกหลักทรัพย์เล่มทะเบียนรถตามรหัสผู้บันทึก"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 208)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(321, 17)
        Me.RadioButton9.TabIndex = 7
        Me.RadioButton9.Text = "รายงานการเบิกหลักทรัพย์เล่มทะเบียนรถตามสถานะการปิดบัญชี"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 185)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(306, 17)
        Me.RadioButton8.TabIndex = 6
        Me.RadioButton8.Text = "รายงานการเบิกหลักทรัพย์เล่มทะเบียนรถตามรหัสสถานที่เก็บ"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(286, 17)
        Me.RadioButton7.TabIndex = 5
        Me.RadioButton7.Text = "รายงานการเบิกหลักทรัพย์เล่มทะเบียนรถตามรหัสเหตุผล"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(259, 17)
        Me.RadioButton6.TabIndex = 4
        Me.RadioButton6.Text = "รายงานการเบิกหลักทรัพย์เล่มทะเบียนรถประจำวัน"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(284, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "รายงานการรับหลักทรัพย์เล่มทะเบียนรถตามรหัสผู้บันทึก"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(300, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานการรับหลักทรัพย์เล่มทะเบียนรถตามรหัสสถานที่เก็บ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(280, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานการรับหลักทรัพย์เล่มทะเบียนรถตามรหัสเหตุผล"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(253, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานการรับหลักทรัพย์เล่มทะเบียนรถประจำวัน"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.ChkClose)
        Me.TabPage1.Controls.Add(Me.LbCode2)
        Me.TabPage1.Controls.Add(Me.BtnSeek2)
        Me.TabPage1.Controls.Add(Me.TxtCode2)
        Me.TabPage1.Controls.Add(Me.LbCode1)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.TxtCode1)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.LbEndday)
        Me.TabPage1.Controls.Add(Me.Txtdayend)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานการรับ/เบิกหลักทรัพย์เล่มทะเบียนรถ"
        '
        'ChkClose
        '
        Me.ChkClose.AutoSize = True
        Me.ChkClose.Checked = True
        Me.ChkClose.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkClose.Location = New System.Drawing.Point(663, 81)
        Me.ChkClose.Name = "ChkClose"
        Me.ChkClose.Size = New System.Drawing.Size(101, 17)
        Me.ChkClose.TabIndex = 510
        Me.ChkClose.Text = "เบิกเพื่อปิดบัญชี"
        Me.ChkClose.UseVisualStyleBackColor = True
        '
        'LbCode2
        '
        Me.LbCode2.AutoSize = True
        Me.LbCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCode2.Location = New System.Drawing.Point(559, 108)
        Me.LbCode2.Name = "LbCode2"
        Me.LbCode2.Size = New System.Drawing.Size(19, 13)
        Me.LbCode2.TabIndex = 509
        Me.LbCode2.Text = "ถึง"
        '
        'BtnSeek2
        '
        Me.BtnSeek2.Image = CType(resources.GetObject("BtnSeek2.Image"), System.Drawing.Image)
        Me.BtnSeek2.Location = New System.Drawing.Point(853, 103)
        Me.BtnSeek2.Name = "BtnSeek2"
        Me.BtnSeek2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek2.TabIndex = 508
        Me.BtnSeek2.TabStop = False
        Me.BtnSeek2.UseVisualStyleBackColor = True
        '
        'TxtCode2
        '
        Me.TxtCode2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode2.Location = New System.Drawing.Point(663, 105)
        Me.TxtCode2.MaxLength = 15
        Me.TxtCode2.Name = "TxtCode2"
        Me.TxtCode2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode2.TabIndex = 4
        '
        'LbCode1
        '
        Me.LbCode1.AutoSize = True
        Me.LbCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCode1.Location = New System.Drawing.Point(559, 82)
        Me.LbCode1.Name = "LbCode1"
        Me.LbCode1.Size = New System.Drawing.Size(53, 13)
        Me.LbCode1.TabIndex = 506
        Me.LbCode1.Text = "ตั้งแต่รหัส"
        '
        'BtnSeek
        '
        Me.BtnSeek.Image = CType(resources.GetObject("BtnSeek.Image"), System.Drawing.Image)
        Me.BtnSeek.Location = New System.Drawing.Point(853, 77)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek.TabIndex = 505
        Me.BtnSeek.TabStop = False
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'TxtCode1
        '
        Me.TxtCode1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode1.Location = New System.Drawing.Point(663, 79)
        Me.TxtCode1.MaxLength = 15
        Me.TxtCode1.Name = "TxtCode1"
        Me.TxtCode1.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode1.TabIndex = 3
        '
        'Frm_reprecvopen
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reprecvopen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานการรับ/เบิกหลักทรัพย์เล่มทะเบียนรถ"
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
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbCode2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents LbCode1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkClose As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
End Class
