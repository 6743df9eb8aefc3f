<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_loancard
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
        Me.LbContractno = New System.Windows.Forms.Label()
        Me.TxtContractno = New System.Windows.Forms.TextBox()
        Me.BtnSeekCard = New System.Windows.Forms.Button()
        Me.BtnAutorun = New System.Windows.Forms.Button()
        Me.LbDays = New System.Windows.Forms.Label()
        Me.TxtDays = New DevExpress.XtraEditors.DateEdit()
        Me.LbIDCard = New System.Windows.Forms.Label()
        Me.TxtIDCard = New System.Windows.Forms.TextBox()
        Me.BtnIDCard = New System.Windows.Forms.Button()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.LbCardstatus = New System.Windows.Forms.Label()
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox()
        Me.LbStgroup = New System.Windows.Forms.Label()
        Me.ComboStgroup = New System.Windows.Forms.ComboBox()
        Me.LbRefproduct = New System.Windows.Forms.Label()
        Me.TxtRefproduct = New System.Windows.Forms.TextBox()
        Me.BtnSeekRefdoc = New System.Windows.Forms.Button()
        Me.LbQuan = New System.Windows.Forms.Label()
        Me.TxtQuan = New DevExpress.XtraEditors.CalcEdit()
        Me.LbAmount = New System.Windows.Forms.Label()
        Me.TxtAmount = New DevExpress.XtraEditors.CalcEdit()
        Me.LbPrice = New System.Windows.Forms.Label()
        Me.TxtPrice = New DevExpress.XtraEditors.CalcEdit()
        Me.LbDown = New System.Windows.Forms.Label()
        Me.TxtDown = New DevExpress.XtraEditors.CalcEdit()
        Me.LbLoan = New System.Windows.Forms.Label()
        Me.TxtLoan = New DevExpress.XtraEditors.CalcEdit()
        Me.LbInterestrate = New System.Windows.Forms.Label()
        Me.TxtInterestrate = New DevExpress.XtraEditors.CalcEdit()
        Me.LbInteresttype = New System.Windows.Forms.Label()
        Me.ComboInteresttype = New System.Windows.Forms.ComboBox()
        Me.LbPaytype = New System.Windows.Forms.Label()
        Me.ComboPaytype = New System.Windows.Forms.ComboBox()
        Me.LbPaytypedes = New System.Windows.Forms.Label()
        Me.TxtPaytypedes = New System.Windows.Forms.TextBox()
        Me.LbPersoncode = New System.Windows.Forms.Label()
        Me.TxtPersoncode = New System.Windows.Forms.TextBox()
        Me.BtnPerson = New System.Windows.Forms.Button()
        Me.TxtPersonname = New System.Windows.Forms.TextBox()
        Me.LbZonecode = New System.Windows.Forms.Label()
        Me.TxtZonecode = New System.Windows.Forms.TextBox()
        Me.BtnZone = New System.Windows.Forms.Button()
        Me.TxtZonedes = New System.Windows.Forms.TextBox()
        Me.LbSalecode = New System.Windows.Forms.Label()
        Me.TxtSalecode = New System.Windows.Forms.TextBox()
        Me.BtnSale = New System.Windows.Forms.Button()
        Me.TxtSaledes = New System.Windows.Forms.TextBox()
        Me.LbPersonmoneycode = New System.Windows.Forms.Label()
        Me.TxtPersonmoneycode = New System.Windows.Forms.TextBox()
        Me.BtnPersonmoney = New System.Windows.Forms.Button()
        Me.TxtPersonmoneyname = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GridControlCard = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCard = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Item = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Daypay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpDaypay = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RefNo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Interest = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Loan_pay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Interest_pay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Loan_remain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Interest_remain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Totalremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAddCard = New System.Windows.Forms.Button()
        Me.BtnDeleteCard = New System.Windows.Forms.Button()
        Me.BtnCalitem = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GridControlSecure = New DevExpress.XtraGrid.GridControl()
        Me.GridViewSecure = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SecuID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RpSecuID = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Secutitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Secuname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Relations = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BtnAdditemlike = New System.Windows.Forms.Button()
        Me.BtnDeleteitemlike = New System.Windows.Forms.Button()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControlSecure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewSecure, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage3)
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
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.TxtContractno)
        Me.TabPage1.Controls.Add(Me.BtnSeekCard)
        Me.TabPage1.Controls.Add(Me.BtnAutorun)
        Me.TabPage1.Controls.Add(Me.LbDays)
        Me.TabPage1.Controls.Add(Me.TxtDays)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.BtnIDCard)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.LbCardstatus)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Controls.Add(Me.LbStgroup)
        Me.TabPage1.Controls.Add(Me.ComboStgroup)
        Me.TabPage1.Controls.Add(Me.LbRefproduct)
        Me.TabPage1.Controls.Add(Me.TxtRefproduct)
        Me.TabPage1.Controls.Add(Me.BtnSeekRefdoc)
        Me.TabPage1.Controls.Add(Me.LbQuan)
        Me.TabPage1.Controls.Add(Me.TxtQuan)
        Me.TabPage1.Controls.Add(Me.LbAmount)
        Me.TabPage1.Controls.Add(Me.TxtAmount)
        Me.TabPage1.Controls.Add(Me.LbPrice)
        Me.TabPage1.Controls.Add(Me.TxtPrice)
        Me.TabPage1.Controls.Add(Me.LbDown)
        Me.TabPage1.Controls.Add(Me.TxtDown)
        Me.TabPage1.Controls.Add(Me.LbLoan)
        Me.TabPage1.Controls.Add(Me.TxtLoan)
        Me.TabPage1.Controls.Add(Me.LbInterestrate)
        Me.TabPage1.Controls.Add(Me.TxtInterestrate)
        Me.TabPage1.Controls.Add(Me.LbInteresttype)
        Me.TabPage1.Controls.Add(Me.ComboInteresttype)
        Me.TabPage1.Controls.Add(Me.LbPaytype)
        Me.TabPage1.Controls.Add(Me.ComboPaytype)
        Me.TabPage1.Controls.Add(Me.LbPaytypedes)
        Me.TabPage1.Controls.Add(Me.TxtPaytypedes)
        Me.TabPage1.Controls.Add(Me.LbPersoncode)
        Me.TabPage1.Controls.Add(Me.TxtPersoncode)
        Me.TabPage1.Controls.Add(Me.BtnPerson)
        Me.TabPage1.Controls.Add(Me.TxtPersonname)
        Me.TabPage1.Controls.Add(Me.LbZonecode)
        Me.TabPage1.Controls.Add(Me.TxtZonecode)
        Me.TabPage1.Controls.Add(Me.BtnZone)
        Me.TabPage1.Controls.Add(Me.TxtZonedes)
        Me.TabPage1.Controls.Add(Me.LbSalecode)
        Me.TabPage1.Controls.Add(Me.TxtSalecode)
        Me.TabPage1.Controls.Add(Me.BtnSale)
        Me.TabPage1.Controls.Add(Me.TxtSaledes)
        Me.TabPage1.Controls.Add(Me.LbPersonmoneycode)
        Me.TabPage1.Controls.Add(Me.TxtPersonmoneycode)
        Me.TabPage1.Controls.Add(Me.BtnPersonmoney)
        Me.TabPage1.Controls.Add(Me.TxtPersonmoneyname)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "สัญญาเงินกู้"
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Location = New System.Drawing.Point(8, 18)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'TxtContractno
        '
        Me.TxtContractno.Location = New System.Drawing.Point(140, 15)
        Me.TxtContractno.Name = "TxtContractno"
        Me.TxtContractno.Size = New System.Drawing.Size(150, 20)
        Me.TxtContractno.TabIndex = 1
        Me.TxtContractno.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekCard
        '
        Me.BtnSeekCard.Location = New System.Drawing.Point(296, 13)
        Me.BtnSeekCard.Name = "BtnSeekCard"
        Me.BtnSeekCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCard.TabIndex = 2
        Me.BtnSeekCard.TabStop = False
        Me.BtnSeekCard.Text = "..."
        Me.BtnSeekCard.UseVisualStyleBackColor = True
        '
        'BtnAutorun
        '
        Me.BtnAutorun.Location = New System.Drawing.Point(326, 13)
        Me.BtnAutorun.Name = "BtnAutorun"
        Me.BtnAutorun.Size = New System.Drawing.Size(27, 23)
        Me.BtnAutorun.TabIndex = 3
        Me.BtnAutorun.Text = "R"
        Me.BtnAutorun.UseVisualStyleBackColor = True
        '
        'LbDays
        '
        Me.LbDays.AutoSize = True
        Me.LbDays.Location = New System.Drawing.Point(420, 18)
        Me.LbDays.Name = "LbDays"
        Me.LbDays.Text = "วันที่ทำสัญญา"
        '
        'TxtDays
        '
        Me.TxtDays.Location = New System.Drawing.Point(540, 15)
        Me.TxtDays.Name = "TxtDays"
        Me.TxtDays.Size = New System.Drawing.Size(120, 20)
        Me.TxtDays.TabIndex = 4
        '
        'LbIDCard
        '
        Me.LbIDCard.AutoSize = True
        Me.LbIDCard.Location = New System.Drawing.Point(8, 45)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Text = "รหัสลูกหนี้"
        '
        'TxtIDCard
        '
        Me.TxtIDCard.Location = New System.Drawing.Point(140, 42)
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(150, 20)
        Me.TxtIDCard.TabIndex = 5
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnIDCard
        '
        Me.BtnIDCard.Location = New System.Drawing.Point(296, 40)
        Me.BtnIDCard.Name = "BtnIDCard"
        Me.BtnIDCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnIDCard.TabIndex = 6
        Me.BtnIDCard.TabStop = False
        Me.BtnIDCard.Text = "..."
        Me.BtnIDCard.UseVisualStyleBackColor = True
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(330, 42)
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(80, 20)
        Me.TxtArtitle.TabIndex = 7
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(414, 42)
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(250, 20)
        Me.TxtArname.TabIndex = 8
        '
        'LbCardstatus
        '
        Me.LbCardstatus.AutoSize = True
        Me.LbCardstatus.Location = New System.Drawing.Point(8, 72)
        Me.LbCardstatus.Name = "LbCardstatus"
        Me.LbCardstatus.Text = "สถานะการ์ด"
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.Location = New System.Drawing.Point(140, 69)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(200, 21)
        Me.ComboCardstatus.TabIndex = 9
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก"})
        '
        'LbStgroup
        '
        Me.LbStgroup.AutoSize = True
        Me.LbStgroup.Location = New System.Drawing.Point(8, 99)
        Me.LbStgroup.Name = "LbStgroup"
        Me.LbStgroup.Text = "กลุ่มสินค้า"
        '
        'ComboStgroup
        '
        Me.ComboStgroup.Location = New System.Drawing.Point(140, 96)
        Me.ComboStgroup.Name = "ComboStgroup"
        Me.ComboStgroup.Size = New System.Drawing.Size(200, 21)
        Me.ComboStgroup.TabIndex = 10
        Me.ComboStgroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStgroup.Items.AddRange(New Object() {"1 = เครื่องใช้ไฟฟ้า", "2 = รถ", "3 = อสังหาริมทรัพย์", "4 = อื่น ๆ", "5 = ไม่มีหลักทรัพย์"})
        '
        'LbRefproduct
        '
        Me.LbRefproduct.AutoSize = True
        Me.LbRefproduct.Location = New System.Drawing.Point(420, 99)
        Me.LbRefproduct.Name = "LbRefproduct"
        Me.LbRefproduct.Text = "อ้างอิงสินค้า"
        '
        'TxtRefproduct
        '
        Me.TxtRefproduct.Location = New System.Drawing.Point(540, 96)
        Me.TxtRefproduct.Name = "TxtRefproduct"
        Me.TxtRefproduct.Size = New System.Drawing.Size(150, 20)
        Me.TxtRefproduct.TabIndex = 11
        Me.TxtRefproduct.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSeekRefdoc
        '
        Me.BtnSeekRefdoc.Location = New System.Drawing.Point(696, 94)
        Me.BtnSeekRefdoc.Name = "BtnSeekRefdoc"
        Me.BtnSeekRefdoc.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekRefdoc.TabIndex = 12
        Me.BtnSeekRefdoc.TabStop = False
        Me.BtnSeekRefdoc.Text = "..."
        Me.BtnSeekRefdoc.UseVisualStyleBackColor = True
        '
        'LbQuan
        '
        Me.LbQuan.AutoSize = True
        Me.LbQuan.Location = New System.Drawing.Point(8, 126)
        Me.LbQuan.Name = "LbQuan"
        Me.LbQuan.Text = "จำนวน"
        '
        'TxtQuan
        '
        Me.TxtQuan.Location = New System.Drawing.Point(140, 123)
        Me.TxtQuan.Name = "TxtQuan"
        Me.TxtQuan.Size = New System.Drawing.Size(120, 20)
        Me.TxtQuan.TabIndex = 13
        '
        'LbAmount
        '
        Me.LbAmount.AutoSize = True
        Me.LbAmount.Location = New System.Drawing.Point(420, 126)
        Me.LbAmount.Name = "LbAmount"
        Me.LbAmount.Text = "ราคา/@"
        '
        'TxtAmount
        '
        Me.TxtAmount.Location = New System.Drawing.Point(540, 123)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Size = New System.Drawing.Size(120, 20)
        Me.TxtAmount.TabIndex = 14
        Me.TxtAmount.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtAmount.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbPrice
        '
        Me.LbPrice.AutoSize = True
        Me.LbPrice.Location = New System.Drawing.Point(8, 153)
        Me.LbPrice.Name = "LbPrice"
        Me.LbPrice.Text = "ราคาตั้งขาย"
        '
        'TxtPrice
        '
        Me.TxtPrice.Location = New System.Drawing.Point(140, 150)
        Me.TxtPrice.Name = "TxtPrice"
        Me.TxtPrice.Size = New System.Drawing.Size(120, 20)
        Me.TxtPrice.TabIndex = 15
        Me.TxtPrice.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtPrice.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbDown
        '
        Me.LbDown.AutoSize = True
        Me.LbDown.Location = New System.Drawing.Point(420, 153)
        Me.LbDown.Name = "LbDown"
        Me.LbDown.Text = "เงินดาวน์"
        '
        'TxtDown
        '
        Me.TxtDown.Location = New System.Drawing.Point(540, 150)
        Me.TxtDown.Name = "TxtDown"
        Me.TxtDown.Size = New System.Drawing.Size(120, 20)
        Me.TxtDown.TabIndex = 16
        Me.TxtDown.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtDown.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbLoan
        '
        Me.LbLoan.AutoSize = True
        Me.LbLoan.Location = New System.Drawing.Point(8, 180)
        Me.LbLoan.Name = "LbLoan"
        Me.LbLoan.Text = "เงินต้น"
        '
        'TxtLoan
        '
        Me.TxtLoan.Location = New System.Drawing.Point(140, 177)
        Me.TxtLoan.Name = "TxtLoan"
        Me.TxtLoan.Size = New System.Drawing.Size(120, 20)
        Me.TxtLoan.TabIndex = 17
        Me.TxtLoan.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtLoan.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbInterestrate
        '
        Me.LbInterestrate.AutoSize = True
        Me.LbInterestrate.Location = New System.Drawing.Point(420, 180)
        Me.LbInterestrate.Name = "LbInterestrate"
        Me.LbInterestrate.Text = "อัตราดอกเบี้ย (%)"
        '
        'TxtInterestrate
        '
        Me.TxtInterestrate.Location = New System.Drawing.Point(540, 177)
        Me.TxtInterestrate.Name = "TxtInterestrate"
        Me.TxtInterestrate.Size = New System.Drawing.Size(120, 20)
        Me.TxtInterestrate.TabIndex = 18
        Me.TxtInterestrate.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtInterestrate.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        '
        'LbInteresttype
        '
        Me.LbInteresttype.AutoSize = True
        Me.LbInteresttype.Location = New System.Drawing.Point(8, 207)
        Me.LbInteresttype.Name = "LbInteresttype"
        Me.LbInteresttype.Text = "คิดดอกเบี้ยต่อ"
        '
        'ComboInteresttype
        '
        Me.ComboInteresttype.Location = New System.Drawing.Point(140, 204)
        Me.ComboInteresttype.Name = "ComboInteresttype"
        Me.ComboInteresttype.Size = New System.Drawing.Size(200, 21)
        Me.ComboInteresttype.TabIndex = 19
        Me.ComboInteresttype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboInteresttype.Items.AddRange(New Object() {"1 = วัน", "2 = เดือน", "3 = ปี", "4 = กำหนดเอง"})
        '
        'LbPaytype
        '
        Me.LbPaytype.AutoSize = True
        Me.LbPaytype.Location = New System.Drawing.Point(8, 234)
        Me.LbPaytype.Name = "LbPaytype"
        Me.LbPaytype.Text = "ชนิดการชำระ"
        '
        'ComboPaytype
        '
        Me.ComboPaytype.Location = New System.Drawing.Point(140, 231)
        Me.ComboPaytype.Name = "ComboPaytype"
        Me.ComboPaytype.Size = New System.Drawing.Size(200, 21)
        Me.ComboPaytype.TabIndex = 20
        Me.ComboPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboPaytype.Items.AddRange(New Object() {"1 = มาชำระเอง", "2 = เก็บที่บ้าน", "3 = เก็บที่ทำงาน", "4 = เก็บผู้ค้ำ", "5 = ผ่านธนาคาร", "6 = อื่น ๆ"})
        '
        'LbPaytypedes
        '
        Me.LbPaytypedes.AutoSize = True
        Me.LbPaytypedes.Location = New System.Drawing.Point(420, 234)
        Me.LbPaytypedes.Name = "LbPaytypedes"
        Me.LbPaytypedes.Text = "รายละเอียด"
        '
        'TxtPaytypedes
        '
        Me.TxtPaytypedes.Location = New System.Drawing.Point(540, 231)
        Me.TxtPaytypedes.Name = "TxtPaytypedes"
        Me.TxtPaytypedes.Size = New System.Drawing.Size(250, 20)
        Me.TxtPaytypedes.TabIndex = 21
        '
        'LbPersoncode
        '
        Me.LbPersoncode.AutoSize = True
        Me.LbPersoncode.Location = New System.Drawing.Point(8, 261)
        Me.LbPersoncode.Name = "LbPersoncode"
        Me.LbPersoncode.Text = "รหัสพนักงานเก็บเงิน"
        '
        'TxtPersoncode
        '
        Me.TxtPersoncode.Location = New System.Drawing.Point(140, 258)
        Me.TxtPersoncode.Name = "TxtPersoncode"
        Me.TxtPersoncode.Size = New System.Drawing.Size(120, 20)
        Me.TxtPersoncode.TabIndex = 22
        Me.TxtPersoncode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnPerson
        '
        Me.BtnPerson.Location = New System.Drawing.Point(266, 256)
        Me.BtnPerson.Name = "BtnPerson"
        Me.BtnPerson.Size = New System.Drawing.Size(27, 23)
        Me.BtnPerson.TabIndex = 23
        Me.BtnPerson.TabStop = False
        Me.BtnPerson.Text = "..."
        Me.BtnPerson.UseVisualStyleBackColor = True
        '
        'TxtPersonname
        '
        Me.TxtPersonname.Location = New System.Drawing.Point(300, 258)
        Me.TxtPersonname.Name = "TxtPersonname"
        Me.TxtPersonname.Size = New System.Drawing.Size(250, 20)
        Me.TxtPersonname.TabIndex = 24
        '
        'LbZonecode
        '
        Me.LbZonecode.AutoSize = True
        Me.LbZonecode.Location = New System.Drawing.Point(8, 288)
        Me.LbZonecode.Name = "LbZonecode"
        Me.LbZonecode.Text = "รหัสเขตการเก็บเงิน"
        '
        'TxtZonecode
        '
        Me.TxtZonecode.Location = New System.Drawing.Point(140, 285)
        Me.TxtZonecode.Name = "TxtZonecode"
        Me.TxtZonecode.Size = New System.Drawing.Size(120, 20)
        Me.TxtZonecode.TabIndex = 25
        Me.TxtZonecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnZone
        '
        Me.BtnZone.Location = New System.Drawing.Point(266, 283)
        Me.BtnZone.Name = "BtnZone"
        Me.BtnZone.Size = New System.Drawing.Size(27, 23)
        Me.BtnZone.TabIndex = 26
        Me.BtnZone.TabStop = False
        Me.BtnZone.Text = "..."
        Me.BtnZone.UseVisualStyleBackColor = True
        '
        'TxtZonedes
        '
        Me.TxtZonedes.Location = New System.Drawing.Point(300, 285)
        Me.TxtZonedes.Name = "TxtZonedes"
        Me.TxtZonedes.Size = New System.Drawing.Size(250, 20)
        Me.TxtZonedes.TabIndex = 27
        '
        'LbSalecode
        '
        Me.LbSalecode.AutoSize = True
        Me.LbSalecode.Location = New System.Drawing.Point(8, 315)
        Me.LbSalecode.Name = "LbSalecode"
        Me.LbSalecode.Text = "รหัสพนักงานขาย"
        '
        'TxtSalecode
        '
        Me.TxtSalecode.Location = New System.Drawing.Point(140, 312)
        Me.TxtSalecode.Name = "TxtSalecode"
        Me.TxtSalecode.Size = New System.Drawing.Size(120, 20)
        Me.TxtSalecode.TabIndex = 28
        Me.TxtSalecode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnSale
        '
        Me.BtnSale.Location = New System.Drawing.Point(266, 310)
        Me.BtnSale.Name = "BtnSale"
        Me.BtnSale.Size = New System.Drawing.Size(27, 23)
        Me.BtnSale.TabIndex = 29
        Me.BtnSale.TabStop = False
        Me.BtnSale.Text = "..."
        Me.BtnSale.UseVisualStyleBackColor = True
        '
        'TxtSaledes
        '
        Me.TxtSaledes.Location = New System.Drawing.Point(300, 312)
        Me.TxtSaledes.Name = "TxtSaledes"
        Me.TxtSaledes.Size = New System.Drawing.Size(250, 20)
        Me.TxtSaledes.TabIndex = 30
        '
        'LbPersonmoneycode
        '
        Me.LbPersonmoneycode.AutoSize = True
        Me.LbPersonmoneycode.Location = New System.Drawing.Point(8, 342)
        Me.LbPersonmoneycode.Name = "LbPersonmoneycode"
        Me.LbPersonmoneycode.Text = "รหัสผู้จ่ายเงินกู้"
        '
        'TxtPersonmoneycode
        '
        Me.TxtPersonmoneycode.Location = New System.Drawing.Point(140, 339)
        Me.TxtPersonmoneycode.Name = "TxtPersonmoneycode"
        Me.TxtPersonmoneycode.Size = New System.Drawing.Size(120, 20)
        Me.TxtPersonmoneycode.TabIndex = 31
        Me.TxtPersonmoneycode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'BtnPersonmoney
        '
        Me.BtnPersonmoney.Location = New System.Drawing.Point(266, 337)
        Me.BtnPersonmoney.Name = "BtnPersonmoney"
        Me.BtnPersonmoney.Size = New System.Drawing.Size(27, 23)
        Me.BtnPersonmoney.TabIndex = 32
        Me.BtnPersonmoney.TabStop = False
        Me.BtnPersonmoney.Text = "..."
        Me.BtnPersonmoney.UseVisualStyleBackColor = True
        '
        'TxtPersonmoneyname
        '
        Me.TxtPersonmoneyname.Location = New System.Drawing.Point(300, 339)
        Me.TxtPersonmoneyname.Name = "TxtPersonmoneyname"
        Me.TxtPersonmoneyname.Size = New System.Drawing.Size(250, 20)
        Me.TxtPersonmoneyname.TabIndex = 33
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Location = New System.Drawing.Point(8, 369)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Text = "หมายเหตุ"
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(140, 366)
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(550, 20)
        Me.TxtComments.TabIndex = 34
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GridControlCard)
        Me.TabPage2.Controls.Add(Me.BtnAddCard)
        Me.TabPage2.Controls.Add(Me.BtnDeleteCard)
        Me.TabPage2.Controls.Add(Me.BtnCalitem)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายการชำระ"
        '
        'GridControlCard
        '
        Me.GridControlCard.Location = New System.Drawing.Point(8, 8)
        Me.GridControlCard.MainView = Me.GridViewCard
        Me.GridControlCard.Name = "GridControlCard"
        Me.GridControlCard.Size = New System.Drawing.Size(820, 430)
        Me.GridControlCard.TabIndex = 35
        Me.GridControlCard.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpDaypay})
        Me.GridControlCard.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCard})
        '
        'GridViewCard
        '
        Me.GridViewCard.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Item, Me.Daypay, Me.RefNo, Me.Interest, Me.Loan_pay, Me.Interest_pay, Me.Loan_remain, Me.Interest_remain, Me.Totalremain})
        Me.GridViewCard.GridControl = Me.GridControlCard
        Me.GridViewCard.Name = "GridViewCard"
        Me.GridViewCard.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewCard.OptionsView.ShowGroupPanel = False
        '
        'Item
        '
        Me.Item.Caption = "งวดที่"
        Me.Item.FieldName = "Item"
        Me.Item.Name = "Item"
        Me.Item.OptionsColumn.AllowEdit = False
        Me.Item.Visible = True
        Me.Item.VisibleIndex = 0
        Me.Item.Width = 50
        '
        'Daypay
        '
        Me.Daypay.Caption = "วันที่ชำระ"
        Me.Daypay.ColumnEdit = Me.RpDaypay
        Me.Daypay.FieldName = "Daypay"
        Me.Daypay.Name = "Daypay"
        Me.Daypay.Visible = True
        Me.Daypay.VisibleIndex = 1
        Me.Daypay.Width = 90
        '
        'RpDaypay
        '
        Me.RpDaypay.Name = "RpDaypay"
        '
        'RefNo
        '
        Me.RefNo.Caption = "เลขที่ใบเสร็จ"
        Me.RefNo.FieldName = "RefNo"
        Me.RefNo.Name = "RefNo"
        Me.RefNo.Visible = True
        Me.RefNo.VisibleIndex = 2
        Me.RefNo.Width = 90
        '
        'Interest
        '
        Me.Interest.Caption = "ดอกเบี้ย"
        Me.Interest.FieldName = "Interest"
        Me.Interest.Name = "Interest"
        Me.Interest.DisplayFormat.FormatString = "n2"
        Me.Interest.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Interest.Visible = True
        Me.Interest.VisibleIndex = 3
        Me.Interest.Width = 90
        '
        'Loan_pay
        '
        Me.Loan_pay.Caption = "ชำระเงินต้น"
        Me.Loan_pay.FieldName = "Loan_pay"
        Me.Loan_pay.Name = "Loan_pay"
        Me.Loan_pay.DisplayFormat.FormatString = "n2"
        Me.Loan_pay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_pay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Loan_pay.Visible = True
        Me.Loan_pay.VisibleIndex = 4
        Me.Loan_pay.Width = 90
        '
        'Interest_pay
        '
        Me.Interest_pay.Caption = "ชำระดอกเบี้ย"
        Me.Interest_pay.FieldName = "Interest_pay"
        Me.Interest_pay.Name = "Interest_pay"
        Me.Interest_pay.DisplayFormat.FormatString = "n2"
        Me.Interest_pay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest_pay.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.Interest_pay.Visible = True
        Me.Interest_pay.VisibleIndex = 5
        Me.Interest_pay.Width = 90
        '
        'Loan_remain
        '
        Me.Loan_remain.Caption = "เงินต้นคงเหลือ"
        Me.Loan_remain.FieldName = "Loan_remain"
        Me.Loan_remain.Name = "Loan_remain"
        Me.Loan_remain.OptionsColumn.AllowEdit = False
        Me.Loan_remain.DisplayFormat.FormatString = "n2"
        Me.Loan_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan_remain.Visible = True
        Me.Loan_remain.VisibleIndex = 6
        Me.Loan_remain.Width = 90
        '
        'Interest_remain
        '
        Me.Interest_remain.Caption = "ดอกเบี้ยคงเหลือ"
        Me.Interest_remain.FieldName = "Interest_remain"
        Me.Interest_remain.Name = "Interest_remain"
        Me.Interest_remain.OptionsColumn.AllowEdit = False
        Me.Interest_remain.DisplayFormat.FormatString = "n2"
        Me.Interest_remain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interest_remain.Visible = True
        Me.Interest_remain.VisibleIndex = 7
        Me.Interest_remain.Width = 90
        '
        'Totalremain
        '
        Me.Totalremain.Caption = "รวมคงเหลือ"
        Me.Totalremain.FieldName = "Totalremain"
        Me.Totalremain.Name = "Totalremain"
        Me.Totalremain.OptionsColumn.AllowEdit = False
        Me.Totalremain.DisplayFormat.FormatString = "n2"
        Me.Totalremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Totalremain.Visible = True
        Me.Totalremain.VisibleIndex = 8
        Me.Totalremain.Width = 90
        '
        'BtnAddCard
        '
        Me.BtnAddCard.Location = New System.Drawing.Point(836, 8)
        Me.BtnAddCard.Name = "BtnAddCard"
        Me.BtnAddCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnAddCard.TabIndex = 36
        Me.BtnAddCard.Text = "+"
        Me.BtnAddCard.UseVisualStyleBackColor = True
        '
        'BtnDeleteCard
        '
        Me.BtnDeleteCard.Location = New System.Drawing.Point(836, 38)
        Me.BtnDeleteCard.Name = "BtnDeleteCard"
        Me.BtnDeleteCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteCard.TabIndex = 37
        Me.BtnDeleteCard.Text = "-"
        Me.BtnDeleteCard.UseVisualStyleBackColor = True
        '
        'BtnCalitem
        '
        Me.BtnCalitem.Location = New System.Drawing.Point(836, 68)
        Me.BtnCalitem.Name = "BtnCalitem"
        Me.BtnCalitem.Size = New System.Drawing.Size(70, 23)
        Me.BtnCalitem.TabIndex = 38
        Me.BtnCalitem.Text = "คำนวณ"
        Me.BtnCalitem.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GridControlSecure)
        Me.TabPage3.Controls.Add(Me.BtnAdditemlike)
        Me.TabPage3.Controls.Add(Me.BtnDeleteitemlike)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "ผู้ค้ำประกัน"
        '
        'GridControlSecure
        '
        Me.GridControlSecure.Location = New System.Drawing.Point(8, 8)
        Me.GridControlSecure.MainView = Me.GridViewSecure
        Me.GridControlSecure.Name = "GridControlSecure"
        Me.GridControlSecure.Size = New System.Drawing.Size(700, 430)
        Me.GridControlSecure.TabIndex = 39
        Me.GridControlSecure.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RpSecuID})
        Me.GridControlSecure.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewSecure})
        '
        'GridViewSecure
        '
        Me.GridViewSecure.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.SecuID, Me.Secutitle, Me.Secuname, Me.Relations})
        Me.GridViewSecure.GridControl = Me.GridControlSecure
        Me.GridViewSecure.Name = "GridViewSecure"
        Me.GridViewSecure.OptionsBehavior.AutoPopulateColumns = False
        Me.GridViewSecure.OptionsView.ShowGroupPanel = False
        '
        'SecuID
        '
        Me.SecuID.Caption = "รหัสผู้ค้ำ"
        Me.SecuID.ColumnEdit = Me.RpSecuID
        Me.SecuID.FieldName = "SecuID"
        Me.SecuID.Name = "SecuID"
        Me.SecuID.Visible = True
        Me.SecuID.VisibleIndex = 0
        Me.SecuID.Width = 120
        '
        'RpSecuID
        '
        Me.RpSecuID.Name = "RpSecuID"
        Me.RpSecuID.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Secutitle
        '
        Me.Secutitle.Caption = "คำนำหน้าชื่อ"
        Me.Secutitle.FieldName = "Secutitle"
        Me.Secutitle.Name = "Secutitle"
        Me.Secutitle.Visible = True
        Me.Secutitle.VisibleIndex = 1
        Me.Secutitle.Width = 100
        '
        'Secuname
        '
        Me.Secuname.Caption = "ชื่อผู้ค้ำ"
        Me.Secuname.FieldName = "Secuname"
        Me.Secuname.Name = "Secuname"
        Me.Secuname.Visible = True
        Me.Secuname.VisibleIndex = 2
        Me.Secuname.Width = 250
        '
        'Relations
        '
        Me.Relations.Caption = "ความสัมพันธ์"
        Me.Relations.FieldName = "Relations"
        Me.Relations.Name = "Relations"
        Me.Relations.Visible = True
        Me.Relations.VisibleIndex = 3
        Me.Relations.Width = 150
        '
        'BtnAdditemlike
        '
        Me.BtnAdditemlike.Location = New System.Drawing.Point(716, 8)
        Me.BtnAdditemlike.Name = "BtnAdditemlike"
        Me.BtnAdditemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnAdditemlike.TabIndex = 40
        Me.BtnAdditemlike.Text = "+"
        Me.BtnAdditemlike.UseVisualStyleBackColor = True
        '
        'BtnDeleteitemlike
        '
        Me.BtnDeleteitemlike.Location = New System.Drawing.Point(716, 38)
        Me.BtnDeleteitemlike.Name = "BtnDeleteitemlike"
        Me.BtnDeleteitemlike.Size = New System.Drawing.Size(27, 23)
        Me.BtnDeleteitemlike.TabIndex = 41
        Me.BtnDeleteitemlike.Text = "-"
        Me.BtnDeleteitemlike.UseVisualStyleBackColor = True
        '
        'Frm_loancard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_loancard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกสัญญาเงินกู้"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridControlCard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.GridControlSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewSecure, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents LbContractno As System.Windows.Forms.Label
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbIDCard As System.Windows.Forms.Label
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents BtnIDCard As System.Windows.Forms.Button
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents LbCardstatus As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbStgroup As System.Windows.Forms.Label
    Friend WithEvents ComboStgroup As System.Windows.Forms.ComboBox
    Friend WithEvents LbRefproduct As System.Windows.Forms.Label
    Friend WithEvents TxtRefproduct As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekRefdoc As System.Windows.Forms.Button
    Friend WithEvents LbQuan As System.Windows.Forms.Label
    Friend WithEvents TxtQuan As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbAmount As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbPrice As System.Windows.Forms.Label
    Friend WithEvents TxtPrice As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbDown As System.Windows.Forms.Label
    Friend WithEvents TxtDown As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbLoan As System.Windows.Forms.Label
    Friend WithEvents TxtLoan As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbInterestrate As System.Windows.Forms.Label
    Friend WithEvents TxtInterestrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbInteresttype As System.Windows.Forms.Label
    Friend WithEvents ComboInteresttype As System.Windows.Forms.ComboBox
    Friend WithEvents LbPaytype As System.Windows.Forms.Label
    Friend WithEvents ComboPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents LbPaytypedes As System.Windows.Forms.Label
    Friend WithEvents TxtPaytypedes As System.Windows.Forms.TextBox
    Friend WithEvents LbPersoncode As System.Windows.Forms.Label
    Friend WithEvents TxtPersoncode As System.Windows.Forms.TextBox
    Friend WithEvents BtnPerson As System.Windows.Forms.Button
    Friend WithEvents TxtPersonname As System.Windows.Forms.TextBox
    Friend WithEvents LbZonecode As System.Windows.Forms.Label
    Friend WithEvents TxtZonecode As System.Windows.Forms.TextBox
    Friend WithEvents BtnZone As System.Windows.Forms.Button
    Friend WithEvents TxtZonedes As System.Windows.Forms.TextBox
    Friend WithEvents LbSalecode As System.Windows.Forms.Label
    Friend WithEvents TxtSalecode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSale As System.Windows.Forms.Button
    Friend WithEvents TxtSaledes As System.Windows.Forms.TextBox
    Friend WithEvents LbPersonmoneycode As System.Windows.Forms.Label
    Friend WithEvents TxtPersonmoneycode As System.Windows.Forms.TextBox
    Friend WithEvents BtnPersonmoney As System.Windows.Forms.Button
    Friend WithEvents TxtPersonmoneyname As System.Windows.Forms.TextBox
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridControlCard As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewCard As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Daypay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpDaypay As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RefNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interest As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loan_pay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interest_pay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loan_remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interest_remain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAddCard As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteCard As System.Windows.Forms.Button
    Friend WithEvents BtnCalitem As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GridControlSecure As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewSecure As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SecuID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpSecuID As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Secutitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Secuname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Relations As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAdditemlike As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteitemlike As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
