' Designer-side part of a Windows form that releases its component container on disposal and holds
' default permission flags and Thai message texts as per-instance fields. The constructor builds
' the designer controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' Contained components are released only on an explicit dispose, not from
            ' finalization, and only when the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "DECLARE"
    ''' <summary>
    ''' Permission flags are "Y"/"N" strings, so every operation starts out allowed.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' This flag is the only one that starts as "N".
    ''' </summary>
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการยกเลิกข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่มีการป้อนรายการโปรดตรวจสอบ !"
    Dim mWarningMsg3 As String = "ไม่มีการป้อนรหัสเหตุผลการรับโปรดตรวจสอบ !"
    Dim mWarningMsg4 As String = "อ้างถึงเลขที่การเบิกนี้ถูกใช้ไปแล้วใน"
    Dim mWarningMsg5 As String = "ไม่สามารถแก้ไขข้อมูลได้ เนื่องจาก ไม่ใช่เลขที่เอกสารรับล่าสุดโปรดตรวจสอบ !"
    Dim mWarningMsg6 As String = "หมายเลขเครื่องนี้ได้ทำการรับเข้าไปแล้วโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำโปรดตรวจสอบ !"
    Dim mDupMsg2 As String = "ข้อมูลสินค้าซ้ำ ต้องการทำงานต่อ หรือไม่ !"
#End Region

    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
