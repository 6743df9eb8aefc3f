' Declares the designer half of a Windows form: a toolbar, date editors for a begin and end date,
' nine radio buttons in a group box, combo boxes, text and calc editors, a tab control, a
' DevExpress grid with two columns, and a progress bar. Alongside the controls it keeps form-level
' state that every method of the class shares: String permission flags that start at "Y", message
' texts, integer counters and Decimal amounts. The constructor runs InitializeComponent, and
' Dispose releases the components container before the base form. Option Strict Off allows late
' binding and implicit narrowing conversions throughout the file.
Option Strict Off
Option Explicit On 
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports mdlGeneral
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_reparcreditremain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls with Handles clauses, and assigning a
    ''' different instance to one of these fields moves those handlers to the new object.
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
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtYear As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbMonth As System.Windows.Forms.Label
    Friend WithEvents ComboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents LbCardend As System.Windows.Forms.Label
    Friend WithEvents LbCardbegin As System.Windows.Forms.Label
    Friend WithEvents BtnSeek2 As System.Windows.Forms.Button
    Friend WithEvents TxtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' These flags are Strings rather than Booleans, so any test against them depends on the exact
    ''' text and case of "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mDes As String
    ''' <summary>
    ''' Class-level scratch values keep their contents between calls, so a method that reads one
    ''' gets whatever the last method left there. The Decimal fields start at 0 and keep exact
    ''' decimal arithmetic for amounts.
    ''' </summary>
    Dim mDateQuan As Integer
    Dim i As Integer
    Dim mCardFinetype As String
    Dim mFinetype As String
    Dim mItem As Decimal
    Dim mAdjmoney As Decimal
    Dim mTotalAdjmoney As Decimal

    'ข้อความ msgbox
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Message texts are held as fields so each message box shows the same wording. mErrorMsg ends
    ''' with a space so that a reason can be appended directly.
    ''' </summary>
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mStgroup As String = "ไม่มีหลักทรัพย์ค้ำประกัน"

    ''' <summary>
    ''' These loop indexes are shared by the whole form, so if one method that loops on j calls
    ''' another that also uses j, the outer loop's position is overwritten.
    ''' </summary>
    Dim j As Integer
    Dim n As Integer
    Dim x As Integer
    Dim y As Integer

    ''' <summary>
    ''' InitializeComponent creates the controls, so any setup that touches them must come after
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check runs only when disposing is True, because disposal from a finalizer must not
        ' touch other managed objects. components is Nothing when no container-owned components
        ' were created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form releases its window handle and child controls whichever branch ran above.
        MyBase.Dispose(disposing)
    End Sub

End Class
