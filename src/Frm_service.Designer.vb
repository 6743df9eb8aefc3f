<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_service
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
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbDocno = New System.Windows.Forms.Label()
        Me.TxtDocno = New System.Windows.Forms.TextBox()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.LbCardtype = New System.Windows.Forms.Label()
        Me.ComboCardtype = New System.Windows.Forms.ComboBox()
        Me.LbContractno = New System.Windows.Forms.Label()
        Me.TxtContractno = New System.Windows.Forms.TextBox()
        Me.BtnSeekCard = New System.Windows.Forms.Button()
        Me.LbIDCard = New System.Windows.Forms.Label()
        Me.TxtIDCard = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Servicecode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpServicecode = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Servicedes = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Total = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RefNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAddDetail = New System.Windows.Forms.Button()
        Me.BtnDeleteDetail = New System.Windows.Forms.Button()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbTotalall = New System.Windows.Forms.Label()
        Me.TxtTotalall = New DevExpress.XtraEditors.CalcEdit()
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
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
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
        Me.TabPage1.Controls.Add(Me.LbDocno)
        Me.TabPage1.Controls.Add(Me.TxtDocno)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.Controls.Add(Me.ComboCardtype)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.BtnSeekCard)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.BtnAddDetail)
        Me.TabPage1.Controls.Add(Me.BtnDeleteDetail)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbTotalall)
        Me.TabPage1.Controls.Add(Me.TxtTotalall)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ค่าบริการ"
        '
        'LbDocno
        '
        Me.LbDocno.AutoSize = True
        Me.LbDocno.Location = New System.Drawing.Point(8, 18)
        Me.LbDocno.Name = "LbDocno"
        Me.LbDocno.Text = "เลขที่เอกสาร"
        '
        'TxtDocno
        '
        Me.TxtDocno.Location = New System.Drawing.Point(140, 15)
        Me.TxtDocno.Name = "TxtDocno"
        Me.TxtDocno.Size = New System.Drawing.Size(150, 20)
        Me.TxtDocno.TabIndex = 1
        Me.TxtDocno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Location = New System.Drawing.Point(296, 13)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 2
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Location = New System.Drawing.Point(400, 18)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Text = "วันที่"
        '
        'TxtDays
        '
        Me.TxtDays.Location = New System.Drawing.Point(470, 15)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Size = New System.Drawing.Size(120, 20)
        Me.TxtDays.TabIndex = 3
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Location = New System.Drawing.Point(8, 45)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Text = "ประเภทการ์ด"
        '
        'ComboCardtype
        '
        Me.ComboCardtype.Location = New System.Drawing.Point(140, 42)
        Me.ComboCardtype.Name = "ComboCardtype"
        Me.ComboCardtype.Size = New System.Drawing.Size(250, 21)
        Me.ComboCardtype.TabIndex = 4
        Me.ComboCardtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardtype.Items.AddRange(New Object() {"1 = การ์ดสินเชื่อดอกเบี้ยคงที่", "2 = การ์ดสินเชื่อลดต้นลดดอก"})
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Location = New System.Drawing.Point(8, 72)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'TxtContractno
        '
        Me.TxtContractno.Location = New System.Drawing.Point(140, 69)
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(150, 20)
        Me.TxtContractno.TabIndex = 5
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekCard
        '
        Me.BtnSeekCard.Location = New System.Drawing.Point(296, 67)
        Me.BtnSeekCard.Name = "BtnSeekCard"
        Me.BtnSeekCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCard.TabIndex = 6
        Me.BtnSeekCard.TabStop = False
        Me.BtnSeekCard.Text = "..."
        Me.BtnSeekCard.UseVisualStyleBackColor = True
        '
        'LbIDCard
        '
        Me.LbIDCard.AutoSize = True
        Me.LbIDCard.Location = New System.Drawing.Point(8, 99)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Text = "รหัสลูกหนี้"
        '
        'TxtIDCard
        '
        Me.TxtIDCard.Location = New System.Drawing.Point(140, 96)
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(150, 20)
        Me.TxtIDCard.TabIndex = 7
        Me.TxtIDCard.ReadOnly = True
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(296, 96)
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(80, 20)
        Me.TxtArtitle.TabIndex = 8
        Me.TxtArtitle.ReadOnly = True
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(380, 96)
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(260, 20)
        Me.TxtArname.TabIndex = 9
        Me.TxtArname.ReadOnly = True
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(8, 126)
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(760, 300)
        Me.GridControl.TabIndex = 10
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpServicecode})
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Servicecode, Me.Servicedes, Me.Total, Me.Status, Me.RefNo})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        '
        'Item
        '
        Me.Item.Caption = "ลำดับ"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 60
        '
        'Servicecode
        '
        Me.Servicecode.Caption = "รหัสบริการ"
        Me.Servicecode.ColumnEdit = Me.RpServicecode
        Me.Servicecode.FieldName = "Servicecode"
        Me.Servicecode.Name = "Servicecode"
        Me.Servicecode.Visible = True
        Me.Servicecode.VisibleIndex = 1
        Me.Servicecode.Width = 120
        '
        'RpServicecode
        '
        Me.RpServicecode.Name = "RpServicecode"
        Me.RpServicecode.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Servicedes
        '
        Me.Servicedes.Caption = "รายละเอียด"
        Me.Servicedes.FieldName = "Servicedes"
        Me.Servicedes.Name = "Servicedes"
        Me.Servicedes.Visible = True
        Me.Servicedes.VisibleIndex = 2
        Me.Servicedes.Width = 250
        '
        'Total
        '
        Me.Total.Caption = "จำนวนเงิน"
        Me.Total.FieldName = "Total"
        Me.Total.Name = "Total"
        Me.Total.DisplayFormat.FormatString = "n2"
        Me.Total.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Total.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Total.Visible = True
        Me.Total.VisibleIndex = 3
        Me.Total.Width = 120
        '
        'Status
        '
        Me.Status.Caption = "ชำระแล้ว"
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        Me.Status.OptionsColumn.AllowEdit = False
        Me.Status.Visible = True
        Me.Status.VisibleIndex = 4
        Me.Status.Width = 70
        '
        'RefNo
        '
        Me.RefNo.Caption = "เลขที่ใบเสร็จ"
        Me.RefNo.FieldName = "RefNo"
        Me.RefNo.Name = "RefNo"
        Me.RefNo.OptionsColumn.AllowEdit = False
        Me.RefNo.Visible = True
        Me.RefNo.VisibleIndex = 5
        Me.RefNo.Width = 120
        '
        'BtnAddDetail
        '
        Me.BtnAddDetail.Location = New System.Drawing.Point(776, 126)
        Me.BtnAddDetail.Name = "BtnAddDetail"
        Me.BtnAddDetail.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddDetail.TabIndex = 11
        Me.BtnAddDetail.Text = "+"
        Me.BtnAddDetail.UseVisualStyleBackColor = True
        '
        'BtnDeleteDetail
        '
        Me.BtnDeleteDetail.Location = New System.Drawing.Point(776, 156)
        Me.BtnDeleteDetail.Name = "BtnDeleteDetail"
        Me.BtnDeleteDetail.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteDetail.TabIndex = 12
        Me.BtnDeleteDetail.Text = "-"
        Me.BtnDeleteDetail.UseVisualStyleBackColor = True
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Location = New System.Drawing.Point(8, 438)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Text = "หมายเหตุ"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(140, 435)
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(400, 20)
        Me.TxtComments.TabIndex = 13
        '
        'LbTotalall
        '
        Me.LbTotalall.AutoSize = True
        Me.LbTotalall.Location = New System.Drawing.Point(560, 438)
        Me.LbTotalall.Name = "LbTotalall"
        Me.LbTotalall.Text = "รวมทั้งสิ้น"
        '
        'TxtTotalall
        '
        Me.TxtTotalall.Location = New System.Drawing.Point(648, 435)
        Me.TxtTotalall.Name = "TxtTotalall"
        Me.TxtTotalall.Size = New System.Drawing.Size(120, 20)
        Me.TxtTotalall.TabIndex = 14
        Me.TxtTotalall.Properties.ReadOnly = True
        Me.TxtTotalall.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalall.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'Frm_service
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_service"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกค่าบริการ"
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
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbDocno As System.Windows.Forms.Label
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbContractno As System.Windows.Forms.Label
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents LbIDCard As System.Windows.Forms.Label
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Servicecode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpServicecode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Servicedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Total As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Status As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RefNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAddDetail As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteDetail As System.Windows.Forms.Button
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents LbTotalall As System.Windows.Forms.Label
    Friend WithEvents TxtTotalall As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
