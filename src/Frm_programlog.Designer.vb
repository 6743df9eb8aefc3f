<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_programlog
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
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbBeginday = New System.Windows.Forms.Label()
        Me.TxtBeginday = New DevExpress.XtraEditors.DateEdit()
        Me.LbEndday = New System.Windows.Forms.Label()
        Me.TxtEndday = New DevExpress.XtraEditors.DateEdit()
        Me.LbFormname = New System.Windows.Forms.Label()
        Me.ComboFormname = New System.Windows.Forms.ComboBox()
        Me.LbUsercode = New System.Windows.Forms.Label()
        Me.ComboUsercode = New System.Windows.Forms.ComboBox()
        Me.BtnSeek = New System.Windows.Forms.Button()
        Me.LbClearday = New System.Windows.Forms.Label()
        Me.TxtClearday = New DevExpress.XtraEditors.DateEdit()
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
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDel, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 25)
        Me.ToolStrip.TabIndex = 54
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Text = "ลบประวัติ (F3)"
        Me.ToolStripDel.ToolTipText = "ลบประวัติก่อนวันที่กำหนด"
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
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.TxtBeginday)
        Me.TabPage1.Controls.Add(Me.LbEndday)
        Me.TabPage1.Controls.Add(Me.TxtEndday)
        Me.TabPage1.Controls.Add(Me.LbFormname)
        Me.TabPage1.Controls.Add(Me.ComboFormname)
        Me.TabPage1.Controls.Add(Me.LbUsercode)
        Me.TabPage1.Controls.Add(Me.ComboUsercode)
        Me.TabPage1.Controls.Add(Me.BtnSeek)
        Me.TabPage1.Controls.Add(Me.LbClearday)
        Me.TabPage1.Controls.Add(Me.TxtClearday)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(996, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ประวัติการใช้งานโปรแกรม"
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Location = New System.Drawing.Point(8, 18)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'TxtBeginday
        '
        Me.TxtBeginday.Location = New System.Drawing.Point(100, 15)
        Me.TxtBeginday.Name = "TxtBeginday"
        Me.TxtBeginday.Size = New System.Drawing.Size(120, 20)
        Me.TxtBeginday.TabIndex = 1
        '
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Location = New System.Drawing.Point(240, 18)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'TxtEndday
        '
        Me.TxtEndday.Location = New System.Drawing.Point(320, 15)
        Me.TxtEndday.Name = "TxtEndday"
        Me.TxtEndday.Size = New System.Drawing.Size(120, 20)
        Me.TxtEndday.TabIndex = 2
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
        Me.ComboFormname.Location = New System.Drawing.Point(100, 42)
        Me.ComboFormname.Name = "ComboFormname"
        Me.ComboFormname.Size = New System.Drawing.Size(200, 21)
        Me.ComboFormname.TabIndex = 3
        '
        'LbUsercode
        '
        Me.LbUsercode.AutoSize = True
        Me.LbUsercode.Location = New System.Drawing.Point(320, 45)
        Me.LbUsercode.Name = "LbUsercode"
        Me.LbUsercode.Text = "รหัสผู้ใช้"
        '
        'ComboUsercode
        '
        Me.ComboUsercode.Location = New System.Drawing.Point(400, 42)
        Me.ComboUsercode.Name = "ComboUsercode"
        Me.ComboUsercode.Size = New System.Drawing.Size(120, 21)
        Me.ComboUsercode.TabIndex = 4
        '
        'BtnSeek
        '
        Me.BtnSeek.Location = New System.Drawing.Point(540, 37)
        Me.BtnSeek.Name = "BtnSeek"
        Me.BtnSeek.Size = New System.Drawing.Size(90, 30)
        Me.BtnSeek.TabIndex = 5
        Me.BtnSeek.Text = "ค้นหา"
        Me.BtnSeek.UseVisualStyleBackColor = True
        '
        'LbClearday
        '
        Me.LbClearday.AutoSize = True
        Me.LbClearday.Location = New System.Drawing.Point(680, 18)
        Me.LbClearday.Name = "LbClearday"
        Me.LbClearday.Text = "ลบประวัติก่อนวันที่"
        '
        'TxtClearday
        '
        Me.TxtClearday.Location = New System.Drawing.Point(800, 15)
        Me.TxtClearday.Name = "TxtClearday"
        Me.TxtClearday.Size = New System.Drawing.Size(120, 20)
        Me.TxtClearday.TabIndex = 6
        '
        'GridControl
        '
        Me.GridControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl.Location = New System.Drawing.Point(11, 75)
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(975, 440)
        Me.GridControl.TabIndex = 7
        '
        'GridView
        '
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        '
        'Frm_programlog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_programlog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ประวัติการใช้งานโปรแกรม"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents TxtEndday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbFormname As System.Windows.Forms.Label
    Friend WithEvents ComboFormname As System.Windows.Forms.ComboBox
    Friend WithEvents LbUsercode As System.Windows.Forms.Label
    Friend WithEvents ComboUsercode As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents LbClearday As System.Windows.Forms.Label
    Friend WithEvents TxtClearday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
