' A Windows Forms dialog whose controls are declared here and built by InitializeComponent. A
' toolbar offers print, clear, design and exit buttons above a three-page tab control. The first
' two pages each hold a parallel set of filter controls, told apart by the 1 and 2 suffixes: code
' ranges with seek buttons, DevExpress date ranges, card-status and pay-type combos, and
' radio-button groups. Private fields hold Y/N permission flags and Thai user messages.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_reploancard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field below stays Nothing until InitializeComponent runs, so that call must
    ''' come before any code that touches a control.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when no designer component needed a container, so the check avoids
        ' a NullReferenceException. Managed parts are released only when disposing is True, not on
        ' the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path so the base Form always frees its window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers elsewhere in the class bind to these controls with Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents LbYear As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.TextBox
    Friend WithEvents LbEnd1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' WinForms radio buttons that share one parent container are mutually exclusive, so only one
    ''' of these six in GroupBox can be checked at a time.
    ''' </summary>
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents LbBegin1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The begin and end date pickers use DevExpress DateEdit rather than a plain TextBox.
    ''' </summary>
    Friend WithEvents TxtDayend1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtCodeend1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDaybegin1 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCardstatus1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekend1 As System.Windows.Forms.Button
    Friend WithEvents LbDateend1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekbegin1 As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin1 As System.Windows.Forms.TextBox
    Friend WithEvents LbDatebegin1 As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus1 As System.Windows.Forms.ComboBox
    Friend WithEvents LbPaytype1 As System.Windows.Forms.Label
    Friend WithEvents ComboPaytype1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPaytype2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbPaytype2 As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbEnd2 As System.Windows.Forms.Label
    Friend WithEvents LbBegin2 As System.Windows.Forms.Label
    Friend WithEvents TxtDayend2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtCodeend2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDaybegin2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCardstatus2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekend2 As System.Windows.Forms.Button
    Friend WithEvents LbDateend2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekbegin2 As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin2 As System.Windows.Forms.TextBox
    Friend WithEvents LbDatebegin2 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox1 holds a separate exclusive choice among five options, independent of the group in
    ''' GroupBox.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' GroupBox2 gives a third exclusive choice between two options.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton

#Region " Windows  Constant  Field  Function  Code "

    ''' <summary>
    ''' Permission flags are kept as the strings "Y" or "N" rather than Booleans, and each one
    ''' defaults to "Y".
    ''' </summary>
    Private mCanopen As String = "Y" : Private mCanprint As String = "Y" : Private mCandesign As String = "Y"
    ''' <summary>
    ''' At class level Dim declares a Private field, so mChkLoop has the same access as the fields
    ''' around it.
    ''' </summary>
    Private mFormtext As String = "" : Private mChkrundoc As String = "N" : Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' Ends in a trailing space and the Thai word for "because", so the specific reason can be
    ''' appended after it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    ''' <summary>
    ''' Together with the lines above, these are fixed Thai texts for the warning, not-found and
    ''' duplicate messages.
    ''' </summary>
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

#End Region

End Class
