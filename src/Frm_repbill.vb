' Holds the Windows Forms designer half of a form that gathers report filters: code ranges, date
' ranges through DevExpress DateEdit pickers, type and card combo boxes, radio buttons and a
' progress bar. The constructor builds the controls, and Dispose releases the designer's component
' container before the base form cleans up. Plain fields keep "Y"/"N" option flags and the Thai
' message texts the form shows to the user.
Imports System.Data.OleDb
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls InitializeComponent as the first step of construction, before any other setup of the
    ''' controls declared below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on explicit disposal, not from the finalizer path, and
        ' the check also covers a form with no designer components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on every path, so the base form always frees its own resources even when there is
        ' no container.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. The 2 and 3 suffixes mark parallel
    ''' copies of similar input controls.
    ''' </summary>
    Friend WithEvents ComboArtype2 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDayend2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCodeend2 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekbegin2 As System.Windows.Forms.Button
    Friend WithEvents LbDaybegin2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodeend2 As System.Windows.Forms.TextBox
    Friend WithEvents LbDayend2 As System.Windows.Forms.Label
    Friend WithEvents TxtCodebegin2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekend2 As System.Windows.Forms.Button
    Friend WithEvents TxtDaybegin2 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbCodebegin2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboPayby3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboPaytype3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboTaxtype3 As System.Windows.Forms.ComboBox
    Friend WithEvents LbPayby3 As System.Windows.Forms.Label
    Friend WithEvents LbPaytype3 As System.Windows.Forms.Label
    Friend WithEvents LbTaxtype3 As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype2 As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype2 As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype3 As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype3 As System.Windows.Forms.Label
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Option flags are stored as "Y"/"N" strings rather than Booleans, so checks must compare
    ''' against those exact strings. mChkLoop is the one Boolean among them.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mDes As String = ""

    ''' <summary>
    ''' User-facing Thai messages. mErrorMsg ends with "because" and a trailing space, so a reason
    ''' is meant to be appended after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

End Class
