' Declares the controls and starting state of a Windows Forms window for a stock report. It has a
' toolbar for print, clear, design and exit, and a tab control whose pages hold code-range text
' boxes with seek buttons, option radio buttons and filter combo boxes. A separate group holds
' year and card filters. The constructor builds every control before other code can run, and
' Dispose releases the shared component container before the base form cleans up. The fields below
' hold per-form flags and fixed message text.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports DevExpress.Export
Imports DevExpress.XtraCharts
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPivotGrid
Imports DevExpress.XtraChart


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repotherstock
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, handlers attached to them with Handles clauses follow
    ''' the field: assigning a different control to one of them at run time unhooks the old control
    ''' and hooks the new one.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Controls ending in 1 and controls ending in 2 form two parallel filter sets of the same
    ''' shape: begin and end code boxes, each beside its own seek button, plus stock and status
    ''' combos with their labels.
    ''' </summary>
    Friend WithEvents BtnSeekBegin1 As System.Windows.Forms.Button
    Friend WithEvents TxtCodebegin1 As System.Windows.Forms.TextBox
    Friend WithEvents LbBegin1 As System.Windows.Forms.Label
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
    Friend WithEvents LbDes1 As System.Windows.Forms.Label
    Friend WithEvents LbStock1 As System.Windows.Forms.Label
    Friend WithEvents LbPlace1 As System.Windows.Forms.Label
    Friend WithEvents LbPdtype1 As System.Windows.Forms.Label
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ComboStock1 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents LbStatus1 As System.Windows.Forms.Label
    Friend WithEvents ComboStatus1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboStatus2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbStatus2 As System.Windows.Forms.Label
    Friend WithEvents ComboStock2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbPlace2 As System.Windows.Forms.Label
    Friend WithEvents LbPdtype2 As System.Windows.Forms.Label
    Friend WithEvents LbStock2 As System.Windows.Forms.Label
    Friend WithEvents LbDes3 As System.Windows.Forms.Label
    Friend WithEvents LbDes2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekend2 As System.Windows.Forms.Button
    Friend WithEvents LbEnd2 As System.Windows.Forms.Label
    Friend WithEvents LbBegin2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodebegin2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekbegin2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents LbYear As System.Windows.Forms.Label
    ''' <summary>
    ''' TxtYear is a DevExpress CalcEdit, so it carries a numeric value, unlike the plain TextBox
    ''' code fields.
    ''' </summary>
    Friend WithEvents TxtYear As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardstatus As System.Windows.Forms.Label
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Permission flags are strings rather than Booleans, so any comparison must use the exact
    ''' one-letter values. All three start as "Y", which allows open, print and design until
    ''' something changes them.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' mChkrundoc starts as "N", unlike the three flags above, and mChkLoop starts False.
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' The message texts are fixed Thai strings. mErrorMsg ends with a trailing space, so a reason
    ''' can be appended directly after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents field above stays Nothing until
    ''' it creates and places the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are disposed only when disposing is True, meaning an explicit Dispose
        ' call rather than finalization. The Nothing check covers a container that was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form.Dispose runs on every path after the container step, so the window and its
        ' child controls are still released when components is Nothing or disposing is False.
        MyBase.Dispose(disposing)
    End Sub
End Class
