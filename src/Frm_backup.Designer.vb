<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_backup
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
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbDatabase = New System.Windows.Forms.Label()
        Me.LbShowDatabase = New System.Windows.Forms.Label()
        Me.LbBackupfile = New System.Windows.Forms.Label()
        Me.TxtBackupfile = New System.Windows.Forms.TextBox()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(640, 25)
        Me.ToolStrip.TabIndex = 54
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Text = "สำรองข้อมูล (F2)"
        Me.ToolStripSave.ToolTipText = "สำรองฐานข้อมูล"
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
        Me.TabControl.Size = New System.Drawing.Size(640, 125)
        Me.TabControl.TabIndex = 56
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbDatabase)
        Me.TabPage1.Controls.Add(Me.LbShowDatabase)
        Me.TabPage1.Controls.Add(Me.LbBackupfile)
        Me.TabPage1.Controls.Add(Me.TxtBackupfile)
        Me.TabPage1.Controls.Add(Me.BtnBrowse)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(632, 99)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "สำรองข้อมูล"
        '
        'LbDatabase
        '
        Me.LbDatabase.AutoSize = True
        Me.LbDatabase.Location = New System.Drawing.Point(8, 18)
        Me.LbDatabase.Name = "LbDatabase"
        Me.LbDatabase.Text = "ฐานข้อมูล"
        '
        'LbShowDatabase
        '
        Me.LbShowDatabase.AutoSize = True
        Me.LbShowDatabase.Location = New System.Drawing.Point(123, 18)
        Me.LbShowDatabase.Name = "LbShowDatabase"
        '
        'LbBackupfile
        '
        Me.LbBackupfile.AutoSize = True
        Me.LbBackupfile.Location = New System.Drawing.Point(8, 45)
        Me.LbBackupfile.Name = "LbBackupfile"
        Me.LbBackupfile.Text = "สำรองไปที่ไฟล์"
        '
        'TxtBackupfile
        '
        Me.TxtBackupfile.Location = New System.Drawing.Point(123, 42)
        Me.TxtBackupfile.Name = "TxtBackupfile"
        Me.TxtBackupfile.Size = New System.Drawing.Size(460, 20)
        Me.TxtBackupfile.TabIndex = 1
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Location = New System.Drawing.Point(589, 40)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(27, 23)
        Me.BtnBrowse.TabIndex = 2
        Me.BtnBrowse.TabStop = False
        Me.BtnBrowse.Text = "..."
        Me.BtnBrowse.UseVisualStyleBackColor = True
        '
        'Frm_backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 150)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "สำรองข้อมูล"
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
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbDatabase As System.Windows.Forms.Label
    Friend WithEvents LbShowDatabase As System.Windows.Forms.Label
    Friend WithEvents LbBackupfile As System.Windows.Forms.Label
    Friend WithEvents TxtBackupfile As System.Windows.Forms.TextBox
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
