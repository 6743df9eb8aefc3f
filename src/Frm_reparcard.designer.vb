Partial Class Frm_reparcard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_reparcard))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.ToolStripPrint = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDesign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripClear = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExit = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.GridControl = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Contractno = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Arname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ComboStgroup = New System.Windows.Forms.ComboBox()
        Me.TxtCode2 = New System.Windows.Forms.TextBox()
        Me.BtnSeek2 = New System.Windows.Forms.Button()
        Me.LbTranstax = New System.Windows.Forms.Label()
        Me.ComboCardstatus = New System.Windows.Forms.ComboBox()
        Me.LbStatus = New System.Windows.Forms.Label()
        Me.ComboArtype = New System.Windows.Forms.ComboBox()
        Me.Txtdaybegin = New DevExpress.XtraEditors.DateEdit()
        Me.Txtdayend = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCode1 = New System.Windows.Forms.TextBox()
        Me.LbEndday = New System.Windows.Forms.Label()
        Me.LbBeginday = New System.Windows.Forms.Label()
        Me.BtnSeek1 = New System.Windows.Forms.Button()
        Me.GroupBox = New System.Windows.Forms.GroupBox()
        Me.RadioButton26 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.TabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LbTaxcalctype = New System.Windows.Forms.Label()
        Me.ComboTaxcalctype = New System.Windows.Forms.ComboBox()
        Me.LbContractno = New System.Windows.Forms.Label()
        Me.LbType = New System.Windows.Forms.Label()
        Me.LbEndcode = New System.Windows.Forms.Label()
        Me.LbBegincode = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LbTaxcalctype2 = New System.Windows.Forms.Label()
        Me.ComboTaxcalctype2 = New System.Windows.Forms.ComboBox()
        Me.LbContractno2 = New System.Windows.Forms.Label()
        Me.LbType2 = New System.Windows.Forms.Label()
        Me.LbEndcode2 = New System.Windows.Forms.Label()
        Me.LbBegincode2 = New System.Windows.Forms.Label()
        Me.TxtCode12 = New System.Windows.Forms.TextBox()
        Me.ComboStgroup2 = New System.Windows.Forms.ComboBox()
        Me.Txtdayend2 = New DevExpress.XtraEditors.DateEdit()
        Me.TxtCode22 = New System.Windows.Forms.TextBox()
        Me.Txtdaybegin2 = New DevExpress.XtraEditors.DateEdit()
        Me.ComboArtype2 = New System.Windows.Forms.ComboBox()
        Me.BtnSeek22 = New System.Windows.Forms.Button()
        Me.LbEndday2 = New System.Windows.Forms.Label()
        Me.LbTranstax2 = New System.Windows.Forms.Label()
        Me.LbStatus2 = New System.Windows.Forms.Label()
        Me.LbBeginday2 = New System.Windows.Forms.Label()
        Me.BtnSeek12 = New System.Windows.Forms.Button()
        Me.ComboCardstatus2 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton27 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.LbDay = New System.Windows.Forms.Label()
        Me.LbStatus3 = New System.Windows.Forms.Label()
        Me.ComboCardstatus3 = New System.Windows.Forms.ComboBox()
        Me.TxtDay = New DevExpress.XtraEditors.DateEdit()
        Me.TxtYear = New System.Windows.Forms.TextBox()
        Me.LbYear = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton25 = New System.Windows.Forms.RadioButton()
        Me.RadioButton24 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.ToolStrip.SuspendLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.Txtdayend2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdayend2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtdaybegin2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.TxtDay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.BackgroundImage = CType(resources.GetObject("ToolStrip.BackgroundImage"), System.Drawing.Image)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripPrint, Me.ToolStripDesign, Me.ToolStripSeparator1, Me.ToolStripClear, Me.ToolStripExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1004, 31)
        Me.ToolStrip.TabIndex = 0
        Me.ToolStrip.Text = "เพิ่ม"
        '
        'ToolStripPrint
        '
        Me.ToolStripPrint.Image = CType(resources.GetObject("ToolStripPrint.Image"), System.Drawing.Image)
        Me.ToolStripPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripPrint.Name = "ToolStripPrint"
        Me.ToolStripPrint.Size = New System.Drawing.Size(81, 28)
        Me.ToolStripPrint.Text = "พิมพ์ (F5)"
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
        Me.ToolStripClear.Size = New System.Drawing.Size(74, 28)
        Me.ToolStripClear.Text = "ล้าง (F4)"
        Me.ToolStripClear.ToolTipText = "ล้างข้อความ"
        '
        'ToolStripExit
        '
        Me.ToolStripExit.Image = CType(resources.GetObject("ToolStripExit.Image"), System.Drawing.Image)
        Me.ToolStripExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExit.Name = "ToolStripExit"
        Me.ToolStripExit.Size = New System.Drawing.Size(77, 28)
        Me.ToolStripExit.Text = "ออก (F9)"
        Me.ToolStripExit.ToolTipText = "กลับสู่โปรแกรมหลัก"
        '
        'GridControl
        '
        Me.GridControl.Location = New System.Drawing.Point(590, 396)
        Me.GridControl.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl.MainView = Me.GridView
        Me.GridControl.Name = "GridControl"
        Me.GridControl.Size = New System.Drawing.Size(286, 110)
        Me.GridControl.TabIndex = 504
        Me.GridControl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        Me.GridControl.Visible = False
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
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Contractno, Me.Arname})
        Me.GridView.GridControl = Me.GridControl
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsBehavior.AutoPopulateColumns = False
        Me.GridView.OptionsCustomization.AllowColumnMoving = False
        Me.GridView.OptionsCustomization.AllowGroup = False
        Me.GridView.OptionsNavigation.AutoFocusNewRow = True
        Me.GridView.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView.OptionsView.EnableAppearanceOddRow = True
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.OptionsView.ShowIndicator = False
        Me.GridView.PaintStyleName = "Office2003"
        '
        'Contractno
        '
        Me.Contractno.Caption = "Contractno"
        Me.Contractno.FieldName = "Contractno"
        Me.Contractno.Name = "Contractno"
        Me.Contractno.Visible = True
        Me.Contractno.VisibleIndex = 0
        Me.Contractno.Width = 80
        '
        'Arname
        '
        Me.Arname.Caption = "Arname"
        Me.Arname.FieldName = "Arname"
        Me.Arname.Name = "Arname"
        Me.Arname.OptionsFilter.AllowFilter = False
        Me.Arname.Visible = True
        Me.Arname.VisibleIndex = 1
        Me.Arname.Width = 124
        '
        'ComboStgroup
        '
        Me.ComboStgroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStgroup.FormattingEnabled = True
        Me.ComboStgroup.Items.AddRange(New Object() {"1 = เครื่องใช้ไฟฟ้า", "2 = รถ", "3 = อสังหาริมทรัพย์", "4 = อื่น ๆ"})
        Me.ComboStgroup.Location = New System.Drawing.Point(663, 29)
        Me.ComboStgroup.Name = "ComboStgroup"
        Me.ComboStgroup.Size = New System.Drawing.Size(180, 21)
        Me.ComboStgroup.TabIndex = 503
        '
        'TxtCode2
        '
        Me.TxtCode2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode2.Location = New System.Drawing.Point(663, 56)
        Me.TxtCode2.MaxLength = 20
        Me.TxtCode2.Name = "TxtCode2"
        Me.TxtCode2.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode2.TabIndex = 501
        '
        'BtnSeek2
        '
        Me.BtnSeek2.Image = CType(resources.GetObject("BtnSeek2.Image"), System.Drawing.Image)
        Me.BtnSeek2.Location = New System.Drawing.Point(849, 54)
        Me.BtnSeek2.Name = "BtnSeek2"
        Me.BtnSeek2.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek2.TabIndex = 502
        Me.BtnSeek2.TabStop = False
        Me.BtnSeek2.UseVisualStyleBackColor = True
        '
        'LbTranstax
        '
        Me.LbTranstax.AutoSize = True
        Me.LbTranstax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTranstax.Location = New System.Drawing.Point(559, 85)
        Me.LbTranstax.Name = "LbTranstax"
        Me.LbTranstax.Size = New System.Drawing.Size(51, 13)
        Me.LbTranstax.TabIndex = 500
        Me.LbTranstax.Text = "นำส่งภาษี"
        '
        'ComboCardstatus
        '
        Me.ComboCardstatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus.FormattingEnabled = True
        Me.ComboCardstatus.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก", "ALL"})
        Me.ComboCardstatus.Location = New System.Drawing.Point(663, 109)
        Me.ComboCardstatus.Name = "ComboCardstatus"
        Me.ComboCardstatus.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardstatus.TabIndex = 2
        '
        'LbStatus
        '
        Me.LbStatus.AutoSize = True
        Me.LbStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus.Location = New System.Drawing.Point(559, 112)
        Me.LbStatus.Name = "LbStatus"
        Me.LbStatus.Size = New System.Drawing.Size(63, 13)
        Me.LbStatus.TabIndex = 499
        Me.LbStatus.Text = "สถานะการ์ด"
        '
        'ComboArtype
        '
        Me.ComboArtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype.FormattingEnabled = True
        Me.ComboArtype.Items.AddRange(New Object() {"ALL", "Y", "N"})
        Me.ComboArtype.Location = New System.Drawing.Point(663, 82)
        Me.ComboArtype.Name = "ComboArtype"
        Me.ComboArtype.Size = New System.Drawing.Size(180, 21)
        Me.ComboArtype.TabIndex = 3
        '
        'Txtdaybegin
        '
        Me.Txtdaybegin.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin.Location = New System.Drawing.Point(663, 30)
        Me.Txtdaybegin.Name = "Txtdaybegin"
        Me.Txtdaybegin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdaybegin.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdaybegin.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdaybegin.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin.TabIndex = 0
        '
        'Txtdayend
        '
        Me.Txtdayend.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdayend.Location = New System.Drawing.Point(663, 56)
        Me.Txtdayend.Name = "Txtdayend"
        Me.Txtdayend.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdayend.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdayend.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdayend.Size = New System.Drawing.Size(180, 20)
        Me.Txtdayend.TabIndex = 1
        '
        'TxtCode1
        '
        Me.TxtCode1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode1.Location = New System.Drawing.Point(663, 30)
        Me.TxtCode1.MaxLength = 20
        Me.TxtCode1.Name = "TxtCode1"
        Me.TxtCode1.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode1.TabIndex = 4
        '
        'LbEndday
        '
        Me.LbEndday.AutoSize = True
        Me.LbEndday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday.Location = New System.Drawing.Point(559, 59)
        Me.LbEndday.Name = "LbEndday"
        Me.LbEndday.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday.TabIndex = 351
        Me.LbEndday.Text = "ถึงวันที่"
        '
        'LbBeginday
        '
        Me.LbBeginday.AutoSize = True
        Me.LbBeginday.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday.Location = New System.Drawing.Point(559, 33)
        Me.LbBeginday.Name = "LbBeginday"
        Me.LbBeginday.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday.TabIndex = 350
        Me.LbBeginday.Text = "ตั้งแต่วันที่"
        '
        'BtnSeek1
        '
        Me.BtnSeek1.Image = CType(resources.GetObject("BtnSeek1.Image"), System.Drawing.Image)
        Me.BtnSeek1.Location = New System.Drawing.Point(849, 28)
        Me.BtnSeek1.Name = "BtnSeek1"
        Me.BtnSeek1.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek1.TabIndex = 142
        Me.BtnSeek1.TabStop = False
        Me.BtnSeek1.UseVisualStyleBackColor = True
        '
        'GroupBox
        '
        Me.GroupBox.Controls.Add(Me.RadioButton26)
        Me.GroupBox.Controls.Add(Me.RadioButton9)
        Me.GroupBox.Controls.Add(Me.RadioButton8)
        Me.GroupBox.Controls.Add(Me.RadioButton7)
        Me.GroupBox.Controls.Add(Me.RadioButton6)
        Me.GroupBox.Controls.Add(Me.RadioButton5)
        Me.GroupBox.Controls.Add(Me.RadioButton4)
        Me.GroupBox.Controls.Add(Me.RadioButton3)
        Me.GroupBox.Controls.Add(Me.RadioButton2)
        Me.GroupBox.Controls.Add(Me.RadioButton1)
        Me.GroupBox.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox.Name = "GroupBox"
        Me.GroupBox.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox.TabIndex = 384
        Me.GroupBox.TabStop = False
        Me.GroupBox.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(12, 231)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(266, 17)
        Me.RadioButton26.TabIndex = 9
        Me.RadioButton26.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามการคิดภาษี"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(12, 208)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(287, 17)
        Me.RadioButton9.TabIndex = 8
        Me.RadioButton9.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามเขตการเก็บเงิน"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(12, 185)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(273, 17)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามพนักงานขาย"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(311, 17)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามรหัสพนักงานเก็บเงิน"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(295, 17)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามวันครบอายุสัญญา"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(260, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามเลขสัญญา"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(277, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามประเภทสินค้า"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(270, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามรหัสผู้เช่าซื้อ"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(270, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามสถานะการ์ด"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(276, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่ตามวันที่ทำสัญญา"
        Me.RadioButton1.UseVisualStyleBackColor = True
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
        Me.TabControl.TabIndex = 505
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LbTaxcalctype)
        Me.TabPage1.Controls.Add(Me.ComboTaxcalctype)
        Me.TabPage1.Controls.Add(Me.LbContractno)
        Me.TabPage1.Controls.Add(Me.LbType)
        Me.TabPage1.Controls.Add(Me.LbEndcode)
        Me.TabPage1.Controls.Add(Me.LbBegincode)
        Me.TabPage1.Controls.Add(Me.GroupBox)
        Me.TabPage1.Controls.Add(Me.GridControl)
        Me.TabPage1.Controls.Add(Me.TxtCode1)
        Me.TabPage1.Controls.Add(Me.ComboStgroup)
        Me.TabPage1.Controls.Add(Me.Txtdayend)
        Me.TabPage1.Controls.Add(Me.TxtCode2)
        Me.TabPage1.Controls.Add(Me.Txtdaybegin)
        Me.TabPage1.Controls.Add(Me.ComboArtype)
        Me.TabPage1.Controls.Add(Me.BtnSeek2)
        Me.TabPage1.Controls.Add(Me.LbEndday)
        Me.TabPage1.Controls.Add(Me.LbTranstax)
        Me.TabPage1.Controls.Add(Me.LbStatus)
        Me.TabPage1.Controls.Add(Me.LbBeginday)
        Me.TabPage1.Controls.Add(Me.BtnSeek1)
        Me.TabPage1.Controls.Add(Me.ComboCardstatus)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(996, 519)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "รายงานสรุปการ์ดสินเชื่อดอกเบี้ยคงที่"
        '
        'LbTaxcalctype
        '
        Me.LbTaxcalctype.AutoSize = True
        Me.LbTaxcalctype.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxcalctype.Location = New System.Drawing.Point(558, 139)
        Me.LbTaxcalctype.Name = "LbTaxcalctype"
        Me.LbTaxcalctype.Size = New System.Drawing.Size(59, 13)
        Me.LbTaxcalctype.TabIndex = 553
        Me.LbTaxcalctype.Text = "คิดภาษีจาก"
        '
        'ComboTaxcalctype
        '
        Me.ComboTaxcalctype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxcalctype.FormattingEnabled = True
        Me.ComboTaxcalctype.Items.AddRange(New Object() {"1 = ดอกเบี้ย", "2 = เงินต้น", "3 = เงินต้นและดอกเบี้ย"})
        Me.ComboTaxcalctype.Location = New System.Drawing.Point(663, 136)
        Me.ComboTaxcalctype.Name = "ComboTaxcalctype"
        Me.ComboTaxcalctype.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxcalctype.TabIndex = 552
        '
        'LbContractno
        '
        Me.LbContractno.AutoSize = True
        Me.LbContractno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContractno.Location = New System.Drawing.Point(559, 32)
        Me.LbContractno.Name = "LbContractno"
        Me.LbContractno.Size = New System.Drawing.Size(60, 13)
        Me.LbContractno.TabIndex = 508
        Me.LbContractno.Text = "เลขที่สัญญา"
        '
        'LbType
        '
        Me.LbType.AutoSize = True
        Me.LbType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbType.Location = New System.Drawing.Point(559, 33)
        Me.LbType.Name = "LbType"
        Me.LbType.Size = New System.Drawing.Size(70, 13)
        Me.LbType.TabIndex = 507
        Me.LbType.Text = "ประเภทสินค้า"
        '
        'LbEndcode
        '
        Me.LbEndcode.AutoSize = True
        Me.LbEndcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndcode.Location = New System.Drawing.Point(559, 59)
        Me.LbEndcode.Name = "LbEndcode"
        Me.LbEndcode.Size = New System.Drawing.Size(38, 13)
        Me.LbEndcode.TabIndex = 506
        Me.LbEndcode.Text = "ถึงรหัส"
        '
        'LbBegincode
        '
        Me.LbBegincode.AutoSize = True
        Me.LbBegincode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegincode.Location = New System.Drawing.Point(559, 33)
        Me.LbBegincode.Name = "LbBegincode"
        Me.LbBegincode.Size = New System.Drawing.Size(53, 13)
        Me.LbBegincode.TabIndex = 505
        Me.LbBegincode.Text = "ตั้งแต่รหัส"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.LbTaxcalctype2)
        Me.TabPage2.Controls.Add(Me.ComboTaxcalctype2)
        Me.TabPage2.Controls.Add(Me.LbContractno2)
        Me.TabPage2.Controls.Add(Me.LbType2)
        Me.TabPage2.Controls.Add(Me.LbEndcode2)
        Me.TabPage2.Controls.Add(Me.LbBegincode2)
        Me.TabPage2.Controls.Add(Me.TxtCode12)
        Me.TabPage2.Controls.Add(Me.ComboStgroup2)
        Me.TabPage2.Controls.Add(Me.Txtdayend2)
        Me.TabPage2.Controls.Add(Me.TxtCode22)
        Me.TabPage2.Controls.Add(Me.Txtdaybegin2)
        Me.TabPage2.Controls.Add(Me.ComboArtype2)
        Me.TabPage2.Controls.Add(Me.BtnSeek22)
        Me.TabPage2.Controls.Add(Me.LbEndday2)
        Me.TabPage2.Controls.Add(Me.LbTranstax2)
        Me.TabPage2.Controls.Add(Me.LbStatus2)
        Me.TabPage2.Controls.Add(Me.LbBeginday2)
        Me.TabPage2.Controls.Add(Me.BtnSeek12)
        Me.TabPage2.Controls.Add(Me.ComboCardstatus2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(996, 519)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "รายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่"
        '
        'LbTaxcalctype2
        '
        Me.LbTaxcalctype2.AutoSize = True
        Me.LbTaxcalctype2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTaxcalctype2.Location = New System.Drawing.Point(559, 139)
        Me.LbTaxcalctype2.Name = "LbTaxcalctype2"
        Me.LbTaxcalctype2.Size = New System.Drawing.Size(59, 13)
        Me.LbTaxcalctype2.TabIndex = 555
        Me.LbTaxcalctype2.Text = "คิดภาษีจาก"
        '
        'ComboTaxcalctype2
        '
        Me.ComboTaxcalctype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTaxcalctype2.FormattingEnabled = True
        Me.ComboTaxcalctype2.Items.AddRange(New Object() {"1 = ดอกเบี้ย", "2 = เงินต้น", "3 = เงินต้นและดอกเบี้ย"})
        Me.ComboTaxcalctype2.Location = New System.Drawing.Point(663, 136)
        Me.ComboTaxcalctype2.Name = "ComboTaxcalctype2"
        Me.ComboTaxcalctype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboTaxcalctype2.TabIndex = 554
        '
        'LbContractno2
        '
        Me.LbContractno2.AutoSize = True
        Me.LbContractno2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbContractno2.Location = New System.Drawing.Point(559, 32)
        Me.LbContractno2.Name = "LbContractno2"
        Me.LbContractno2.Size = New System.Drawing.Size(60, 13)
        Me.LbContractno2.TabIndex = 525
        Me.LbContractno2.Text = "เลขที่สัญญา"
        '
        'LbType2
        '
        Me.LbType2.AutoSize = True
        Me.LbType2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbType2.Location = New System.Drawing.Point(559, 32)
        Me.LbType2.Name = "LbType2"
        Me.LbType2.Size = New System.Drawing.Size(70, 13)
        Me.LbType2.TabIndex = 524
        Me.LbType2.Text = "ประเภทสินค้า"
        '
        'LbEndcode2
        '
        Me.LbEndcode2.AutoSize = True
        Me.LbEndcode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndcode2.Location = New System.Drawing.Point(559, 59)
        Me.LbEndcode2.Name = "LbEndcode2"
        Me.LbEndcode2.Size = New System.Drawing.Size(38, 13)
        Me.LbEndcode2.TabIndex = 523
        Me.LbEndcode2.Text = "ถึงรหัส"
        '
        'LbBegincode2
        '
        Me.LbBegincode2.AutoSize = True
        Me.LbBegincode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBegincode2.Location = New System.Drawing.Point(559, 32)
        Me.LbBegincode2.Name = "LbBegincode2"
        Me.LbBegincode2.Size = New System.Drawing.Size(53, 13)
        Me.LbBegincode2.TabIndex = 522
        Me.LbBegincode2.Text = "ตั้งแต่รหัส"
        '
        'TxtCode12
        '
        Me.TxtCode12.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode12.Location = New System.Drawing.Point(663, 30)
        Me.TxtCode12.MaxLength = 20
        Me.TxtCode12.Name = "TxtCode12"
        Me.TxtCode12.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode12.TabIndex = 513
        '
        'ComboStgroup2
        '
        Me.ComboStgroup2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboStgroup2.FormattingEnabled = True
        Me.ComboStgroup2.Items.AddRange(New Object() {"1 = เครื่องใช้ไฟฟ้า", "2 = รถ", "3 = อสังหาริมทรัพย์", "4 = อื่น ๆ"})
        Me.ComboStgroup2.Location = New System.Drawing.Point(663, 30)
        Me.ComboStgroup2.Name = "ComboStgroup2"
        Me.ComboStgroup2.Size = New System.Drawing.Size(180, 21)
        Me.ComboStgroup2.TabIndex = 521
        '
        'Txtdayend2
        '
        Me.Txtdayend2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdayend2.Location = New System.Drawing.Point(663, 56)
        Me.Txtdayend2.Name = "Txtdayend2"
        Me.Txtdayend2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdayend2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdayend2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdayend2.Size = New System.Drawing.Size(180, 20)
        Me.Txtdayend2.TabIndex = 510
        '
        'TxtCode22
        '
        Me.TxtCode22.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtCode22.Location = New System.Drawing.Point(663, 56)
        Me.TxtCode22.MaxLength = 20
        Me.TxtCode22.Name = "TxtCode22"
        Me.TxtCode22.Size = New System.Drawing.Size(180, 20)
        Me.TxtCode22.TabIndex = 519
        '
        'Txtdaybegin2
        '
        Me.Txtdaybegin2.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.Txtdaybegin2.Location = New System.Drawing.Point(663, 31)
        Me.Txtdaybegin2.Name = "Txtdaybegin2"
        Me.Txtdaybegin2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Txtdaybegin2.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.Txtdaybegin2.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.Txtdaybegin2.Size = New System.Drawing.Size(180, 20)
        Me.Txtdaybegin2.TabIndex = 509
        '
        'ComboArtype2
        '
        Me.ComboArtype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboArtype2.FormattingEnabled = True
        Me.ComboArtype2.Items.AddRange(New Object() {"ALL", "Y", "N"})
        Me.ComboArtype2.Location = New System.Drawing.Point(663, 82)
        Me.ComboArtype2.Name = "ComboArtype2"
        Me.ComboArtype2.Size = New System.Drawing.Size(180, 21)
        Me.ComboArtype2.TabIndex = 512
        '
        'BtnSeek22
        '
        Me.BtnSeek22.Image = CType(resources.GetObject("BtnSeek22.Image"), System.Drawing.Image)
        Me.BtnSeek22.Location = New System.Drawing.Point(849, 54)
        Me.BtnSeek22.Name = "BtnSeek22"
        Me.BtnSeek22.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek22.TabIndex = 520
        Me.BtnSeek22.TabStop = False
        Me.BtnSeek22.UseVisualStyleBackColor = True
        '
        'LbEndday2
        '
        Me.LbEndday2.AutoSize = True
        Me.LbEndday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbEndday2.Location = New System.Drawing.Point(559, 59)
        Me.LbEndday2.Name = "LbEndday2"
        Me.LbEndday2.Size = New System.Drawing.Size(40, 13)
        Me.LbEndday2.TabIndex = 516
        Me.LbEndday2.Text = "ถึงวันที่"
        '
        'LbTranstax2
        '
        Me.LbTranstax2.AutoSize = True
        Me.LbTranstax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbTranstax2.Location = New System.Drawing.Point(559, 85)
        Me.LbTranstax2.Name = "LbTranstax2"
        Me.LbTranstax2.Size = New System.Drawing.Size(51, 13)
        Me.LbTranstax2.TabIndex = 518
        Me.LbTranstax2.Text = "นำส่งภาษี"
        '
        'LbStatus2
        '
        Me.LbStatus2.AutoSize = True
        Me.LbStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus2.Location = New System.Drawing.Point(559, 112)
        Me.LbStatus2.Name = "LbStatus2"
        Me.LbStatus2.Size = New System.Drawing.Size(63, 13)
        Me.LbStatus2.TabIndex = 517
        Me.LbStatus2.Text = "สถานะการ์ด"
        '
        'LbBeginday2
        '
        Me.LbBeginday2.AutoSize = True
        Me.LbBeginday2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbBeginday2.Location = New System.Drawing.Point(559, 33)
        Me.LbBeginday2.Name = "LbBeginday2"
        Me.LbBeginday2.Size = New System.Drawing.Size(55, 13)
        Me.LbBeginday2.TabIndex = 515
        Me.LbBeginday2.Text = "ตั้งแต่วันที่"
        '
        'BtnSeek12
        '
        Me.BtnSeek12.Image = CType(resources.GetObject("BtnSeek12.Image"), System.Drawing.Image)
        Me.BtnSeek12.Location = New System.Drawing.Point(849, 28)
        Me.BtnSeek12.Name = "BtnSeek12"
        Me.BtnSeek12.Size = New System.Drawing.Size(27, 23)
        Me.BtnSeek12.TabIndex = 514
        Me.BtnSeek12.TabStop = False
        Me.BtnSeek12.UseVisualStyleBackColor = True
        '
        'ComboCardstatus2
        '
        Me.ComboCardstatus2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus2.FormattingEnabled = True
        Me.ComboCardstatus2.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก", "ALL"})
        Me.ComboCardstatus2.Location = New System.Drawing.Point(663, 109)
        Me.ComboCardstatus2.Name = "ComboCardstatus2"
        Me.ComboCardstatus2.Size = New System.Drawing.Size(180, 21)
        Me.ComboCardstatus2.TabIndex = 511
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton27)
        Me.GroupBox1.Controls.Add(Me.RadioButton18)
        Me.GroupBox1.Controls.Add(Me.RadioButton17)
        Me.GroupBox1.Controls.Add(Me.RadioButton16)
        Me.GroupBox1.Controls.Add(Me.RadioButton15)
        Me.GroupBox1.Controls.Add(Me.RadioButton14)
        Me.GroupBox1.Controls.Add(Me.RadioButton13)
        Me.GroupBox1.Controls.Add(Me.RadioButton12)
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox1.TabIndex = 385
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Location = New System.Drawing.Point(12, 231)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(301, 17)
        Me.RadioButton27.TabIndex = 10
        Me.RadioButton27.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามการคิดภาษี"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(12, 208)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(322, 17)
        Me.RadioButton18.TabIndex = 9
        Me.RadioButton18.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามเขตการเก็บเงิน"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(12, 185)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(308, 17)
        Me.RadioButton17.TabIndex = 8
        Me.RadioButton17.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามพนักงานขาย"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(347, 17)
        Me.RadioButton16.TabIndex = 7
        Me.RadioButton16.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามรหัสพนักงานเก็นเงิน"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(330, 17)
        Me.RadioButton15.TabIndex = 5
        Me.RadioButton15.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามวันครบอายุสัญญา"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(295, 17)
        Me.RadioButton14.TabIndex = 4
        Me.RadioButton14.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามเลขสัญญา"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(312, 17)
        Me.RadioButton13.TabIndex = 3
        Me.RadioButton13.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามประเภทสินค้า"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton12.TabIndex = 2
        Me.RadioButton12.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามรหัสผู้เช่าซื้อ"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(305, 17)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามสถานะการ์ด"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(311, 17)
        Me.RadioButton10.TabIndex = 0
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "รายงานรายละเอียดการ์ดสินเชื่อดอกเบี้ยคงที่ตามวันที่ทำสัญญา"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.LbDay)
        Me.TabPage3.Controls.Add(Me.LbStatus3)
        Me.TabPage3.Controls.Add(Me.ComboCardstatus3)
        Me.TabPage3.Controls.Add(Me.TxtDay)
        Me.TabPage3.Controls.Add(Me.TxtYear)
        Me.TabPage3.Controls.Add(Me.LbYear)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(996, 519)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "รายงานเชิงวิเคราะห์การ์ดสินเชื่อดอกเบี้ยคงที่"
        '
        'LbDay
        '
        Me.LbDay.AutoSize = True
        Me.LbDay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbDay.Location = New System.Drawing.Point(559, 32)
        Me.LbDay.Name = "LbDay"
        Me.LbDay.Size = New System.Drawing.Size(28, 13)
        Me.LbDay.TabIndex = 519
        Me.LbDay.Text = "วันที่"
        '
        'LbStatus3
        '
        Me.LbStatus3.AutoSize = True
        Me.LbStatus3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbStatus3.Location = New System.Drawing.Point(559, 58)
        Me.LbStatus3.Name = "LbStatus3"
        Me.LbStatus3.Size = New System.Drawing.Size(63, 13)
        Me.LbStatus3.TabIndex = 518
        Me.LbStatus3.Text = "สถานะการ์ด"
        '
        'ComboCardstatus3
        '
        Me.ComboCardstatus3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboCardstatus3.FormattingEnabled = True
        Me.ComboCardstatus3.Items.AddRange(New Object() {"1 = กำลังผ่อนชำระ", "2 = ปิดบัญชี", "3 = ปิดบัญชี ดำเนินคดี", "4 = ติดตาม", "5 = หนี้สูญ", "6 = อื่น ๆ", "7 = ยกเลิก"})
        Me.ComboCardstatus3.Location = New System.Drawing.Point(663, 55)
        Me.ComboCardstatus3.Name = "ComboCardstatus3"
        Me.ComboCardstatus3.Size = New System.Drawing.Size(144, 21)
        Me.ComboCardstatus3.TabIndex = 388
        '
        'TxtDay
        '
        Me.TxtDay.EditValue = New Date(2006, 2, 6, 0, 0, 0, 0)
        Me.TxtDay.Location = New System.Drawing.Point(663, 30)
        Me.TxtDay.Name = "TxtDay"
        Me.TxtDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TxtDay.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.F12)
        Me.TxtDay.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TxtDay.Size = New System.Drawing.Size(144, 20)
        Me.TxtDay.TabIndex = 385
        '
        'TxtYear
        '
        Me.TxtYear.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtYear.Location = New System.Drawing.Point(663, 30)
        Me.TxtYear.MaxLength = 4
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(144, 20)
        Me.TxtYear.TabIndex = 386
        '
        'LbYear
        '
        Me.LbYear.AutoSize = True
        Me.LbYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.LbYear.Location = New System.Drawing.Point(559, 32)
        Me.LbYear.Name = "LbYear"
        Me.LbYear.Size = New System.Drawing.Size(43, 13)
        Me.LbYear.TabIndex = 387
        Me.LbYear.Text = "ประจำปี"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton25)
        Me.GroupBox2.Controls.Add(Me.RadioButton24)
        Me.GroupBox2.Controls.Add(Me.RadioButton23)
        Me.GroupBox2.Controls.Add(Me.RadioButton22)
        Me.GroupBox2.Controls.Add(Me.RadioButton21)
        Me.GroupBox2.Controls.Add(Me.RadioButton20)
        Me.GroupBox2.Controls.Add(Me.RadioButton19)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(492, 505)
        Me.GroupBox2.TabIndex = 389
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "เลือกชนิดรายงาน"
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(12, 162)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(283, 17)
        Me.RadioButton25.TabIndex = 6
        Me.RadioButton25.Text = "รายงานวิเคราะห์สรุปจำนวนการ์ดตามประเภทหลักทรัพย์"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Location = New System.Drawing.Point(12, 139)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(254, 17)
        Me.RadioButton24.TabIndex = 5
        Me.RadioButton24.Text = "รายงานวิเคราะห์สรุปจำนวนการ์ดตามสถานะการ์ด"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(12, 116)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(283, 17)
        Me.RadioButton23.TabIndex = 4
        Me.RadioButton23.Text = "รายงานวิเคราะห์การรับเงินของการ์ดสินเชื่อดอกเบี้ยคงที่"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Location = New System.Drawing.Point(12, 93)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(324, 17)
        Me.RadioButton22.TabIndex = 3
        Me.RadioButton22.Text = "รายงานวิเคราะห์สถานะการชำระเงินของการ์ดสินเชื่อดอกเบี้ยคงที่"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(12, 70)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(358, 17)
        Me.RadioButton21.TabIndex = 2
        Me.RadioButton21.Text = "รายงานวิเคราะห์รายรับประมาณการของการ์ดสินเชื่อดอกเบี้ยคงที่ประจำปี"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(12, 47)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(314, 17)
        Me.RadioButton20.TabIndex = 1
        Me.RadioButton20.Text = "รายงานวิเคราะห์จำนวนงวดคงค้างของการ์ดสินเชื่อดอกเบี้ยคงที่"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Checked = True
        Me.RadioButton19.Location = New System.Drawing.Point(12, 24)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(272, 17)
        Me.RadioButton19.TabIndex = 0
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "รายงานวิเคราะห์การปล่อยสินเชื่อดอกเบี้ยคงที่ประจำปี"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'Frm_reparcard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1004, 576)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.ToolStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_reparcard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "รายงานการ์ดสินเชื่อดอกเบี้ยคงที่"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.GridControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox.ResumeLayout(False)
        Me.GroupBox.PerformLayout()
        Me.TabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Txtdayend2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdayend2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin2.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtdaybegin2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.TxtDay.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
