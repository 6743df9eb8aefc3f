' Declares a Windows Forms window for a stock report, with its toolbar, three tab pages of range
' inputs and radio-button choices, combo-box filters and a year editor. The constructor builds the
' controls, the fields below it hold per-form settings and message text, and Dispose frees the
' component container when the form closes. Every control field is Nothing until
' InitializeComponent has run, so nothing may touch a control before the constructor finishes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_reppropertystock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' A false disposing value means the call comes from the finalizer, where other managed
        ' objects must not be touched. The null check covers a form whose designer added no
        ' container-owned components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own window handle and child controls are
        ' released even when the container was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods bind to these controls with Handles clauses, and each
    ''' rebinds if the field is reassigned.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Each range uses a begin and an end text box, and each has its own seek button, paired again
    ''' on the second tab with the suffix 2.
    ''' </summary>
    Friend WithEvents BtnSeekBegin1 As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin1 As System.Windows.Forms.TextBox
    Friend WithEvents LbBegin1 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxBg As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents LbEnd1 As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekEnd1 As System.Windows.Forms.Button
    Friend WithEvents LbDes As System.Windows.Forms.Label
    Friend WithEvents LbStock1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The tab pages group separate sets of criteria, and each radio button group allows only one
    ''' choice within its container.
    ''' </summary>
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents LbStock2 As System.Windows.Forms.Label
    Friend WithEvents LbDes3 As System.Windows.Forms.Label
    Friend WithEvents LbDes2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekEnd2 As System.Windows.Forms.Button
    Friend WithEvents LbEnd2 As System.Windows.Forms.Label
    Friend WithEvents LbBegin2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodebegin2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekBegin2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents LbYear As System.Windows.Forms.Label
    Friend WithEvents LbPdtype1 As System.Windows.Forms.Label
    Friend WithEvents LbPdtype2 As System.Windows.Forms.Label
    Friend WithEvents LbLand1 As System.Windows.Forms.Label
    Friend WithEvents ComboStock1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboStock2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbLand2 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress CalcEdit takes numeric input with a drop-down calculator, so the year arrives
    ''' as a number, not free text.
    ''' </summary>
    Friend WithEvents TxtYear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardstatus As System.Windows.Forms.Label
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' These flags are strings holding "Y" or "N", not Booleans, so any test must compare against
    ''' those exact letters. Open, print and design start as "Y", and the run-doc flag starts as
    ''' "N".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False

    ''' <summary>
    ''' The error prefix ends with a space, so a reason can be joined directly after it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must be the first call, because it creates and lays out every control
    ''' declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
