' Designer-managed Windows Forms partial class for a reporting screen: it declares a toolstrip
' with print, clear, exit and design buttons, a tab control with three pages, paired begin/end
' DevExpress date editors, lookup buttons, code and year text boxes, and radio-button groups and
' combo boxes for tax, pay and card types. The constructor builds these controls through
' InitializeComponent, and Dispose releases the component container when the form closes.
' Form-level string fields hold three "Y" flags, a title text and Thai-language texts for error,
' empty-input and not-found messages, shared by any code in the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repbilltax
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from finalization. The Nothing check covers the case where no
        ' component was ever added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so the form's own window resources are released even
        ' when the container was skipped.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive these controls' events. Each field
    ''' stays Nothing until InitializeComponent assigns it, and reassigning a field moves the
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSeek1 As System.Windows.Forms.Button
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    ''' <summary>
    ''' These are DevExpress DateEdit editors rather than the standard date picker. The fields with
    ''' a 2 suffix form a second, parallel set of date, code, lookup and type controls.
    ''' </summary>
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LbTaxtype As System.Windows.Forms.Label
    Friend WithEvents LbPaytype As System.Windows.Forms.Label
    Friend WithEvents LbDoc As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents LbTaxtype2 As System.Windows.Forms.Label
    Friend WithEvents Lbpaytype2 As System.Windows.Forms.Label
    Friend WithEvents ComboPaytype2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTaxtype2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbDoc2 As System.Windows.Forms.Label
    Friend WithEvents Txtdaybegin2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnSeek12 As System.Windows.Forms.Button
    Friend WithEvents Txtdayend2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbBeginday2 As System.Windows.Forms.Label
    Friend WithEvents TxtCode12 As System.Windows.Forms.TextBox
    Friend WithEvents LbEndday2 As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.TextBox
    Friend WithEvents LbYear As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype2 As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype3 As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype3 As System.Windows.Forms.Label

    ''' <summary>
    ''' The flags are stored as strings rather than Booleans, so any check must compare the text.
    ''' All three start as "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"

    Dim mFormtext As String = ""

    ''' <summary>
    ''' In Visual Basic this uninitialised string is Nothing, which compares equal to "" with the =
    ''' operator and concatenates as empty text.
    ''' </summary>
    Dim mDes As String

    ''' <summary>
    ''' The trailing space lets a reason be appended directly to build the full error text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first in the constructor. Until it does, every WithEvents
    ''' control field is Nothing and no designer-wired handler is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
