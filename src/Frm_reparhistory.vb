' Declares a data-entry form: its radio buttons, labels, date editor, status combo box and
' progress bar, plus form-wide flags, message texts and integer counters. The constructor builds
' the controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form.
Imports System
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_reparhistory
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents LbStatuscard As System.Windows.Forms.Label
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents TxtBeginday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ComboCardstatus As System.Windows.Forms.ComboBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton

#Region " Variable Form Authentication "

    ''' <summary>
    ''' Flags are kept as "Y"/"N" strings rather than Booleans; open, print and design start
    ''' allowed, while mChkrundoc starts at "N".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

#End Region

#Region " Variable Message "

    ''' <summary>
    ''' mErrorMsg ends with a space so a reason can be appended directly after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

#End Region

    ''' <summary>
    ''' These counters live at form level, so their values persist between method calls.
    ''' </summary>
    Dim j As Integer
    Dim i As Integer
    Dim n As Integer
    Dim x As Integer
    Dim y As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is only disposed on an explicit dispose, and only if the
        ' designer created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, including finalizer-driven calls where disposing is
        ' False.
        MyBase.Dispose(disposing)
    End Sub

End Class
