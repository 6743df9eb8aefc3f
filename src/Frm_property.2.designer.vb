Partial Class Frm_property
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip

    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton

    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton

    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog

    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TxtPropertyID As System.Windows.Forms.TextBox
    Friend WithEvents TxtProperty_code As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekProperty_code As System.Windows.Forms.Button
    Friend WithEvents LbPropertyID As System.Windows.Forms.Label
    Friend WithEvents BtnSeekProperty As System.Windows.Forms.Button
    Friend WithEvents LbProperty_code As System.Windows.Forms.Label
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents LbProperty_part As System.Windows.Forms.Label
    Friend WithEvents TxtProperty_part As System.Windows.Forms.TextBox
    Friend WithEvents TxtProperty_cost As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProperty_cost As System.Windows.Forms.Label
    Friend WithEvents TxtProperty_price As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProperty_price As System.Windows.Forms.Label
    Friend WithEvents ComboProperty_stock As System.Windows.Forms.ComboBox
    Friend WithEvents LbProperty_stock As System.Windows.Forms.Label
    Friend WithEvents ComboArcardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbArcardtype As System.Windows.Forms.Label
    Friend WithEvents TxtLandzone As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekLandzone As System.Windows.Forms.Button
    Friend WithEvents LbLandzone As System.Windows.Forms.Label
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
#End Region

End Class
