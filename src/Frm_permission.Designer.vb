<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_permission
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
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbUsercode = New System.Windows.Forms.Label()
        Me.ComboUsercode = New System.Windows.Forms.ComboBox()
        Me.LbFormname = New System.Windows.Forms.Label()
        Me.ComboFormname = New System.Windows.Forms.ComboBox()
        Me.ChkCanopen = New System.Windows.Forms.CheckBox()
        Me.ChkCanadd = New System.Windows.Forms.CheckBox()
        Me.ChkCanedit = New System.Windows.Forms.CheckBox()
        Me.ChkCandelete = New System.Windows.Forms.CheckBox()
        Me.ChkCanprint = New System.Windows.Forms.CheckBox()
        Me.ChkCandesign = New System.Windows.Forms.CheckBox()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 25)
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
        Me.ToolStripDel.Text = "ลบ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 25)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 551)
        Me.TabControl.TabIndex = 56
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbUsercode)
        Me.TabPage1.Controls.Add(Me.ComboUsercode)
        Me.TabPage1.Controls.Add(Me.LbFormname)
        Me.TabPage1.Controls.Add(Me.ComboFormname)
        Me.TabPage1.Controls.Add(Me.ChkCanopen)
        Me.TabPage1.Controls.Add(Me.ChkCanadd)
        Me.TabPage1.Controls.Add(Me.ChkCanedit)
        Me.TabPage1.Controls.Add(Me.ChkCandelete)
        Me.TabPage1.Controls.Add(Me.ChkCanprint)
        Me.TabPage1.Controls.Add(Me.ChkCandesign)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(996, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "สิทธิ์การใช้งาน"
        '
        'LbUsercode
        '
        Me.LbUsercode.AutoSize = True
        Me.LbUsercode.Location = New System.Drawing.Point(8, 18)
        Me.LbUsercode.Name = "LbUsercode"
        Me.LbUsercode.Text = "รหัสผู้ใช้"
        '
        'ComboUsercode
        '
        Me.ComboUsercode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboUsercode.Location = New System.Drawing.Point(123, 15)
        Me.ComboUsercode.Name = "ComboUsercode"
        Me.ComboUsercode.Size = New System.Drawing.Size(300, 21)
        Me.ComboUsercode.TabIndex = 1
        '
        'LbFormname
        '
        Me.LbFormname.AutoSize = True
        Me.LbFormname.Location = New System.Drawing.Point(8, 45)
        Me.LbFormname.Name = "LbFormname"
        Me.LbFormname.Text = "ชื่อฟอร์ม"
        '
        'ComboFormname
        '
        Me.ComboFormname.Location = New System.Drawing.Point(123, 42)
        Me.ComboFormname.MaxLength = 100
        Me.ComboFormname.Name = "ComboFormname"
        Me.ComboFormname.Size = New System.Drawing.Size(300, 21)
        Me.ComboFormname.TabIndex = 2
        '
        'ChkCanopen
        '
        Me.ChkCanopen.AutoSize = True
        Me.ChkCanopen.Location = New System.Drawing.Point(123, 72)
        Me.ChkCanopen.Name = "ChkCanopen"
        Me.ChkCanopen.TabIndex = 3
        Me.ChkCanopen.Text = "เปิดฟอร์ม"
        '
        'ChkCanadd
        '
        Me.ChkCanadd.AutoSize = True
        Me.ChkCanadd.Location = New System.Drawing.Point(223, 72)
        Me.ChkCanadd.Name = "ChkCanadd"
        Me.ChkCanadd.TabIndex = 4
        Me.ChkCanadd.Text = "เพิ่ม"
        '
        'ChkCanedit
        '
        Me.ChkCanedit.AutoSize = True
        Me.ChkCanedit.Location = New System.Drawing.Point(323, 72)
        Me.ChkCanedit.Name = "ChkCanedit"
        Me.ChkCanedit.TabIndex = 5
        Me.ChkCanedit.Text = "แก้ไข"
        '
        'ChkCandelete
        '
        Me.ChkCandelete.AutoSize = True
        Me.ChkCandelete.Location = New System.Drawing.Point(423, 72)
        Me.ChkCandelete.Name = "ChkCandelete"
        Me.ChkCandelete.TabIndex = 6
        Me.ChkCandelete.Text = "ลบ"
        '
        'ChkCanprint
        '
        Me.ChkCanprint.AutoSize = True
        Me.ChkCanprint.Location = New System.Drawing.Point(523, 72)
        Me.ChkCanprint.Name = "ChkCanprint"
        Me.ChkCanprint.TabIndex = 7
        Me.ChkCanprint.Text = "พิมพ์"
        '
        'ChkCandesign
        '
        Me.ChkCandesign.AutoSize = True
        Me.ChkCandesign.Location = New System.Drawing.Point(623, 72)
        Me.ChkCandesign.Name = "ChkCandesign"
        Me.ChkCandesign.TabIndex = 8
        Me.ChkCandesign.Text = "ออกแบบรายงาน"
        '
        'GridControl
        '
        Me.GridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl.Location = New System.Drawing.Point(11, 100)
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(975, 415)
        Me.GridControl.TabIndex = 9
        '
        'GridView
        '
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        '
        'Frm_permission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_permission"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "กำหนดสิทธิ์การใช้งาน"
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
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbUsercode As System.Windows.Forms.Label
    Friend WithEvents ComboUsercode As System.Windows.Forms.ComboBox
    Friend WithEvents LbFormname As System.Windows.Forms.Label
    Friend WithEvents ComboFormname As System.Windows.Forms.ComboBox
    Friend WithEvents ChkCanopen As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCanadd As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCanedit As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCandelete As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCanprint As System.Windows.Forms.CheckBox
    Friend WithEvents ChkCandesign As System.Windows.Forms.CheckBox
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
