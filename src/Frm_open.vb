' Windows Forms dialog whose constructor builds the designer layout and which holds permission
' flags, run-state fields and Thai message texts; Dispose releases designer-created components
' before the base form disposes itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' When disposing is False, managed objects are left alone, and components stays
            ' Nothing if the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RpLocationcode As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit

    ''' <summary>
    ''' Each permission flag starts as "Y", so every action is allowed unless code sets a flag to
    ''' another value.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""

    ''' <summary>
    ''' Run-state fields start as "N", False and empty.
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkLoop As Boolean = False
    Private mMachine As String = ""

    ''' <summary>
    ''' The text ends with a space, so anything appended after it reads as a separate phrase.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่มีการป้อนรายการ โปรดตรวจสอบ !"
    Private mWarningMsg3 As String = "ไม่มีการป้อนรหัสเหตุผลการเบิก โปรดตรวจสอบ !"
    Private mWarningMsg4 As String = "ไม่มีการป้อนรหัสผู้เบิก โปรดตรวจสอบ ! "
    Private mWarningMsg5 As String = "เอกสารนี้ไม่สามารถแก้ไขได้เนื่องจากไม่ใช่เอกสารการเบิกล่าสุดของ "
    Private mWarningMsg6 As String = "หมายเลขเครื่องนี้ได้ทำการรรับเข้าแล้ว โปรดตรวจสอบ !"
    Private mDupMsg2 As String = "ข้อมูลเล่มทะเบียนซ้ำ ต้องการทำงานต่อ หรือไม่ !"

    ''' <summary>
    ''' InitializeComponent must run before any control on this form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
