<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_reduce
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
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbItem = New System.Windows.Forms.Label()
        Me.TxtItem = New DevExpress.XtraEditors.CalcEdit()
        Me.LbInterres = New System.Windows.Forms.Label()
        Me.TxtInterres = New DevExpress.XtraEditors.CalcEdit()
        Me.LbVat = New System.Windows.Forms.Label()
        Me.TxtVat = New DevExpress.XtraEditors.CalcEdit()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Interres = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vat = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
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
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 56
        Me.TabControl.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbItem)
        Me.TabPage1.Controls.Add(Me.TxtItem)
        Me.TabPage1.Controls.Add(Me.LbInterres)
        Me.TabPage1.Controls.Add(Me.TxtInterres)
        Me.TabPage1.Controls.Add(Me.LbVat)
        Me.TabPage1.Controls.Add(Me.TxtVat)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "อัตราส่วนลดปิดบัญชี"
        '
        'LbItem
        '
        Me.LbItem.AutoSize = True
        Me.LbItem.Location = New System.Drawing.Point(8, 18)
        Me.LbItem.Name = "LbItem"
        Me.LbItem.Text = "ปิดบัญชีงวดที่"
        '
        'TxtItem
        '
        Me.TxtItem.Location = New System.Drawing.Point(160, 15)
        Me.TxtItem.Name = "TxtItem"
        Me.TxtItem.Size = New System.Drawing.Size(100, 20)
        Me.TxtItem.TabIndex = 1
        '
        'LbInterres
        '
        Me.LbInterres.AutoSize = True
        Me.LbInterres.Location = New System.Drawing.Point(8, 45)
        Me.LbInterres.Name = "LbInterres"
        Me.LbInterres.Text = "ส่วนลดดอกเบี้ยคงเหลือ (%)"
        '
        'TxtInterres
        '
        Me.TxtInterres.Location = New System.Drawing.Point(160, 42)
        Me.TxtInterres.Name = "TxtInterres"
        Me.TxtInterres.Size = New System.Drawing.Size(100, 20)
        Me.TxtInterres.TabIndex = 2
        '
        'LbVat
        '
        Me.LbVat.AutoSize = True
        Me.LbVat.Location = New System.Drawing.Point(8, 72)
        Me.LbVat.Name = "LbVat"
        Me.LbVat.Text = "ส่วนลดภาษีคงเหลือ (%)"
        '
        'TxtVat
        '
        Me.TxtVat.Location = New System.Drawing.Point(160, 69)
        Me.TxtVat.Name = "TxtVat"
        Me.TxtVat.Size = New System.Drawing.Size(100, 20)
        Me.TxtVat.TabIndex = 3
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 100)
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(400, 410)
        Me.GridControl.TabIndex = 4
        Me.GridControl.TabStop = False
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Interres, Me.Vat})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        '
        'Item
        '
        Me.Item.Caption = "งวดที่"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 80
        '
        'Interres
        '
        Me.Interres.Caption = "ส่วนลดดอกเบี้ย (%)"
        Me.Interres.FieldName = "Interres"
        Me.Interres.Name = "Interres"
        Me.Interres.OptionsColumn.AllowEdit = False
        Me.Interres.Visible = True
        Me.Interres.VisibleIndex = 1
        Me.Interres.Width = 140
        '
        'Vat
        '
        Me.Vat.Caption = "ส่วนลดภาษี (%)"
        Me.Vat.FieldName = "Vat"
        Me.Vat.Name = "Vat"
        Me.Vat.OptionsColumn.AllowEdit = False
        Me.Vat.Visible = True
        Me.Vat.VisibleIndex = 2
        Me.Vat.Width = 140
        '
        'Frm_reduce
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reduce"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกอัตราส่วนลดปิดบัญชี"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbItem As System.Windows.Forms.Label
    Friend WithEvents TxtItem As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbInterres As System.Windows.Forms.Label
    Friend WithEvents TxtInterres As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbVat As System.Windows.Forms.Label
    Friend WithEvents TxtVat As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interres As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Vat As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
