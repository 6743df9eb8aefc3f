<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_login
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.LbUsercode = New System.Windows.Forms.Label()
        Me.TxtUsercode = New System.Windows.Forms.TextBox()
        Me.LbPassword = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.BtnLogin = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.LbUsercode)
        Me.GroupBox.Controls.Add(Me.TxtUsercode)
        Me.GroupBox.Controls.Add(Me.LbPassword)
        Me.GroupBox.Controls.Add(Me.TxtPassword)
        Me.GroupBox.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(286, 90)
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เข้าสู่ระบบ"
        '
        'LbUsercode
        '
        Me.LbUsercode.Location = New System.Drawing.Point(12, 25)
        Me.LbUsercode.Name = "LbUsercode"
        Me.LbUsercode.Size = New System.Drawing.Size(90, 20)
        Me.LbUsercode.Text = "รหัสผู้ใช้"
        '
        'TxtUsercode
        '
        Me.TxtUsercode.Location = New System.Drawing.Point(105, 22)
        Me.TxtUsercode.MaxLength = 50
        Me.TxtUsercode.Name = "TxtUsercode"
        Me.TxtUsercode.Size = New System.Drawing.Size(165, 20)
        Me.TxtUsercode.TabIndex = 0
        '
        'LbPassword
        '
        Me.LbPassword.Location = New System.Drawing.Point(12, 56)
        Me.LbPassword.Name = "LbPassword"
        Me.LbPassword.Size = New System.Drawing.Size(90, 20)
        Me.LbPassword.Text = "รหัสผ่าน"
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(105, 53)
        Me.TxtPassword.MaxLength = 50
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.Size = New System.Drawing.Size(165, 20)
        Me.TxtPassword.TabIndex = 1
        '
        'BtnLogin
        '
        Me.BtnLogin.Location = New System.Drawing.Point(9, 104)
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.Size = New System.Drawing.Size(110, 44)
        Me.BtnLogin.TabIndex = 2
        Me.BtnLogin.Text = "ตกลง (F2)"
        Me.BtnLogin.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(185, 104)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 44)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "ออก (F9)"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm_login
        '
        Me.AcceptButton = Me.BtnLogin
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(304, 158)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.BtnLogin)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_login"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "เข้าสู่ระบบ"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LbUsercode As System.Windows.Forms.Label
    Friend WithEvents TxtUsercode As System.Windows.Forms.TextBox
    Friend WithEvents LbPassword As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents BtnLogin As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
