<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_showanalysis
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
        Me.ToolStripShow = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbYear = New System.Windows.Forms.Label()
        Me.TxtYear = New System.Windows.Forms.TextBox()
        Me.LbGridStatus = New System.Windows.Forms.Label()
        Me.GridStatus = New System.Windows.Forms.DataGridView()
        Me.LbGridMonth = New System.Windows.Forms.Label()
        Me.GridMonth = New System.Windows.Forms.DataGridView()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripShow, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 25)
        Me.ToolStrip.TabIndex = 0
        '
        'ToolStripShow
        '
        Me.ToolStripShow.Name = "ToolStripShow"
        Me.ToolStripShow.Text = "แสดง (F5)"
        Me.ToolStripShow.ToolTipText = "แสดงข้อมูล"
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
        Me.TabPage1.Controls.Add(Me.LbYear)
        Me.TabPage1.Controls.Add(Me.TxtYear)
        Me.TabPage1.Controls.Add(Me.LbGridStatus)
        Me.TabPage1.Controls.Add(Me.GridStatus)
        Me.TabPage1.Controls.Add(Me.LbGridMonth)
        Me.TabPage1.Controls.Add(Me.GridMonth)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(996, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "วิเคราะห์ข้อมูลสินเชื่อ"
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Location = New System.Drawing.Point(20, 9)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Text = "ประจำปี"
        '
        'TxtYear
        '
        Me.TxtYear.MaxLength = 4
        Me.TxtYear.Location = New System.Drawing.Point(130, 6)
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(80, 20)
        Me.TxtYear.TabIndex = 0
        '
        'LbGridStatus
        '
        Me.LbGridStatus.AutoSize = True
        Me.LbGridStatus.Location = New System.Drawing.Point(20, 38)
        Me.LbGridStatus.Name = "LbGridStatus"
        Me.LbGridStatus.Text = "จำนวนสัญญาและยอดเงินตามชนิดการ์ดและสถานะการ์ด"
        '
        'GridStatus
        '
        Me.GridStatus.AllowUserToAddRows = False
        Me.GridStatus.AllowUserToDeleteRows = False
        Me.GridStatus.Location = New System.Drawing.Point(20, 56)
        Me.GridStatus.Name = "GridStatus"
        Me.GridStatus.ReadOnly = True
        Me.GridStatus.Size = New System.Drawing.Size(950, 200)
        Me.GridStatus.TabStop = False
        '
        'LbGridMonth
        '
        Me.LbGridMonth.AutoSize = True
        Me.LbGridMonth.Location = New System.Drawing.Point(20, 266)
        Me.LbGridMonth.Name = "LbGridMonth"
        Me.LbGridMonth.Text = "จำนวนสัญญาใหม่และยอดรับชำระรายเดือนของปี"
        '
        'GridMonth
        '
        Me.GridMonth.AllowUserToAddRows = False
        Me.GridMonth.AllowUserToDeleteRows = False
        Me.GridMonth.Location = New System.Drawing.Point(20, 284)
        Me.GridMonth.Name = "GridMonth"
        Me.GridMonth.ReadOnly = True
        Me.GridMonth.Size = New System.Drawing.Size(950, 230)
        Me.GridMonth.TabStop = False
        '
        'Frm_showanalysis
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_showanalysis"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "วิเคราะห์ข้อมูลสินเชื่อ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripShow As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbYear As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.TextBox
    Friend WithEvents LbGridStatus As System.Windows.Forms.Label
    Friend WithEvents GridStatus As System.Windows.Forms.DataGridView
    Friend WithEvents LbGridMonth As System.Windows.Forms.Label
    Friend WithEvents GridMonth As System.Windows.Forms.DataGridView
End Class
