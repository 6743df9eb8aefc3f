Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid


Partial Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_arhistory))
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BtnOpenWeb = New System.Windows.Forms.Button()
        Me.BtnSeekMap = New System.Windows.Forms.Button()
        Me.LbLongitude = New System.Windows.Forms.Label()
        Me.LbLatitude = New System.Windows.Forms.Label()
        Me.TxtLongitude = New System.Windows.Forms.TextBox()
        Me.TxtLatitude = New System.Windows.Forms.TextBox()
        Me.WebBrowser = New System.Windows.Forms.WebBrowser()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.BtnSmartCard = New System.Windows.Forms.Button()
        Me.TxtComments = New System.Windows.Forms.TextBox()
        Me.LbComments = New System.Windows.Forms.Label()
        Me.BtnClearImg = New System.Windows.Forms.Button()
        Me.BtnOpenFile = New System.Windows.Forms.Button()
        Me.ComboSenddoc = New System.Windows.Forms.ComboBox()
        Me.LbSenddoc = New System.Windows.Forms.Label()
        Me.TxtTotalincome = New DevExpress.XtraEditors.CalcEdit()
        Me.LbTotalincome = New System.Windows.Forms.Label()
        Me.TxtArincome = New DevExpress.XtraEditors.CalcEdit()
        Me.LbArincome = New System.Windows.Forms.Label()
        Me.ComboArsex = New System.Windows.Forms.ComboBox()
        Me.LbArsex = New System.Windows.Forms.Label()
        Me.BtnCopy3 = New System.Windows.Forms.Button()
        Me.TxtArbranchcode = New System.Windows.Forms.TextBox()
        Me.LArbranchcode = New System.Windows.Forms.Label()
        Me.TxtArtaxid = New System.Windows.Forms.TextBox()
        Me.LbArtaxid = New System.Windows.Forms.Label()
        Me.BtnCopy2 = New System.Windows.Forms.Button()
        Me.BtnCopy1 = New System.Windows.Forms.Button()
        Me.LbArmail = New System.Windows.Forms.Label()
        Me.TxtArmail = New System.Windows.Forms.TextBox()
        Me.LbSMS = New System.Windows.Forms.Label()
        Me.TxtSMS = New System.Windows.Forms.TextBox()
        Me.ComboArlevel = New System.Windows.Forms.ComboBox()
        Me.LbArlevel = New System.Windows.Forms.Label()
        Me.ComboArhome = New System.Windows.Forms.ComboBox()
        Me.LbArhome = New System.Windows.Forms.Label()
        Me.LbArfax_office = New System.Windows.Forms.Label()
        Me.TxtArfax_office = New System.Windows.Forms.TextBox()
        Me.LbArtel_office = New System.Windows.Forms.Label()
        Me.TxtArtel_office = New System.Windows.Forms.TextBox()
        Me.TxtAraddr2_office = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1_office = New System.Windows.Forms.TextBox()
        Me.LbAraddr1_office = New System.Windows.Forms.Label()
        Me.TxtAraddr2_raw = New System.Windows.Forms.TextBox()
        Me.TxtAraddr1_raw = New System.Windows.Forms.TextBox()
        Me.LbAraddr1_raw = New System.Windows.Forms.Label()
        Me.LbArfax = New System.Windows.Forms.Label()
        Me.TxtArfax = New System.Windows.Forms.TextBox()
        Me.LbArtel = New System.Windows.Forms.Label()
        Me.TxtArtel = New System.Windows.Forms.TextBox()
        Me.TxtAraddr2 = New System.Windows.Forms.TextBox()
        Me.TxtAraddr = New System.Windows.Forms.TextBox()
        Me.LbAraddr1 = New System.Windows.Forms.Label()
        Me.TxtArsalary = New DevExpress.XtraEditors.CalcEdit()
        Me.LbArsalary = New System.Windows.Forms.Label()
        Me.TxtAroccupation = New System.Windows.Forms.TextBox()
        Me.LbAroccupation = New System.Windows.Forms.Label()
        Me.TxtArchild = New DevExpress.XtraEditors.CalcEdit()
        Me.LbArchild = New System.Windows.Forms.Label()
        Me.TxtArmarriename = New System.Windows.Forms.TextBox()
        Me.LbArnickname = New System.Windows.Forms.Label()
        Me.TxtArnickname = New System.Windows.Forms.TextBox()
        Me.LbArmarriename = New System.Windows.Forms.Label()
        Me.LbArmarrietitle = New System.Windows.Forms.Label()
        Me.TxtArmarrietitle = New System.Windows.Forms.TextBox()
        Me.TxtArage = New DevExpress.XtraEditors.CalcEdit()
        Me.LbArage = New System.Windows.Forms.Label()
        Me.LbArbirthday = New System.Windows.Forms.Label()
        Me.TxtArbirthday = New DevExpress.XtraEditors.DateEdit()
        Me.LbCardexp = New System.Windows.Forms.Label()
        Me.TxtCardexp = New DevExpress.XtraEditors.DateEdit()
        Me.LbCarddes = New System.Windows.Forms.Label()
        Me.TxtCarddes = New System.Windows.Forms.TextBox()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.LbArtitle = New System.Windows.Forms.Label()
        Me.TxtArname = New System.Windows.Forms.TextBox()
        Me.TxtArtitle = New System.Windows.Forms.TextBox()
        Me.TxtIDCard = New System.Windows.Forms.TextBox()
        Me.TxtCardtype = New System.Windows.Forms.TextBox()
        Me.ComboArmarriestatus = New System.Windows.Forms.ComboBox()
        Me.BtnSeekCardtype = New System.Windows.Forms.Button()
        Me.LbArmarriestatus = New System.Windows.Forms.Label()
        Me.LbArname = New System.Windows.Forms.Label()
        Me.LbIDCard = New System.Windows.Forms.Label()
        Me.BtnSeekIDCard = New System.Windows.Forms.Button()
        Me.LbCardtype = New System.Windows.Forms.Label()
        Me.GridView6 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Cardtype = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Days = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.Contractno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Cardstatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Loan = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Interesting = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vat = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Loanpay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Interrespay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Taxpay = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Loanremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Interresremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit7 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.Taxremain = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RepositoryItemCalcEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.RepositoryItemDateEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.RepositoryItemCalcEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.GridView7 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.TimerSmartcard = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.TxtTotalincome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArincome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArsalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArchild.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArbirthday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtArbirthday.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCardexp.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtCardexp.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSave, Me.ToolStripDel, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator2, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripSave
        '
        Me.ToolStripSave.Image = CType(resources.GetObject("ToolStripSave.Image"), System.Drawing.Image)
        Me.ToolStripSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSave.Name = "ToolStripSave"
        Me.ToolStripSave.Size = New System.Drawing.Size(86, 28)
        Me.ToolStripSave.Text = "บันทึก (F2)"
        Me.ToolStripSave.ToolTipText = "บันทึกข้อมูล"
        '
        'ToolStripDel
        '
        Me.ToolStripDel.Image = CType(resources.GetObject("ToolStripDel.Image"), System.Drawing.Image)
        Me.ToolStripDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDel.Name = "ToolStripDel"
        Me.ToolStripDel.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripDel.Text = "ลบ (F3)  "
        Me.ToolStripDel.ToolTipText = "ลบข้อมูล"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripClear
        '
        Me.ToolStripClear.Image = CType(resources.GetObject("ToolStripClear.Image"), System.Drawing.Image)
        Me.ToolStripClear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripClear.Name = "ToolStripClear"
        Me.ToolStripClear.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)  "
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(84, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5) "
        Me.ToolStripPrint.ToolTipText = "พิมพ์ข้อมูล"
        '
        'ToolStripDesign
        '
        Me.ToolStripDesign.Image = CType(resources.GetObject("ToolStripDesign.Image"), System.Drawing.Image)
        Me.ToolStripDesign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDesign.Name = "ToolStripDesign"
        Me.ToolStripDesign.Size = New System.Drawing.Size(97, 28)
        Me.ToolStripDesign.Text = "ออกแบบ (F6)"
        Me.ToolStripDesign.ToolTipText = "ออกแบบรายงาน"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(80, 28)
        Me.ToolStripExit.Text = "ออก (F9) "
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'GridView1
        '
        Me.GridView1.Name = "GridView1"
        '
        'GridView2
        '
        Me.GridView2.Name = "GridView2"
        '
        'GridView3
        '
        Me.GridView3.Name = "GridView3"
        '
        'GridView4
        '
        Me.GridView4.Name = "GridView4"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.BtnOpenWeb)
        Me.TabPage2.Controls.Add(Me.BtnSeekMap)
        Me.TabPage2.Controls.Add(Me.LbLongitude)
        Me.TabPage2.Controls.Add(Me.LbLatitude)
        Me.TabPage2.Controls.Add(Me.TxtLongitude)
        Me.TabPage2.Controls.Add(Me.TxtLatitude)
        Me.TabPage2.Controls.Add(Me.WebBrowser)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 518)
        Me.TabPage2.TabIndex = 2
        Me.TabPage2.Text = "   รูปแผนที่  "
        '
        'BtnOpenWeb
        '
        Me.BtnOpenWeb.Image = CType(resources.GetObject("BtnOpenWeb.Image"), System.Drawing.Image)
        Me.BtnOpenWeb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnOpenWeb.Location = New System.Drawing.Point(684, 12)
        Me.BtnOpenWeb.Name = "BtnOpenWeb"
        Me.BtnOpenWeb.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenWeb.TabIndex = 12
        Me.BtnOpenWeb.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnOpenWeb.UseVisualStyleBackColor = True
        '
        'BtnSeekMap
        '
        Me.BtnSeekMap.Image = CType(resources.GetObject("BtnSeekMap.Image"), System.Drawing.Image)
        Me.BtnSeekMap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnSeekMap.Location = New System.Drawing.Point(651, 12)
        Me.BtnSeekMap.Name = "BtnSeekMap"
        Me.BtnSeekMap.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekMap.TabIndex = 11
        Me.BtnSeekMap.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BtnSeekMap.UseVisualStyleBackColor = True
        '
        'LbLongitude
        '
        Me.LbLongitude.AutoSize = True
        Me.LbLongitude.Location = New System.Drawing.Point(330, 17)
        Me.LbLongitude.Name = "LbLongitude"
        Me.LbLongitude.Size = New System.Drawing.Size(44, 13)
        Me.LbLongitude.TabIndex = 10
        Me.LbLongitude.Text = "ลองติจูด"
        '
        'LbLatitude
        '
        Me.LbLatitude.AutoSize = True
        Me.LbLatitude.Location = New System.Drawing.Point(15, 17)
        Me.LbLatitude.Name = "LbLatitude"
        Me.LbLatitude.Size = New System.Drawing.Size(38, 13)
        Me.LbLatitude.TabIndex = 9
        Me.LbLatitude.Text = "ละติจูด"
        '
        'TxtLongitude
        '
        Me.TxtLongitude.Location = New System.Drawing.Point(390, 14)
        Me.TxtLongitude.MaxLength = 50
        Me.TxtLongitude.Name = "TxtLongitude"
        Me.TxtLongitude.Size = New System.Drawing.Size(255, 20)
        Me.TxtLongitude.TabIndex = 1
        '
        'TxtLatitude
        '
        Me.TxtLatitude.Location = New System.Drawing.Point(71, 14)
        Me.TxtLatitude.MaxLength = 50
        Me.TxtLatitude.Name = "TxtLatitude"
        Me.TxtLatitude.Size = New System.Drawing.Size(253, 20)
        Me.TxtLatitude.TabIndex = 0
        '
        'WebBrowser
        '
        Me.WebBrowser.Location = New System.Drawing.Point(8, 41)
        Me.WebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser.Name = "WebBrowser"
        Me.WebBrowser.Size = New System.Drawing.Size(980, 465)
        Me.WebBrowser.TabIndex = 6
        '
        'GridView5
        '
        Me.GridView5.Name = "GridView5"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.BtnSmartCard)
        Me.TabPage1.Controls.Add(Me.TxtComments)
        Me.TabPage1.Controls.Add(Me.LbComments)
        Me.TabPage1.Controls.Add(Me.BtnClearImg)
        Me.TabPage1.Controls.Add(Me.BtnOpenFile)
        Me.TabPage1.Controls.Add(Me.ComboSenddoc)
        Me.TabPage1.Controls.Add(Me.LbSenddoc)
        Me.TabPage1.Controls.Add(Me.TxtTotalincome)
        Me.TabPage1.Controls.Add(Me.LbTotalincome)
        Me.TabPage1.Controls.Add(Me.TxtArincome)
        Me.TabPage1.Controls.Add(Me.LbArincome)
        Me.TabPage1.Controls.Add(Me.ComboArsex)
        Me.TabPage1.Controls.Add(Me.LbArsex)
        Me.TabPage1.Controls.Add(Me.BtnCopy3)
        Me.TabPage1.Controls.Add(Me.TxtArbranchcode)
        Me.TabPage1.Controls.Add(Me.LArbranchcode)
        Me.TabPage1.Controls.Add(Me.TxtArtaxid)
        Me.TabPage1.Controls.Add(Me.LbArtaxid)
        Me.TabPage1.Controls.Add(Me.BtnCopy2)
        Me.TabPage1.Controls.Add(Me.BtnCopy1)
        Me.TabPage1.Controls.Add(Me.LbArmail)
        Me.TabPage1.Controls.Add(Me.TxtArmail)
        Me.TabPage1.Controls.Add(Me.LbSMS)
        Me.TabPage1.Controls.Add(Me.TxtSMS)
        Me.TabPage1.Controls.Add(Me.ComboArlevel)
        Me.TabPage1.Controls.Add(Me.LbArlevel)
        Me.TabPage1.Controls.Add(Me.ComboArhome)
        Me.TabPage1.Controls.Add(Me.LbArhome)
        Me.TabPage1.Controls.Add(Me.LbArfax_office)
        Me.TabPage1.Controls.Add(Me.TxtArfax_office)
        Me.TabPage1.Controls.Add(Me.LbArtel_office)
        Me.TabPage1.Controls.Add(Me.TxtArtel_office)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2_office)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1_office)
        Me.TabPage1.Controls.Add(Me.LbAraddr1_office)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2_raw)
        Me.TabPage1.Controls.Add(Me.TxtAraddr1_raw)
        Me.TabPage1.Controls.Add(Me.LbAraddr1_raw)
        Me.TabPage1.Controls.Add(Me.LbArfax)
        Me.TabPage1.Controls.Add(Me.TxtArfax)
        Me.TabPage1.Controls.Add(Me.LbArtel)
        Me.TabPage1.Controls.Add(Me.TxtArtel)
        Me.TabPage1.Controls.Add(Me.TxtAraddr2)
        Me.TabPage1.Controls.Add(Me.TxtAraddr)
        Me.TabPage1.Controls.Add(Me.LbAraddr1)
        Me.TabPage1.Controls.Add(Me.TxtArsalary)
        Me.TabPage1.Controls.Add(Me.LbArsalary)
        Me.TabPage1.Controls.Add(Me.TxtAroccupation)
        Me.TabPage1.Controls.Add(Me.LbAroccupation)
        Me.TabPage1.Controls.Add(Me.TxtArchild)
        Me.TabPage1.Controls.Add(Me.LbArchild)
        Me.TabPage1.Controls.Add(Me.TxtArmarriename)
        Me.TabPage1.Controls.Add(Me.LbArnickname)
        Me.TabPage1.Controls.Add(Me.TxtArnickname)
        Me.TabPage1.Controls.Add(Me.LbArmarriename)
        Me.TabPage1.Controls.Add(Me.LbArmarrietitle)
        Me.TabPage1.Controls.Add(Me.TxtArmarrietitle)
        Me.TabPage1.Controls.Add(Me.TxtArage)
        Me.TabPage1.Controls.Add(Me.LbArage)
        Me.TabPage1.Controls.Add(Me.LbArbirthday)
        Me.TabPage1.Controls.Add(Me.TxtArbirthday)
        Me.TabPage1.Controls.Add(Me.LbCardexp)
        Me.TabPage1.Controls.Add(Me.TxtCardexp)
        Me.TabPage1.Controls.Add(Me.LbCarddes)
        Me.TabPage1.Controls.Add(Me.TxtCarddes)
        Me.TabPage1.Controls.Add(Me.Picture)
        Me.TabPage1.Controls.Add(Me.LbArtitle)
        Me.TabPage1.Controls.Add(Me.TxtArname)
        Me.TabPage1.Controls.Add(Me.TxtArtitle)
        Me.TabPage1.Controls.Add(Me.TxtIDCard)
        Me.TabPage1.Controls.Add(Me.TxtCardtype)
        Me.TabPage1.Controls.Add(Me.ComboArmarriestatus)
        Me.TabPage1.Controls.Add(Me.BtnSeekCardtype)
        Me.TabPage1.Controls.Add(Me.LbArmarriestatus)
        Me.TabPage1.Controls.Add(Me.LbArname)
        Me.TabPage1.Controls.Add(Me.LbIDCard)
        Me.TabPage1.Controls.Add(Me.BtnSeekIDCard)
        Me.TabPage1.Controls.Add(Me.LbCardtype)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 518)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "   รายละเอียดประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        '
        'BtnSmartCard
        '
        Me.BtnSmartCard.Image = CType(resources.GetObject("BtnSmartCard.Image"), System.Drawing.Image)
        Me.BtnSmartCard.Location = New System.Drawing.Point(895, 243)
        Me.BtnSmartCard.Name = "BtnSmartCard"
        Me.BtnSmartCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSmartCard.TabIndex = 547
        Me.BtnSmartCard.TabStop = False
        Me.BtnSmartCard.UseVisualStyleBackColor = True
        '
        'TxtComments
        '
        Me.TxtComments.Location = New System.Drawing.Point(509, 460)
        Me.TxtComments.MaxLength = 200
        Me.TxtComments.Name = "TxtComments"
        Me.TxtComments.Size = New System.Drawing.Size(479, 20)
        Me.TxtComments.TabIndex = 35
        '
        'LbComments
        '
        Me.LbComments.AutoSize = True
        Me.LbComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbComments.Location = New System.Drawing.Point(371, 463)
        Me.LbComments.Name = "LbComments"
        Me.LbComments.Size = New System.Drawing.Size(52, 13)
        Me.LbComments.TabIndex = 546
        Me.LbComments.Text = "หมายเหตุ"
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Image = CType(resources.GetObject("BtnClearImg.Image"), System.Drawing.Image)
        Me.BtnClearImg.Location = New System.Drawing.Point(961, 243)
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.Size = New System.Drawing.Size(27, 23)
        Me.BtnClearImg.TabIndex = 544
        Me.BtnClearImg.TabStop = False
        Me.BtnClearImg.UseVisualStyleBackColor = True
        '
        'BtnOpenFile
        '
        Me.BtnOpenFile.Image = CType(resources.GetObject("BtnOpenFile.Image"), System.Drawing.Image)
        Me.BtnOpenFile.Location = New System.Drawing.Point(928, 243)
        Me.BtnOpenFile.Name = "BtnOpenFile"
        Me.BtnOpenFile.Size = New System.Drawing.Size(27, 23)
        Me.BtnOpenFile.TabIndex = 543
        Me.BtnOpenFile.TabStop = False
        Me.BtnOpenFile.UseVisualStyleBackColor = True
        '
        'ComboSenddoc
        '
        Me.ComboSenddoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSenddoc.FormattingEnabled = True
        Me.ComboSenddoc.Items.AddRange(New Object() {"1 = ที่อยู่ตามบัตร", "2 = ที่อยู่ที่ติดต่อได้", "3 = ที่ทำงาน"})
        Me.ComboSenddoc.Location = New System.Drawing.Point(509, 218)
        Me.ComboSenddoc.Name = "ComboSenddoc"
        Me.ComboSenddoc.Size = New System.Drawing.Size(257, 21)
        Me.ComboSenddoc.TabIndex = 18
        '
        'LbSenddoc
        '
        Me.LbSenddoc.AutoSize = True
        Me.LbSenddoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSenddoc.Location = New System.Drawing.Point(371, 221)
        Me.LbSenddoc.Name = "LbSenddoc"
        Me.LbSenddoc.Size = New System.Drawing.Size(86, 13)
        Me.LbSenddoc.TabIndex = 542
        Me.LbSenddoc.Text = "สถานที่ส่งเอกสาร"
        '
        'TxtTotalincome
        '
        Me.TxtTotalincome.Location = New System.Drawing.Point(509, 140)
        Me.TxtTotalincome.Name = "TxtTotalincome"
        Me.TxtTotalincome.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtTotalincome.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtTotalincome.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtTotalincome.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalincome.Properties.EditFormat.FormatString = "n2"
        Me.TxtTotalincome.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtTotalincome.Properties.NullText = "0.00"
        Me.TxtTotalincome.Size = New System.Drawing.Size(257, 20)
        Me.TxtTotalincome.TabIndex = 12
        '
        'LbTotalincome
        '
        Me.LbTotalincome.AutoSize = True
        Me.LbTotalincome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTotalincome.Location = New System.Drawing.Point(371, 142)
        Me.LbTotalincome.Name = "LbTotalincome"
        Me.LbTotalincome.Size = New System.Drawing.Size(57, 13)
        Me.LbTotalincome.TabIndex = 540
        Me.LbTotalincome.Text = "รวมรายได้"
        Me.LbTotalincome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArincome
        '
        Me.TxtArincome.Location = New System.Drawing.Point(115, 140)
        Me.TxtArincome.Name = "TxtArincome"
        Me.TxtArincome.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArincome.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArincome.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArincome.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArincome.Properties.EditFormat.FormatString = "n2"
        Me.TxtArincome.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArincome.Properties.NullText = "0.00"
        Me.TxtArincome.Size = New System.Drawing.Size(250, 20)
        Me.TxtArincome.TabIndex = 11
        '
        'LbArincome
        '
        Me.LbArincome.AutoSize = True
        Me.LbArincome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArincome.Location = New System.Drawing.Point(6, 143)
        Me.LbArincome.Name = "LbArincome"
        Me.LbArincome.Size = New System.Drawing.Size(58, 13)
        Me.LbArincome.TabIndex = 538
        Me.LbArincome.Text = "รายได้อื่นๆ"
        Me.LbArincome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboArsex
        '
        Me.ComboArsex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArsex.FormattingEnabled = True
        Me.ComboArsex.Items.AddRange(New Object() {"M = ชาย", "F = หญิง"})
        Me.ComboArsex.Location = New System.Drawing.Point(115, 114)
        Me.ComboArsex.Name = "ComboArsex"
        Me.ComboArsex.Size = New System.Drawing.Size(250, 21)
        Me.ComboArsex.TabIndex = 9
        '
        'LbArsex
        '
        Me.LbArsex.AutoSize = True
        Me.LbArsex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArsex.Location = New System.Drawing.Point(6, 119)
        Me.LbArsex.Name = "LbArsex"
        Me.LbArsex.Size = New System.Drawing.Size(28, 13)
        Me.LbArsex.TabIndex = 536
        Me.LbArsex.Text = "เพศ"
        '
        'BtnCopy3
        '
        Me.BtnCopy3.Image = CType(resources.GetObject("BtnCopy3.Image"), System.Drawing.Image)
        Me.BtnCopy3.Location = New System.Drawing.Point(736, 166)
        Me.BtnCopy3.Name = "BtnCopy3"
        Me.BtnCopy3.Size = New System.Drawing.Size(30, 23)
        Me.BtnCopy3.TabIndex = 534
        Me.BtnCopy3.TabStop = False
        Me.BtnCopy3.UseVisualStyleBackColor = True
        '
        'TxtArbranchcode
        '
        Me.TxtArbranchcode.Location = New System.Drawing.Point(115, 192)
        Me.TxtArbranchcode.MaxLength = 30
        Me.TxtArbranchcode.Name = "TxtArbranchcode"
        Me.TxtArbranchcode.Size = New System.Drawing.Size(250, 20)
        Me.TxtArbranchcode.TabIndex = 15
        '
        'LArbranchcode
        '
        Me.LArbranchcode.AutoSize = True
        Me.LArbranchcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LArbranchcode.Location = New System.Drawing.Point(6, 195)
        Me.LArbranchcode.Name = "LArbranchcode"
        Me.LArbranchcode.Size = New System.Drawing.Size(53, 13)
        Me.LArbranchcode.TabIndex = 533
        Me.LArbranchcode.Text = "เลขที่สาขา"
        '
        'TxtArtaxid
        '
        Me.TxtArtaxid.Location = New System.Drawing.Point(509, 166)
        Me.TxtArtaxid.MaxLength = 30
        Me.TxtArtaxid.Name = "TxtArtaxid"
        Me.TxtArtaxid.Size = New System.Drawing.Size(221, 20)
        Me.TxtArtaxid.TabIndex = 14
        '
        'LbArtaxid
        '
        Me.LbArtaxid.AutoSize = True
        Me.LbArtaxid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtaxid.Location = New System.Drawing.Point(371, 169)
        Me.LbArtaxid.Name = "LbArtaxid"
        Me.LbArtaxid.Size = New System.Drawing.Size(111, 13)
        Me.LbArtaxid.TabIndex = 531
        Me.LbArtaxid.Text = "เลขประจำตัวผู้เสียภาษี"
        '
        'BtnCopy2
        '
        Me.BtnCopy2.Image = CType(resources.GetObject("BtnCopy2.Image"), System.Drawing.Image)
        Me.BtnCopy2.Location = New System.Drawing.Point(961, 376)
        Me.BtnCopy2.Name = "BtnCopy2"
        Me.BtnCopy2.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy2.TabIndex = 530
        Me.BtnCopy2.TabStop = False
        Me.BtnCopy2.UseVisualStyleBackColor = True
        '
        'BtnCopy1
        '
        Me.BtnCopy1.Image = CType(resources.GetObject("BtnCopy1.Image"), System.Drawing.Image)
        Me.BtnCopy1.Location = New System.Drawing.Point(961, 348)
        Me.BtnCopy1.Name = "BtnCopy1"
        Me.BtnCopy1.Size = New System.Drawing.Size(27, 23)
        Me.BtnCopy1.TabIndex = 529
        Me.BtnCopy1.TabStop = False
        Me.BtnCopy1.UseVisualStyleBackColor = True
        '
        'LbArmail
        '
        Me.LbArmail.AutoSize = True
        Me.LbArmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmail.Location = New System.Drawing.Point(6, 328)
        Me.LbArmail.Name = "LbArmail"
        Me.LbArmail.Size = New System.Drawing.Size(36, 13)
        Me.LbArmail.TabIndex = 528
        Me.LbArmail.Text = "E-Mail"
        '
        'TxtArmail
        '
        Me.TxtArmail.Location = New System.Drawing.Point(115, 324)
        Me.TxtArmail.MaxLength = 80
        Me.TxtArmail.Name = "TxtArmail"
        Me.TxtArmail.Size = New System.Drawing.Size(388, 20)
        Me.TxtArmail.TabIndex = 25
        '
        'LbSMS
        '
        Me.LbSMS.AutoSize = True
        Me.LbSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbSMS.Location = New System.Drawing.Point(508, 437)
        Me.LbSMS.Name = "LbSMS"
        Me.LbSMS.Size = New System.Drawing.Size(117, 13)
        Me.LbSMS.TabIndex = 526
        Me.LbSMS.Text = "เบอร์โทรสำหรับส่ง SMS"
        '
        'TxtSMS
        '
        Me.TxtSMS.Location = New System.Drawing.Point(631, 432)
        Me.TxtSMS.MaxLength = 30
        Me.TxtSMS.Name = "TxtSMS"
        Me.TxtSMS.Size = New System.Drawing.Size(357, 20)
        Me.TxtSMS.TabIndex = 33
        '
        'ComboArlevel
        '
        Me.ComboArlevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArlevel.FormattingEnabled = True
        Me.ComboArlevel.Items.AddRange(New Object() {"1 = ดีมาก", "2 = ดี", "3 = ปานกลาง", "4 = แย่"})
        Me.ComboArlevel.Location = New System.Drawing.Point(115, 460)
        Me.ComboArlevel.Name = "ComboArlevel"
        Me.ComboArlevel.Size = New System.Drawing.Size(250, 21)
        Me.ComboArlevel.TabIndex = 34
        '
        'LbArlevel
        '
        Me.LbArlevel.AutoSize = True
        Me.LbArlevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArlevel.Location = New System.Drawing.Point(6, 463)
        Me.LbArlevel.Name = "LbArlevel"
        Me.LbArlevel.Size = New System.Drawing.Size(57, 13)
        Me.LbArlevel.TabIndex = 524
        Me.LbArlevel.Text = "ระดับลูกค้า"
        '
        'ComboArhome
        '
        Me.ComboArhome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArhome.FormattingEnabled = True
        Me.ComboArhome.Items.AddRange(New Object() {"1 = บ้านตัวเอง", "2 = เช่า", "3 = อาศัย", "4 = อื่นๆ"})
        Me.ComboArhome.Location = New System.Drawing.Point(115, 432)
        Me.ComboArhome.Name = "ComboArhome"
        Me.ComboArhome.Size = New System.Drawing.Size(250, 21)
        Me.ComboArhome.TabIndex = 32
        '
        'LbArhome
        '
        Me.LbArhome.AutoSize = True
        Me.LbArhome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArhome.Location = New System.Drawing.Point(6, 435)
        Me.LbArhome.Name = "LbArhome"
        Me.LbArhome.Size = New System.Drawing.Size(62, 13)
        Me.LbArhome.TabIndex = 522
        Me.LbArhome.Text = "ลักษณะที่อยู่"
        '
        'LbArfax_office
        '
        Me.LbArfax_office.AutoSize = True
        Me.LbArfax_office.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax_office.Location = New System.Drawing.Point(508, 409)
        Me.LbArfax_office.Name = "LbArfax_office"
        Me.LbArfax_office.Size = New System.Drawing.Size(98, 13)
        Me.LbArfax_office.TabIndex = 520
        Me.LbArfax_office.Text = "เบอร์แฟกซ์ที่ทำงาน"
        '
        'TxtArfax_office
        '
        Me.TxtArfax_office.Location = New System.Drawing.Point(631, 405)
        Me.TxtArfax_office.MaxLength = 100
        Me.TxtArfax_office.Name = "TxtArfax_office"
        Me.TxtArfax_office.Size = New System.Drawing.Size(357, 20)
        Me.TxtArfax_office.TabIndex = 31
        '
        'LbArtel_office
        '
        Me.LbArtel_office.AutoSize = True
        Me.LbArtel_office.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel_office.Location = New System.Drawing.Point(6, 409)
        Me.LbArtel_office.Name = "LbArtel_office"
        Me.LbArtel_office.Size = New System.Drawing.Size(109, 13)
        Me.LbArtel_office.TabIndex = 518
        Me.LbArtel_office.Text = "เบอร์โทรศัพท์ที่ทำงาน"
        '
        'TxtArtel_office
        '
        Me.TxtArtel_office.Location = New System.Drawing.Point(115, 405)
        Me.TxtArtel_office.MaxLength = 100
        Me.TxtArtel_office.Name = "TxtArtel_office"
        Me.TxtArtel_office.Size = New System.Drawing.Size(387, 20)
        Me.TxtArtel_office.TabIndex = 30
        '
        'TxtAraddr2_office
        '
        Me.TxtAraddr2_office.Location = New System.Drawing.Point(509, 378)
        Me.TxtAraddr2_office.MaxLength = 200
        Me.TxtAraddr2_office.Name = "TxtAraddr2_office"
        Me.TxtAraddr2_office.Size = New System.Drawing.Size(446, 20)
        Me.TxtAraddr2_office.TabIndex = 29
        '
        'TxtAraddr1_office
        '
        Me.TxtAraddr1_office.Location = New System.Drawing.Point(115, 378)
        Me.TxtAraddr1_office.MaxLength = 200
        Me.TxtAraddr1_office.Name = "TxtAraddr1_office"
        Me.TxtAraddr1_office.Size = New System.Drawing.Size(388, 20)
        Me.TxtAraddr1_office.TabIndex = 28
        '
        'LbAraddr1_office
        '
        Me.LbAraddr1_office.AutoSize = True
        Me.LbAraddr1_office.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr1_office.Location = New System.Drawing.Point(6, 382)
        Me.LbAraddr1_office.Name = "LbAraddr1_office"
        Me.LbAraddr1_office.Size = New System.Drawing.Size(64, 13)
        Me.LbAraddr1_office.TabIndex = 514
        Me.LbAraddr1_office.Text = "ที่อยู่ที่ทำงาน"
        '
        'TxtAraddr2_raw
        '
        Me.TxtAraddr2_raw.Location = New System.Drawing.Point(509, 351)
        Me.TxtAraddr2_raw.MaxLength = 200
        Me.TxtAraddr2_raw.Name = "TxtAraddr2_raw"
        Me.TxtAraddr2_raw.Size = New System.Drawing.Size(446, 20)
        Me.TxtAraddr2_raw.TabIndex = 27
        '
        'TxtAraddr1_raw
        '
        Me.TxtAraddr1_raw.Location = New System.Drawing.Point(115, 351)
        Me.TxtAraddr1_raw.MaxLength = 200
        Me.TxtAraddr1_raw.Name = "TxtAraddr1_raw"
        Me.TxtAraddr1_raw.Size = New System.Drawing.Size(388, 20)
        Me.TxtAraddr1_raw.TabIndex = 26
        '
        'LbAraddr1_raw
        '
        Me.LbAraddr1_raw.AutoSize = True
        Me.LbAraddr1_raw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr1_raw.Location = New System.Drawing.Point(6, 355)
        Me.LbAraddr1_raw.Name = "LbAraddr1_raw"
        Me.LbAraddr1_raw.Size = New System.Drawing.Size(66, 13)
        Me.LbAraddr1_raw.TabIndex = 511
        Me.LbAraddr1_raw.Text = "ที่อยู่ตามบัตร"
        '
        'LbArfax
        '
        Me.LbArfax.AutoSize = True
        Me.LbArfax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArfax.Location = New System.Drawing.Point(506, 300)
        Me.LbArfax.Name = "LbArfax"
        Me.LbArfax.Size = New System.Drawing.Size(61, 13)
        Me.LbArfax.TabIndex = 510
        Me.LbArfax.Text = "เบอร์แฟกซ์"
        '
        'TxtArfax
        '
        Me.TxtArfax.Location = New System.Drawing.Point(631, 297)
        Me.TxtArfax.MaxLength = 100
        Me.TxtArfax.Name = "TxtArfax"
        Me.TxtArfax.Size = New System.Drawing.Size(357, 20)
        Me.TxtArfax.TabIndex = 24
        '
        'LbArtel
        '
        Me.LbArtel.AutoSize = True
        Me.LbArtel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtel.Location = New System.Drawing.Point(6, 301)
        Me.LbArtel.Name = "LbArtel"
        Me.LbArtel.Size = New System.Drawing.Size(72, 13)
        Me.LbArtel.TabIndex = 508
        Me.LbArtel.Text = "เบอร์โทรศัพท์"
        '
        'TxtArtel
        '
        Me.TxtArtel.Location = New System.Drawing.Point(115, 297)
        Me.TxtArtel.MaxLength = 100
        Me.TxtArtel.Name = "TxtArtel"
        Me.TxtArtel.Size = New System.Drawing.Size(388, 20)
        Me.TxtArtel.TabIndex = 23
        '
        'TxtAraddr2
        '
        Me.TxtAraddr2.Location = New System.Drawing.Point(509, 270)
        Me.TxtAraddr2.MaxLength = 200
        Me.TxtAraddr2.Name = "TxtAraddr2"
        Me.TxtAraddr2.Size = New System.Drawing.Size(479, 20)
        Me.TxtAraddr2.TabIndex = 22
        '
        'TxtAraddr
        '
        Me.TxtAraddr.Location = New System.Drawing.Point(115, 270)
        Me.TxtAraddr.MaxLength = 200
        Me.TxtAraddr.Name = "TxtAraddr"
        Me.TxtAraddr.Size = New System.Drawing.Size(388, 20)
        Me.TxtAraddr.TabIndex = 21
        '
        'LbAraddr1
        '
        Me.LbAraddr1.AutoSize = True
        Me.LbAraddr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAraddr1.Location = New System.Drawing.Point(6, 274)
        Me.LbAraddr1.Name = "LbAraddr1"
        Me.LbAraddr1.Size = New System.Drawing.Size(74, 13)
        Me.LbAraddr1.TabIndex = 504
        Me.LbAraddr1.Text = "ที่อยู่ที่ติดต่อได้"
        '
        'TxtArsalary
        '
        Me.TxtArsalary.Location = New System.Drawing.Point(509, 114)
        Me.TxtArsalary.Name = "TxtArsalary"
        Me.TxtArsalary.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArsalary.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArsalary.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArsalary.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArsalary.Properties.EditFormat.FormatString = "n2"
        Me.TxtArsalary.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArsalary.Properties.NullText = "0.00"
        Me.TxtArsalary.Size = New System.Drawing.Size(257, 20)
        Me.TxtArsalary.TabIndex = 10
        '
        'LbArsalary
        '
        Me.LbArsalary.AutoSize = True
        Me.LbArsalary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArsalary.Location = New System.Drawing.Point(371, 116)
        Me.LbArsalary.Name = "LbArsalary"
        Me.LbArsalary.Size = New System.Drawing.Size(77, 13)
        Me.LbArsalary.TabIndex = 503
        Me.LbArsalary.Text = "รายได้ต่อเดือน"
        Me.LbArsalary.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAroccupation
        '
        Me.TxtAroccupation.Location = New System.Drawing.Point(115, 166)
        Me.TxtAroccupation.MaxLength = 200
        Me.TxtAroccupation.Name = "TxtAroccupation"
        Me.TxtAroccupation.Size = New System.Drawing.Size(250, 20)
        Me.TxtAroccupation.TabIndex = 13
        '
        'LbAroccupation
        '
        Me.LbAroccupation.AutoSize = True
        Me.LbAroccupation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbAroccupation.Location = New System.Drawing.Point(6, 169)
        Me.LbAroccupation.Name = "LbAroccupation"
        Me.LbAroccupation.Size = New System.Drawing.Size(33, 13)
        Me.LbAroccupation.TabIndex = 500
        Me.LbAroccupation.Text = "อาชีพ"
        '
        'TxtArchild
        '
        Me.TxtArchild.Location = New System.Drawing.Point(630, 244)
        Me.TxtArchild.Name = "TxtArchild"
        Me.TxtArchild.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArchild.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArchild.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArchild.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArchild.Properties.EditFormat.FormatString = "n2"
        Me.TxtArchild.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArchild.Properties.NullText = "0.00"
        Me.TxtArchild.Size = New System.Drawing.Size(136, 20)
        Me.TxtArchild.TabIndex = 20
        '
        'LbArchild
        '
        Me.LbArchild.AutoSize = True
        Me.LbArchild.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArchild.Location = New System.Drawing.Point(506, 248)
        Me.LbArchild.Name = "LbArchild"
        Me.LbArchild.Size = New System.Drawing.Size(60, 13)
        Me.LbArchild.TabIndex = 499
        Me.LbArchild.Text = "จำนวนบุตร"
        Me.LbArchild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArmarriename
        '
        Me.TxtArmarriename.Location = New System.Drawing.Point(115, 244)
        Me.TxtArmarriename.MaxLength = 100
        Me.TxtArmarriename.Name = "TxtArmarriename"
        Me.TxtArmarriename.Size = New System.Drawing.Size(388, 20)
        Me.TxtArmarriename.TabIndex = 19
        '
        'LbArnickname
        '
        Me.LbArnickname.AutoSize = True
        Me.LbArnickname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArnickname.Location = New System.Drawing.Point(777, 14)
        Me.LbArnickname.Name = "LbArnickname"
        Me.LbArnickname.Size = New System.Drawing.Size(39, 13)
        Me.LbArnickname.TabIndex = 496
        Me.LbArnickname.Text = "ชื่อเล่น"
        '
        'TxtArnickname
        '
        Me.TxtArnickname.Location = New System.Drawing.Point(842, 11)
        Me.TxtArnickname.MaxLength = 80
        Me.TxtArnickname.Name = "TxtArnickname"
        Me.TxtArnickname.Size = New System.Drawing.Size(146, 20)
        Me.TxtArnickname.TabIndex = 3
        '
        'LbArmarriename
        '
        Me.LbArmarriename.AutoSize = True
        Me.LbArmarriename.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmarriename.Location = New System.Drawing.Point(6, 247)
        Me.LbArmarriename.Name = "LbArmarriename"
        Me.LbArmarriename.Size = New System.Drawing.Size(52, 13)
        Me.LbArmarriename.TabIndex = 494
        Me.LbArmarriename.Text = "ชื่อคู่สมรส"
        '
        'LbArmarrietitle
        '
        Me.LbArmarrietitle.AutoSize = True
        Me.LbArmarrietitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmarrietitle.Location = New System.Drawing.Point(6, 221)
        Me.LbArmarrietitle.Name = "LbArmarrietitle"
        Me.LbArmarrietitle.Size = New System.Drawing.Size(97, 13)
        Me.LbArmarrietitle.TabIndex = 492
        Me.LbArmarrietitle.Text = "คำนำหน้าชื่อคู่สมรส"
        '
        'TxtArmarrietitle
        '
        Me.TxtArmarrietitle.Location = New System.Drawing.Point(115, 218)
        Me.TxtArmarrietitle.MaxLength = 30
        Me.TxtArmarrietitle.Name = "TxtArmarrietitle"
        Me.TxtArmarrietitle.Size = New System.Drawing.Size(250, 20)
        Me.TxtArmarrietitle.TabIndex = 17
        '
        'TxtArage
        '
        Me.TxtArage.Location = New System.Drawing.Point(681, 10)
        Me.TxtArage.Name = "TxtArage"
        Me.TxtArage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArage.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArage.Properties.DisplayFormat.FormatString = "n2"
        Me.TxtArage.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage.Properties.EditFormat.FormatString = "n2"
        Me.TxtArage.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TxtArage.Properties.NullText = "0.00"
        Me.TxtArage.Size = New System.Drawing.Size(85, 20)
        Me.TxtArage.TabIndex = 2
        '
        'LbArage
        '
        Me.LbArage.AutoSize = True
        Me.LbArage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArage.Location = New System.Drawing.Point(647, 13)
        Me.LbArage.Name = "LbArage"
        Me.LbArage.Size = New System.Drawing.Size(25, 13)
        Me.LbArage.TabIndex = 490
        Me.LbArage.Text = "อายุ"
        Me.LbArage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LbArbirthday
        '
        Me.LbArbirthday.AutoSize = True
        Me.LbArbirthday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArbirthday.Location = New System.Drawing.Point(371, 12)
        Me.LbArbirthday.Name = "LbArbirthday"
        Me.LbArbirthday.Size = New System.Drawing.Size(40, 13)
        Me.LbArbirthday.TabIndex = 488
        Me.LbArbirthday.Text = "วันเกิด"
        Me.LbArbirthday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtArbirthday
        '
        Me.TxtArbirthday.EditValue = New Date(2007, 9, 6, 0, 0, 0, 0)
        Me.TxtArbirthday.Location = New System.Drawing.Point(509, 11)
        Me.TxtArbirthday.Name = "TxtArbirthday"
        Me.TxtArbirthday.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtArbirthday.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtArbirthday.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtArbirthday.Size = New System.Drawing.Size(132, 20)
        Me.TxtArbirthday.TabIndex = 1
        '
        'LbCardexp
        '
        Me.LbCardexp.AutoSize = True
        Me.LbCardexp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardexp.Location = New System.Drawing.Point(371, 65)
        Me.LbCardexp.Name = "LbCardexp"
        Me.LbCardexp.Size = New System.Drawing.Size(60, 13)
        Me.LbCardexp.TabIndex = 486
        Me.LbCardexp.Text = "วันหมดอายุ"
        Me.LbCardexp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtCardexp
        '
        Me.TxtCardexp.EditValue = New Date(2007, 9, 6, 0, 0, 0, 0)
        Me.TxtCardexp.Location = New System.Drawing.Point(509, 62)
        Me.TxtCardexp.Name = "TxtCardexp"
        Me.TxtCardexp.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtCardexp.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtCardexp.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtCardexp.Size = New System.Drawing.Size(132, 20)
        Me.TxtCardexp.TabIndex = 7
        '
        'LbCarddes
        '
        Me.LbCarddes.AutoSize = True
        Me.LbCarddes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCarddes.Location = New System.Drawing.Point(371, 39)
        Me.LbCarddes.Name = "LbCarddes"
        Me.LbCarddes.Size = New System.Drawing.Size(27, 13)
        Me.LbCarddes.TabIndex = 484
        Me.LbCarddes.Text = "บัตร"
        '
        'TxtCarddes
        '
        Me.TxtCarddes.Location = New System.Drawing.Point(509, 36)
        Me.TxtCarddes.MaxLength = 100
        Me.TxtCarddes.Name = "TxtCarddes"
        Me.TxtCarddes.Size = New System.Drawing.Size(257, 20)
        Me.TxtCarddes.TabIndex = 5
        '
        'Picture
        '
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Picture.Location = New System.Drawing.Point(780, 37)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(208, 203)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 479
        Me.Picture.TabStop = False
        '
        'LbArtitle
        '
        Me.LbArtitle.AutoSize = True
        Me.LbArtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArtitle.Location = New System.Drawing.Point(6, 66)
        Me.LbArtitle.Name = "LbArtitle"
        Me.LbArtitle.Size = New System.Drawing.Size(65, 13)
        Me.LbArtitle.TabIndex = 478
        Me.LbArtitle.Text = "คำนำหน้าชื่อ"
        '
        'TxtArname
        '
        Me.TxtArname.Location = New System.Drawing.Point(115, 88)
        Me.TxtArname.MaxLength = 100
        Me.TxtArname.Name = "TxtArname"
        Me.TxtArname.Size = New System.Drawing.Size(651, 20)
        Me.TxtArname.TabIndex = 8
        '
        'TxtArtitle
        '
        Me.TxtArtitle.Location = New System.Drawing.Point(115, 62)
        Me.TxtArtitle.MaxLength = 30
        Me.TxtArtitle.Name = "TxtArtitle"
        Me.TxtArtitle.Size = New System.Drawing.Size(250, 20)
        Me.TxtArtitle.TabIndex = 6
        '
        'TxtIDCard
        '
        Me.TxtIDCard.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtIDCard.Location = New System.Drawing.Point(115, 10)
        Me.TxtIDCard.MaxLength = 30
        Me.TxtIDCard.Name = "TxtIDCard"
        Me.TxtIDCard.Size = New System.Drawing.Size(217, 20)
        Me.TxtIDCard.TabIndex = 0
        '
        'TxtCardtype
        '
        Me.TxtCardtype.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCardtype.Location = New System.Drawing.Point(115, 36)
        Me.TxtCardtype.MaxLength = 30
        Me.TxtCardtype.Name = "TxtCardtype"
        Me.TxtCardtype.Size = New System.Drawing.Size(217, 20)
        Me.TxtCardtype.TabIndex = 4
        '
        'ComboArmarriestatus
        '
        Me.ComboArmarriestatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArmarriestatus.FormattingEnabled = True
        Me.ComboArmarriestatus.Items.AddRange(New Object() {"1 = โสด", "2 = สมรส", "3 = หย่า"})
        Me.ComboArmarriestatus.Location = New System.Drawing.Point(509, 192)
        Me.ComboArmarriestatus.Name = "ComboArmarriestatus"
        Me.ComboArmarriestatus.Size = New System.Drawing.Size(257, 21)
        Me.ComboArmarriestatus.TabIndex = 16
        '
        'BtnSeekCardtype
        '
        Me.BtnSeekCardtype.Image = CType(resources.GetObject("BtnSeekCardtype.Image"), System.Drawing.Image)
        Me.BtnSeekCardtype.Location = New System.Drawing.Point(338, 34)
        Me.BtnSeekCardtype.Name = "BtnSeekCardtype"
        Me.BtnSeekCardtype.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekCardtype.TabIndex = 442
        Me.BtnSeekCardtype.TabStop = False
        Me.BtnSeekCardtype.UseVisualStyleBackColor = True
        '
        'LbArmarriestatus
        '
        Me.LbArmarriestatus.AutoSize = True
        Me.LbArmarriestatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArmarriestatus.Location = New System.Drawing.Point(371, 195)
        Me.LbArmarriestatus.Name = "LbArmarriestatus"
        Me.LbArmarriestatus.Size = New System.Drawing.Size(53, 13)
        Me.LbArmarriestatus.TabIndex = 436
        Me.LbArmarriestatus.Text = "สถานภาพ"
        '
        'LbArname
        '
        Me.LbArname.AutoSize = True
        Me.LbArname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbArname.Location = New System.Drawing.Point(6, 91)
        Me.LbArname.Name = "LbArname"
        Me.LbArname.Size = New System.Drawing.Size(20, 13)
        Me.LbArname.TabIndex = 435
        Me.LbArname.Text = "ชื่อ"
        '
        'LbIDCard
        '
        Me.LbIDCard.AutoSize = True
        Me.LbIDCard.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbIDCard.Location = New System.Drawing.Point(6, 14)
        Me.LbIDCard.Name = "LbIDCard"
        Me.LbIDCard.Size = New System.Drawing.Size(51, 13)
        Me.LbIDCard.TabIndex = 405
        Me.LbIDCard.Text = "เลขที่บัตร"
        '
        'BtnSeekIDCard
        '
        Me.BtnSeekIDCard.Image = CType(resources.GetObject("BtnSeekIDCard.Image"), System.Drawing.Image)
        Me.BtnSeekIDCard.Location = New System.Drawing.Point(338, 7)
        Me.BtnSeekIDCard.Name = "BtnSeekIDCard"
        Me.BtnSeekIDCard.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeekIDCard.TabIndex = 401
        Me.BtnSeekIDCard.TabStop = False
        Me.BtnSeekIDCard.UseVisualStyleBackColor = True
        '
        'LbCardtype
        '
        Me.LbCardtype.AutoSize = True
        Me.LbCardtype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbCardtype.Location = New System.Drawing.Point(6, 41)
        Me.LbCardtype.Name = "LbCardtype"
        Me.LbCardtype.Size = New System.Drawing.Size(83, 13)
        Me.LbCardtype.TabIndex = 409
        Me.LbCardtype.Text = "รหัสประเภทบัตร"
        '
        'GridView6
        '
        Me.GridView6.Name = "GridView6"
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Controls.Add(Me.TabPage3)
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.ImageList = Me.ImageList
        Me.TabControl.Location = New System.Drawing.Point(0, 31)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(1004, 545)
        Me.TabControl.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.GridControl)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 518)
        Me.TabPage3.TabIndex = 3
        Me.TabPage3.Text = "ประวัติสินเชื่อ"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(7, 7)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemComboBox1, Me.RepositoryItemCalcEdit1, Me.RepositoryItemCalcEdit2, Me.RepositoryItemCalcEdit3, Me.RepositoryItemDateEdit1, Me.RepositoryItemDateEdit2, Me.RepositoryItemCalcEdit4, Me.RepositoryItemCalcEdit5, Me.RepositoryItemCalcEdit7})
        Me.GridControl.Size = New System.Drawing.Size(981, 503)
        Me.GridControl.TabIndex = 17
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView, Me.GridView7})
        '
        'GridView
        '
        Me.GridView.Appearance.ColumnFilterButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButton.Options.UseForeColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.BorderColor = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.ColumnFilterButtonActive.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.ColumnFilterButtonActive.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.GridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.GridView.Appearance.Empty.BackColor = System.Drawing.Color.Azure
        Me.GridView.Appearance.Empty.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.GridView.Appearance.EvenRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridView.Appearance.FilterCloseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FilterCloseButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FilterCloseButton.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.GridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.GridView.Appearance.FilterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.FilterPanel.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.FixedLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.GridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedCell.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.GridView.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.GridView.Appearance.FocusedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.GridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.GridView.Appearance.FooterPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.FooterPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.FooterPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupButton.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.GridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.GridView.Appearance.GroupFooter.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupFooter.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupFooter.Options.UseForeColor = True
        Me.GridView.Appearance.GroupPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.GridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.GridView.Appearance.GroupRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.BorderColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.GridView.Appearance.GroupRow.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GridView.Appearance.GroupRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.GridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.GridView.Appearance.GroupRow.Options.UseFont = True
        Me.GridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.GridView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.BorderColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.GridView.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.HeaderPanel.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.GridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.GridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridView.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.GridView.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.GridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.GridView.Appearance.HorzLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.OddRow.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.OddRow.Options.UseBackColor = True
        Me.GridView.Appearance.OddRow.Options.UseForeColor = True
        Me.GridView.Appearance.Preview.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GridView.Appearance.Preview.ForeColor = System.Drawing.Color.FromArgb(CType(CType(88, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.GridView.Appearance.Preview.Options.UseBackColor = True
        Me.GridView.Appearance.Preview.Options.UseForeColor = True
        Me.GridView.Appearance.Row.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.Row.ForeColor = System.Drawing.Color.Black
        Me.GridView.Appearance.Row.Options.UseBackColor = True
        Me.GridView.Appearance.Row.Options.UseForeColor = True
        Me.GridView.Appearance.RowSeparator.BackColor = System.Drawing.Color.White
        Me.GridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.GridView.Appearance.SelectedRow.ForeColor = System.Drawing.Color.White
        Me.GridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.GridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.GridView.Appearance.VertLine.BackColor = System.Drawing.Color.FromArgb(CType(CType(99, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(196, Byte), Integer))
        Me.GridView.Appearance.VertLine.Options.UseBackColor = True
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Cardtype, Me.Days, Me.Contractno, Me.Cardstatus, Me.Loan, Me.Interesting, Me.Vat, Me.Loanpay, Me.Interrespay, Me.Taxpay, Me.Loanremain, Me.Interresremain, Me.Taxremain})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowFilter = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Cardtype
        '
        Me.Cardtype.Caption = "ชนิดการ์ด"
        Me.Cardtype.FieldName = "Cardtype"
        Me.Cardtype.Name = "Cardtype"
        Me.Cardtype.OptionsColumn.AllowEdit = False
        Me.Cardtype.OptionsColumn.AllowFocus = False
        Me.Cardtype.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cardtype.OptionsFilter.AllowAutoFilter = False
        Me.Cardtype.OptionsFilter.AllowFilter = False
        Me.Cardtype.Visible = True
        Me.Cardtype.VisibleIndex = 0
        Me.Cardtype.Width = 58
        '
        'Days
        '
        Me.Days.Caption = "วันที่ทำสัญญา"
        Me.Days.ColumnEdit = Me.RepositoryItemDateEdit1
        Me.Days.FieldName = "Days"
        Me.Days.Name = "Days"
        Me.Days.OptionsColumn.AllowEdit = False
        Me.Days.OptionsColumn.AllowFocus = False
        Me.Days.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Days.OptionsFilter.AllowAutoFilter = False
        Me.Days.OptionsFilter.AllowFilter = False
        Me.Days.Visible = True
        Me.Days.VisibleIndex = 2
        Me.Days.Width = 76
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'Contractno
        '
        Me.Contractno.Caption = "เลขที่สัญญา"
        Me.Contractno.FieldName = "Contractno"
        Me.Contractno.Name = "Contractno"
        Me.Contractno.OptionsColumn.AllowEdit = False
        Me.Contractno.OptionsColumn.AllowFocus = False
        Me.Contractno.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Contractno.OptionsFilter.AllowAutoFilter = False
        Me.Contractno.OptionsFilter.AllowFilter = False
        Me.Contractno.Visible = True
        Me.Contractno.VisibleIndex = 3
        Me.Contractno.Width = 96
        '
        'Cardstatus
        '
        Me.Cardstatus.Caption = "สถานะการ์ด"
        Me.Cardstatus.FieldName = "Cardstatus"
        Me.Cardstatus.Name = "Cardstatus"
        Me.Cardstatus.OptionsColumn.AllowEdit = False
        Me.Cardstatus.OptionsColumn.AllowFocus = False
        Me.Cardstatus.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cardstatus.OptionsFilter.AllowAutoFilter = False
        Me.Cardstatus.OptionsFilter.AllowFilter = False
        Me.Cardstatus.Visible = True
        Me.Cardstatus.VisibleIndex = 1
        Me.Cardstatus.Width = 67
        '
        'Loan
        '
        Me.Loan.AppearanceCell.Options.UseTextOptions = True
        Me.Loan.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Loan.Caption = "เงินต้นทั้งสิ้น"
        Me.Loan.DisplayFormat.FormatString = "n2"
        Me.Loan.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loan.FieldName = "Loan"
        Me.Loan.Name = "Loan"
        Me.Loan.OptionsColumn.AllowEdit = False
        Me.Loan.OptionsColumn.AllowFocus = False
        Me.Loan.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loan.OptionsFilter.AllowAutoFilter = False
        Me.Loan.OptionsFilter.AllowFilter = False
        Me.Loan.Visible = True
        Me.Loan.VisibleIndex = 4
        Me.Loan.Width = 78
        '
        'Interesting
        '
        Me.Interesting.AppearanceCell.Options.UseTextOptions = True
        Me.Interesting.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Interesting.Caption = "ดอกเบี้ยทั้งสิ้น"
        Me.Interesting.DisplayFormat.FormatString = "n2"
        Me.Interesting.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interesting.FieldName = "Interesting"
        Me.Interesting.Name = "Interesting"
        Me.Interesting.OptionsColumn.AllowEdit = False
        Me.Interesting.OptionsColumn.AllowFocus = False
        Me.Interesting.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interesting.OptionsFilter.AllowAutoFilter = False
        Me.Interesting.OptionsFilter.AllowFilter = False
        Me.Interesting.Visible = True
        Me.Interesting.VisibleIndex = 5
        Me.Interesting.Width = 78
        '
        'Vat
        '
        Me.Vat.AppearanceCell.Options.UseTextOptions = True
        Me.Vat.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Vat.Caption = "ภาษีทั้งสิ้น"
        Me.Vat.DisplayFormat.FormatString = "n2"
        Me.Vat.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Vat.FieldName = "Vat"
        Me.Vat.Name = "Vat"
        Me.Vat.OptionsColumn.AllowEdit = False
        Me.Vat.OptionsColumn.AllowFocus = False
        Me.Vat.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Vat.OptionsFilter.AllowAutoFilter = False
        Me.Vat.OptionsFilter.AllowFilter = False
        Me.Vat.Visible = True
        Me.Vat.VisibleIndex = 6
        Me.Vat.Width = 70
        '
        'Loanpay
        '
        Me.Loanpay.Caption = "เงินต้นที่ชำระ"
        Me.Loanpay.ColumnEdit = Me.RepositoryItemCalcEdit5
        Me.Loanpay.DisplayFormat.FormatString = "n2"
        Me.Loanpay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loanpay.FieldName = "Loanpay"
        Me.Loanpay.Name = "Loanpay"
        Me.Loanpay.OptionsColumn.AllowEdit = False
        Me.Loanpay.OptionsColumn.AllowFocus = False
        Me.Loanpay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loanpay.OptionsFilter.AllowAutoFilter = False
        Me.Loanpay.OptionsFilter.AllowFilter = False
        Me.Loanpay.Visible = True
        Me.Loanpay.VisibleIndex = 7
        Me.Loanpay.Width = 81
        '
        'RepositoryItemCalcEdit5
        '
        Me.RepositoryItemCalcEdit5.AutoHeight = False
        Me.RepositoryItemCalcEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit5.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit5.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit5.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit5.Name = "RepositoryItemCalcEdit5"
        '
        'Interrespay
        '
        Me.Interrespay.Caption = "ดอกเบี้ยที่ชำระ"
        Me.Interrespay.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.Interrespay.DisplayFormat.FormatString = "n2"
        Me.Interrespay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interrespay.FieldName = "Interrespay"
        Me.Interrespay.Name = "Interrespay"
        Me.Interrespay.OptionsColumn.AllowEdit = False
        Me.Interrespay.OptionsColumn.AllowFocus = False
        Me.Interrespay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interrespay.OptionsFilter.AllowAutoFilter = False
        Me.Interrespay.OptionsFilter.AllowFilter = False
        Me.Interrespay.Visible = True
        Me.Interrespay.VisibleIndex = 8
        Me.Interrespay.Width = 80
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'Taxpay
        '
        Me.Taxpay.AppearanceCell.Options.UseTextOptions = True
        Me.Taxpay.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Taxpay.Caption = "ภาษีที่ชำระ"
        Me.Taxpay.DisplayFormat.FormatString = "n2"
        Me.Taxpay.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Taxpay.FieldName = "Taxpay"
        Me.Taxpay.Name = "Taxpay"
        Me.Taxpay.OptionsColumn.AllowEdit = False
        Me.Taxpay.OptionsColumn.AllowFocus = False
        Me.Taxpay.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Taxpay.OptionsFilter.AllowAutoFilter = False
        Me.Taxpay.OptionsFilter.AllowFilter = False
        Me.Taxpay.Visible = True
        Me.Taxpay.VisibleIndex = 9
        Me.Taxpay.Width = 64
        '
        'Loanremain
        '
        Me.Loanremain.Caption = "เงินต้นคงค้าง"
        Me.Loanremain.ColumnEdit = Me.RepositoryItemCalcEdit3
        Me.Loanremain.DisplayFormat.FormatString = "n2"
        Me.Loanremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Loanremain.FieldName = "Loanremain"
        Me.Loanremain.Name = "Loanremain"
        Me.Loanremain.OptionsColumn.AllowEdit = False
        Me.Loanremain.OptionsColumn.AllowFocus = False
        Me.Loanremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Loanremain.OptionsFilter.AllowAutoFilter = False
        Me.Loanremain.OptionsFilter.AllowFilter = False
        Me.Loanremain.Visible = True
        Me.Loanremain.VisibleIndex = 10
        Me.Loanremain.Width = 76
        '
        'RepositoryItemCalcEdit3
        '
        Me.RepositoryItemCalcEdit3.AutoHeight = False
        Me.RepositoryItemCalcEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit3.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit3.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit3.Name = "RepositoryItemCalcEdit3"
        '
        'Interresremain
        '
        Me.Interresremain.Caption = "ดอกเบี้ยคงค้าง"
        Me.Interresremain.ColumnEdit = Me.RepositoryItemCalcEdit7
        Me.Interresremain.DisplayFormat.FormatString = "n2"
        Me.Interresremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Interresremain.FieldName = "Interresremain"
        Me.Interresremain.Name = "Interresremain"
        Me.Interresremain.OptionsColumn.AllowEdit = False
        Me.Interresremain.OptionsColumn.AllowFocus = False
        Me.Interresremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Interresremain.OptionsFilter.AllowAutoFilter = False
        Me.Interresremain.OptionsFilter.AllowFilter = False
        Me.Interresremain.Visible = True
        Me.Interresremain.VisibleIndex = 11
        '
        'RepositoryItemCalcEdit7
        '
        Me.RepositoryItemCalcEdit7.AutoHeight = False
        Me.RepositoryItemCalcEdit7.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit7.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit7.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit7.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit7.Name = "RepositoryItemCalcEdit7"
        '
        'Taxremain
        '
        Me.Taxremain.AppearanceCell.Options.UseTextOptions = True
        Me.Taxremain.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Taxremain.Caption = "ภาษีคงค้าง"
        Me.Taxremain.DisplayFormat.FormatString = "n2"
        Me.Taxremain.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Taxremain.FieldName = "Taxremain"
        Me.Taxremain.Name = "Taxremain"
        Me.Taxremain.OptionsColumn.AllowEdit = False
        Me.Taxremain.OptionsColumn.AllowFocus = False
        Me.Taxremain.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Taxremain.OptionsFilter.AllowAutoFilter = False
        Me.Taxremain.OptionsFilter.AllowFilter = False
        Me.Taxremain.Visible = True
        Me.Taxremain.VisibleIndex = 12
        Me.Taxremain.Width = 80
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RepositoryItemComboBox1.Items.AddRange(New Object() {"N", "Y "})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        Me.RepositoryItemComboBox1.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'RepositoryItemCalcEdit2
        '
        Me.RepositoryItemCalcEdit2.AutoHeight = False
        Me.RepositoryItemCalcEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit2.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit2.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit2.Mask.EditMask = "n2"
        Me.RepositoryItemCalcEdit2.Name = "RepositoryItemCalcEdit2"
        '
        'RepositoryItemDateEdit2
        '
        Me.RepositoryItemDateEdit2.AutoHeight = False
        Me.RepositoryItemDateEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit2.Name = "RepositoryItemDateEdit2"
        Me.RepositoryItemDateEdit2.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'RepositoryItemCalcEdit4
        '
        Me.RepositoryItemCalcEdit4.AutoHeight = False
        Me.RepositoryItemCalcEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit4.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.None
        Me.RepositoryItemCalcEdit4.Name = "RepositoryItemCalcEdit4"
        '
        'GridView7
        '
        Me.GridView7.GridControl = Me.GridControl
        Me.GridView7.Name = "GridView7"
        '
        'ImageList
        '
        Me.ImageList.ImageStream = CType(resources.GetObject("ImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList.Images.SetKeyName(0, "pin_blue.png")
        Me.ImageList.Images.SetKeyName(1, "earth_view.png")
        Me.ImageList.Images.SetKeyName(2, "history2.png")
        '
        'TimerSmartcard
        '
        Me.TimerSmartcard.Interval = 2000
        '
        'Frm_arhistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_arhistory"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "บันทึกประวัติผู้เช่าซื้อ/ผู้ค้ำ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.TxtTotalincome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArincome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArsalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArchild.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArbirthday.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtArbirthday.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCardexp.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtCardexp.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
