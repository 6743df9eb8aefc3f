<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_datalogin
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
        Me.LbDatabasetype = New System.Windows.Forms.Label()
        Me.ComboDatabasetype = New System.Windows.Forms.ComboBox()
        Me.LbAccesspath = New System.Windows.Forms.Label()
        Me.TxtAccesspath = New System.Windows.Forms.TextBox()
        Me.LbServername = New System.Windows.Forms.Label()
        Me.TxtServername = New System.Windows.Forms.TextBox()
        Me.LbDatabasename = New System.Windows.Forms.Label()
        Me.TxtDatabasename = New System.Windows.Forms.TextBox()
        Me.LbUser = New System.Windows.Forms.Label()
        Me.TxtUser = New System.Windows.Forms.TextBox()
        Me.LbPassword = New System.Windows.Forms.Label()
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.LbLogintype = New System.Windows.Forms.Label()
        Me.ComboLogintype = New System.Windows.Forms.ComboBox()
        Me.LbSQLServerVersion = New System.Windows.Forms.Label()
        Me.TxtSQLServerVersion = New System.Windows.Forms.TextBox()
        Me.ChkConnect = New System.Windows.Forms.CheckBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.LbDatabasetype)
        Me.GroupBox.Controls.Add(Me.ComboDatabasetype)
        Me.GroupBox.Controls.Add(Me.LbAccesspath)
        Me.GroupBox.Controls.Add(Me.TxtAccesspath)
        Me.GroupBox.Controls.Add(Me.LbServername)
        Me.GroupBox.Controls.Add(Me.TxtServername)
        Me.GroupBox.Controls.Add(Me.LbDatabasename)
        Me.GroupBox.Controls.Add(Me.TxtDatabasename)
        Me.GroupBox.Controls.Add(Me.LbUser)
        Me.GroupBox.Controls.Add(Me.TxtUser)
        Me.GroupBox.Controls.Add(Me.LbPassword)
        Me.GroupBox.Controls.Add(Me.TxtPassword)
        Me.GroupBox.Controls.Add(Me.LbLogintype)
        Me.GroupBox.Controls.Add(Me.ComboLogintype)
        Me.GroupBox.Controls.Add(Me.LbSQLServerVersion)
        Me.GroupBox.Controls.Add(Me.TxtSQLServerVersion)
        Me.GroupBox.Controls.Add(Me.ChkConnect)
        Me.GroupBox.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(420, 295)
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "การเชื่อมต่อฐานข้อมูล"
        '
        'LbDatabasetype
        '
        Me.LbDatabasetype.Location = New System.Drawing.Point(12, 25)
        Me.LbDatabasetype.Name = "LbDatabasetype"
        Me.LbDatabasetype.Size = New System.Drawing.Size(140, 20)
        Me.LbDatabasetype.Text = "ชนิดฐานข้อมูล"
        '
        'ComboDatabasetype
        '
        Me.ComboDatabasetype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboDatabasetype.Items.AddRange(New Object() {"0 = Microsoft Access", "1 = Microsoft SQL Server", "2 = MySQL"})
        Me.ComboDatabasetype.Location = New System.Drawing.Point(155, 22)
        Me.ComboDatabasetype.Name = "ComboDatabasetype"
        Me.ComboDatabasetype.Size = New System.Drawing.Size(250, 20)
        Me.ComboDatabasetype.TabIndex = 0
        '
        'LbAccesspath
        '
        Me.LbAccesspath.Location = New System.Drawing.Point(12, 55)
        Me.LbAccesspath.Name = "LbAccesspath"
        Me.LbAccesspath.Size = New System.Drawing.Size(140, 20)
        Me.LbAccesspath.Text = "ไฟล์ Access"
        '
        'TxtAccesspath
        '
        Me.TxtAccesspath.Location = New System.Drawing.Point(155, 52)
        Me.TxtAccesspath.Name = "TxtAccesspath"
        Me.TxtAccesspath.Size = New System.Drawing.Size(250, 20)
        Me.TxtAccesspath.TabIndex = 1
        '
        'LbServername
        '
        Me.LbServername.Location = New System.Drawing.Point(12, 85)
        Me.LbServername.Name = "LbServername"
        Me.LbServername.Size = New System.Drawing.Size(140, 20)
        Me.LbServername.Text = "ชื่อเซิร์ฟเวอร์"
        '
        'TxtServername
        '
        Me.TxtServername.Location = New System.Drawing.Point(155, 82)
        Me.TxtServername.Name = "TxtServername"
        Me.TxtServername.Size = New System.Drawing.Size(250, 20)
        Me.TxtServername.TabIndex = 2
        '
        'LbDatabasename
        '
        Me.LbDatabasename.Location = New System.Drawing.Point(12, 115)
        Me.LbDatabasename.Name = "LbDatabasename"
        Me.LbDatabasename.Size = New System.Drawing.Size(140, 20)
        Me.LbDatabasename.Text = "ชื่อฐานข้อมูล"
        '
        'TxtDatabasename
        '
        Me.TxtDatabasename.Location = New System.Drawing.Point(155, 112)
        Me.TxtDatabasename.Name = "TxtDatabasename"
        Me.TxtDatabasename.Size = New System.Drawing.Size(250, 20)
        Me.TxtDatabasename.TabIndex = 3
        '
        'LbUser
        '
        Me.LbUser.Location = New System.Drawing.Point(12, 145)
        Me.LbUser.Name = "LbUser"
        Me.LbUser.Size = New System.Drawing.Size(140, 20)
        Me.LbUser.Text = "ชื่อผู้ใช้"
        '
        'TxtUser
        '
        Me.TxtUser.Location = New System.Drawing.Point(155, 142)
        Me.TxtUser.Name = "TxtUser"
        Me.TxtUser.Size = New System.Drawing.Size(250, 20)
        Me.TxtUser.TabIndex = 4
        '
        'LbPassword
        '
        Me.LbPassword.Location = New System.Drawing.Point(12, 175)
        Me.LbPassword.Name = "LbPassword"
        Me.LbPassword.Size = New System.Drawing.Size(140, 20)
        Me.LbPassword.Text = "รหัสผ่าน"
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(155, 172)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.Size = New System.Drawing.Size(250, 20)
        Me.TxtPassword.TabIndex = 5
        '
        'LbLogintype
        '
        Me.LbLogintype.Location = New System.Drawing.Point(12, 205)
        Me.LbLogintype.Name = "LbLogintype"
        Me.LbLogintype.Size = New System.Drawing.Size(140, 20)
        Me.LbLogintype.Text = "การเข้าใช้ SQL Server"
        '
        'ComboLogintype
        '
        Me.ComboLogintype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLogintype.Items.AddRange(New Object() {"S = SQL Server Authentication", "W = Windows Authentication"})
        Me.ComboLogintype.Location = New System.Drawing.Point(155, 202)
        Me.ComboLogintype.Name = "ComboLogintype"
        Me.ComboLogintype.Size = New System.Drawing.Size(250, 20)
        Me.ComboLogintype.TabIndex = 6
        '
        'LbSQLServerVersion
        '
        Me.LbSQLServerVersion.Location = New System.Drawing.Point(12, 235)
        Me.LbSQLServerVersion.Name = "LbSQLServerVersion"
        Me.LbSQLServerVersion.Size = New System.Drawing.Size(140, 20)
        Me.LbSQLServerVersion.Text = "เวอร์ชัน SQL Server"
        '
        'TxtSQLServerVersion
        '
        Me.TxtSQLServerVersion.Location = New System.Drawing.Point(155, 232)
        Me.TxtSQLServerVersion.Name = "TxtSQLServerVersion"
        Me.TxtSQLServerVersion.Size = New System.Drawing.Size(250, 20)
        Me.TxtSQLServerVersion.TabIndex = 7
        '
        'ChkConnect
        '
        Me.ChkConnect.Location = New System.Drawing.Point(155, 262)
        Me.ChkConnect.Name = "ChkConnect"
        Me.ChkConnect.Size = New System.Drawing.Size(250, 20)
        Me.ChkConnect.TabIndex = 8
        Me.ChkConnect.Text = "เชื่อมต่อฐานข้อมูลเมื่อเปิดโปรแกรม"
        '
        'BtnSave
        '
        Me.BtnSave.Location = New System.Drawing.Point(9, 309)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(110, 44)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "บันทึก (F2)"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(319, 309)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(110, 44)
        Me.BtnClose.TabIndex = 10
        Me.BtnClose.Text = "ออก (F9)"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'Frm_datalogin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(438, 363)
        Me.Controls.Add(Me.GroupBox)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_datalogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ตั้งค่าการเชื่อมต่อฐานข้อมูล"
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents LbDatabasetype As System.Windows.Forms.Label
    Friend WithEvents ComboDatabasetype As System.Windows.Forms.ComboBox
    Friend WithEvents LbAccesspath As System.Windows.Forms.Label
    Friend WithEvents TxtAccesspath As System.Windows.Forms.TextBox
    Friend WithEvents LbServername As System.Windows.Forms.Label
    Friend WithEvents TxtServername As System.Windows.Forms.TextBox
    Friend WithEvents LbDatabasename As System.Windows.Forms.Label
    Friend WithEvents TxtDatabasename As System.Windows.Forms.TextBox
    Friend WithEvents LbUser As System.Windows.Forms.Label
    Friend WithEvents TxtUser As System.Windows.Forms.TextBox
    Friend WithEvents LbPassword As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents LbLogintype As System.Windows.Forms.Label
    Friend WithEvents ComboLogintype As System.Windows.Forms.ComboBox
    Friend WithEvents LbSQLServerVersion As System.Windows.Forms.Label
    Friend WithEvents TxtSQLServerVersion As System.Windows.Forms.TextBox
    Friend WithEvents ChkConnect As System.Windows.Forms.CheckBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
End Class
