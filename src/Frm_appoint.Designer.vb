<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_appoint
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
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbDocno = New System.Windows.Forms.Label()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.LbCardtype = New System.Windows.Forms.Label()
        Me.ComboCardtype = New System.Windows.Forms.ComboBox()
        Me.LbContractno = New System.Windows.Forms.Label()
        Me.TxtContractno = New System.Windows.Forms.TextBox()
        Me.BtnSeekContract = New System.Windows.Forms.Button()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.TxtIDCard = New System.Windows.Forms.TextBox()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.LbAppointday = New System.Windows.Forms.Label()
        Me.TxtAppointday = New DevExpress.XtraEditors.DateEdit()
        Me.LbAppointcode = New System.Windows.Forms.Label()
        Me.TxtAppointcode = New System.Windows.Forms.TextBox()
        Me.BtnSeekAppointcode = New System.Windows.Forms.Button()
        Me.TxtAppointdes = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.GridAppoint = New System.Windows.Forms.DataGridView()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridAppoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 25)
        Me.ToolStrip.TabIndex = 0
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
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
        Me.TabControl.TabIndex = 1
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.BtnSeekContract)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.LbAppointday)
        Me.TabPage1.Controls.Add(Me.TxtAppointday)
        Me.TabPage1.Controls.Add(Me.LbAppointcode)
        Me.TabPage1.Controls.Add(Me.TxtAppointcode)
        Me.TabPage1.Controls.Add(Me.BtnSeekAppointcode)
        Me.TabPage1.Controls.Add(Me.TxtAppointdes)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.GridAppoint)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(996, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "บันทึกการนัดหมาย"
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Location = New System.Drawing.Point(20, 23)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'TxtDocno
        '
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtDocno.Location = New System.Drawing.Point(130, 20)
        Me.TxtDocno.MaxLength = 30
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(180, 20)
        Me.TxtDocno.TabIndex = 0
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Location = New System.Drawing.Point(20, 49)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Text = "วันที่บันทึก"
        '
        'TxtDays
        '
        Me.TxtDays.Location = New System.Drawing.Point(130, 46)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Size = New System.Drawing.Size(180, 20)
        Me.TxtDays.TabIndex = 1
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Location = New System.Drawing.Point(20, 75)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.Items.AddRange(New Object() {"1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(130, 72)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype.TabIndex = 2
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Location = New System.Drawing.Point(20, 101)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'TxtContractno
        '
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtContractno.Location = New System.Drawing.Point(130, 98)
        Me.TxtContractno.MaxLength = 30
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(180, 20)
        Me.TxtContractno.TabIndex = 3
        '
        'BtnSeekContract
        '
        Me.BtnSeekContract.Location = New System.Drawing.Point(316, 96)
        Me.BtnSeekContract.Name = "BtnSeekContract"
        Me.BtnSeekContract.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekContract.TabStop = False
        Me.BtnSeekContract.Text = "..."
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Location = New System.Drawing.Point(20, 127)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Text = "ผู้เช่าซื้อ"
        '
        'TxtIDCard
        '
        Me.TxtIDCard.Location = New System.Drawing.Point(130, 124)
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.ReadOnly = True
        Me.TxtIDCard.Size = New System.Drawing.Size(180, 20)
        Me.TxtIDCard.TabStop = False
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(316, 124)
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.ReadOnly = True
        Me.TxtArname.Size = New System.Drawing.Size(300, 20)
        Me.TxtArname.TabStop = False
        '
        'LbAppointday
        '
        Me.LbAppointday.AutoSize = True
        Me.LbAppointday.Location = New System.Drawing.Point(20, 153)
        Me.LbAppointday.Name = "LbAppointday"
        Me.LbAppointday.Text = "วันที่นัดหมาย"
        '
        'TxtAppointday
        '
        Me.TxtAppointday.Location = New System.Drawing.Point(130, 150)
        Me.TxtAppointday.Name = "TxtAppointday"
        Me.TxtAppointday.Size = New System.Drawing.Size(180, 20)
        Me.TxtAppointday.TabIndex = 4
        '
        'LbAppointcode
        '
        Me.LbAppointcode.AutoSize = True
        Me.LbAppointcode.Location = New System.Drawing.Point(20, 179)
        Me.LbAppointcode.Name = "LbAppointcode"
        Me.LbAppointcode.Text = "รหัสการนัดหมาย"
        '
        'TxtAppointcode
        '
        Me.TxtAppointcode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAppointcode.Location = New System.Drawing.Point(130, 176)
        Me.TxtAppointcode.MaxLength = 30
        Me.TxtAppointcode.Name = "TxtAppointcode"
        Me.TxtAppointcode.Size = New System.Drawing.Size(180, 20)
        Me.TxtAppointcode.TabIndex = 5
        '
        'BtnSeekAppointcode
        '
        Me.BtnSeekAppointcode.Location = New System.Drawing.Point(316, 174)
        Me.BtnSeekAppointcode.Name = "BtnSeekAppointcode"
        Me.BtnSeekAppointcode.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekAppointcode.TabStop = False
        Me.BtnSeekAppointcode.Text = "..."
        '
        'TxtAppointdes
        '
        Me.TxtAppointdes.Location = New System.Drawing.Point(349, 176)
        Me.TxtAppointdes.Name = "TxtAppointdes"
        Me.TxtAppointdes.ReadOnly = True
        Me.TxtAppointdes.Size = New System.Drawing.Size(267, 20)
        Me.TxtAppointdes.TabStop = False
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Location = New System.Drawing.Point(20, 205)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Text = "หมายเหตุ"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(130, 202)
        Me.TxtComments.MaxLength = 1000
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(486, 20)
        Me.TxtComments.TabIndex = 6
        '
        'GridAppoint
        '
        Me.GridAppoint.AllowUserToAddRows = False
        Me.GridAppoint.AllowUserToDeleteRows = False
        Me.GridAppoint.Location = New System.Drawing.Point(20, 236)
        Me.GridAppoint.Name = "GridAppoint"
        Me.GridAppoint.ReadOnly = True
        Me.GridAppoint.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridAppoint.Size = New System.Drawing.Size(950, 270)
        Me.GridAppoint.TabStop = False
        '
        'Frm_appoint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_appoint"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกการนัดหมาย"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridAppoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbDocno As System.Windows.Forms.Label
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbContractno As System.Windows.Forms.Label
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekContract As System.Windows.Forms.Button
    Friend WithEvents LbArname As System.Windows.Forms.Label
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents LbAppointday As System.Windows.Forms.Label
    Friend WithEvents TxtAppointday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbAppointcode As System.Windows.Forms.Label
    Friend WithEvents TxtAppointcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekAppointcode As System.Windows.Forms.Button
    Friend WithEvents TxtAppointdes As System.Windows.Forms.TextBox
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents GridAppoint As System.Windows.Forms.DataGridView
End Class
