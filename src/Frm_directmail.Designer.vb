<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_directmail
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
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.LbPrinttype = New System.Windows.Forms.Label()
        Me.ComboPrinttype = New System.Windows.Forms.ComboBox()
        Me.LbBeginday = New System.Windows.Forms.Label()
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.LbEndday = New System.Windows.Forms.Label()
        Me.Txtdayend = New DevExpress.XtraEditors.DateEdit()
        Me.LbCardtype = New System.Windows.Forms.Label()
        Me.ComboCardtype = New System.Windows.Forms.ComboBox()
        Me.LbStatus = New System.Windows.Forms.Label()
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox()
        Me.LbBegincode = New System.Windows.Forms.Label()
        Me.TxtCode1 = New System.Windows.Forms.TextBox()
        Me.BtnSeek1 = New System.Windows.Forms.Button()
        Me.LbEndcode = New System.Windows.Forms.Label()
        Me.TxtCode2 = New System.Windows.Forms.TextBox()
        Me.BtnSeek2 = New System.Windows.Forms.Button()
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 25)
        Me.ToolStrip.TabIndex = 0
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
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
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.LbPrinttype)
        Me.TabPage1.Controls.Add(Me.ComboPrinttype)
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.Controls.Add(Me.LbEndday)
        Me.TabPage1.Controls.Add(Me.Txtdayend)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbStatus)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Controls.Add(Me.LbBegincode)
        Me.TabPage1.Controls.Add(Me.TxtCode1)
        Me.TabPage1.Controls.Add(Me.BtnSeek1)
        Me.TabPage1.Controls.Add(Me.LbEndcode)
        Me.TabPage1.Controls.Add(Me.TxtCode2)
        Me.TabPage1.Controls.Add(Me.BtnSeek2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(996, 525)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "พิมพ์จดหมายถึงลูกค้า"
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "จดหมายถึงลูกค้าตามรหัสผู้เช่าซื้อ"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 48)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "จดหมายถึงลูกค้าตามวันที่ทำสัญญา"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 72)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "จดหมายถึงลูกค้าตามรหัสพนักงานเก็บเงิน"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 96)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "จดหมายถึงลูกค้าตามเขตการเก็บเงิน"
        '
        'LbPrinttype
        '
        Me.LbPrinttype.AutoSize = True
        Me.LbPrinttype.Location = New System.Drawing.Point(559, 30)
        Me.LbPrinttype.Name = "LbPrinttype"
        Me.LbPrinttype.Text = "รูปแบบการพิมพ์"
        '
        'ComboPrinttype
        '
        Me.ComboPrinttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPrinttype.Items.AddRange(New Object() {"1 = ฉลากจ่าหน้าซอง", "2 = จดหมาย"})
        Me.ComboPrinttype.Location = New System.Drawing.Point(663, 27)
        Me.ComboPrinttype.Name = "ComboPrinttype"
        Me.ComboPrinttype.Size = New System.Drawing.Size(180, 21)
        Me.ComboPrinttype.TabIndex = 0
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Location = New System.Drawing.Point(559, 56)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'Txtdaybegin
        '
        Me.Txtdaybegin.Location = New System.Drawing.Point(663, 53)
        Me.Txtdaybegin.Name = "Txtdaybegin"
        Me.Txtdaybegin.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin.TabIndex = 1
        '
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Location = New System.Drawing.Point(559, 82)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'Txtdayend
        '
        Me.Txtdayend.Location = New System.Drawing.Point(663, 79)
        Me.Txtdayend.Name = "Txtdayend"
        Me.Txtdayend.Size = New System.Drawing.Size(180, 20)
        Me.Txtdayend.TabIndex = 2
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Location = New System.Drawing.Point(559, 108)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Text = "ชนิดการ์ด"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.Items.AddRange(New Object() {"ALL", "1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        Me.ComboCardtype.Location = New System.Drawing.Point(663, 105)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardtype.TabIndex = 3
        '
        'LbStatus
        '
        Me.LbStatus.AutoSize = True
        Me.LbStatus.Location = New System.Drawing.Point(559, 134)
        Me.LbStatus.Name = "LbStatus"
        Me.LbStatus.Text = "สถานะการ์ด"
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก", "ALL"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(663, 131)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardstatus.TabIndex = 4
        '
        'LbBegincode
        '
        Me.LbBegincode.AutoSize = True
        Me.LbBegincode.Location = New System.Drawing.Point(559, 160)
        Me.LbBegincode.Name = "LbBegincode"
        Me.LbBegincode.Text = "ตั้งแต่รหัส"
        '
        'TxtCode1
        '
        Me.TxtCode1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode1.MaxLength = 30
        Me.TxtCode1.Location = New System.Drawing.Point(663, 157)
        Me.TxtCode1.Name = "TxtCode1"
        Me.TxtCode1.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode1.TabIndex = 5
        '
        'BtnSeek1
        '
        Me.BtnSeek1.Location = New System.Drawing.Point(849, 155)
        Me.BtnSeek1.Name = "BtnSeek1"
        Me.BtnSeek1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek1.TabStop = False
        Me.BtnSeek1.Text = "..."
        '
        'LbEndcode
        '
        Me.LbEndcode.AutoSize = True
        Me.LbEndcode.Location = New System.Drawing.Point(559, 186)
        Me.LbEndcode.Name = "LbEndcode"
        Me.LbEndcode.Text = "ถึงรหัส"
        '
        'TxtCode2
        '
        Me.TxtCode2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode2.MaxLength = 30
        Me.TxtCode2.Location = New System.Drawing.Point(663, 183)
        Me.TxtCode2.Name = "TxtCode2"
        Me.TxtCode2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode2.TabIndex = 6
        '
        'BtnSeek2
        '
        Me.BtnSeek2.Location = New System.Drawing.Point(849, 181)
        Me.BtnSeek2.Name = "BtnSeek2"
        Me.BtnSeek2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek2.TabStop = False
        Me.BtnSeek2.Text = "..."
        '
        'Frm_directmail
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_directmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "พิมพ์จดหมายถึงลูกค้า"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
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
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents LbPrinttype As System.Windows.Forms.Label
    Friend WithEvents ComboPrinttype As System.Windows.Forms.ComboBox
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbStatus As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbBegincode As System.Windows.Forms.Label
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
    Friend WithEvents LbEndcode As System.Windows.Forms.Label
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
End Class
