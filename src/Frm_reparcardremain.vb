' Declares the controls and form-level state of a Windows Forms dialog: a toolbar, date and
' calculator editors, radio buttons, combo boxes, a DevExpress grid with two columns, and a
' progress bar. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before the base form cleans up. The fields below the controls
' hold flags, amounts, counters and message text that the form's other code shares.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports Infragistics.Win.UltraWinEditors
Imports DevExpress.XtraGrid.Columns
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_reparcardremain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-visual components; it may stay Nothing, which is why Dispose checks it
    ''' before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' makes them reachable from anywhere in the assembly.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents BtnSeek As System.Windows.Forms.Button
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents Txtdaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents Txtdayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents LbPerson As System.Windows.Forms.Label
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents LbStatus As System.Windows.Forms.Label
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbTrans As System.Windows.Forms.Label
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Contractno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ComboChk As System.Windows.Forms.ComboBox
    Friend WithEvents TxtItem As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LbChk As System.Windows.Forms.Label
    Friend WithEvents LbZone As System.Windows.Forms.Label
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCardend As System.Windows.Forms.Label
    Friend WithEvents LbCardbegin As System.Windows.Forms.Label
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' These flags are String values that all start as "Y" rather than Booleans, so any check on
    ''' them must compare against the same text.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mDes As String
    Dim mDateQuan As Integer
    ''' <summary>
    ''' This counter and j, n, x and y are form fields rather than locals, so their values persist
    ''' between calls and are shared by every method that uses them.
    ''' </summary>
    Dim i As Integer
    Dim mCardFinetype As String
    Dim mFinetype As String
    ''' <summary>
    ''' Decimal is used so that adding money amounts into a running total has no binary
    ''' floating-point rounding.
    ''' </summary>
    Dim mItem As Decimal
    Dim mAdjmoney As Decimal
    Dim mTotalAdjmoney As Decimal
    ''' <summary>
    ''' This message ends with a space, so text appended to it stays separated.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim j As Integer
    Dim n As Integer
    Dim x As Integer
    Dim y As Integer

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose call (disposing is True), not when
        ' the finalizer runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own resources are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
