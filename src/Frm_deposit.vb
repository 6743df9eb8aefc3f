' Holds the deposit form's disposal logic, its control fields, its working state and its
' user-facing message texts. Permission flags start as "Y", run flags as "N", and the constructor
' calls InitializeComponent so the controls exist before the form is used.
Imports System.Drawing.Printing
Imports System.Management
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            ' Components are released only on explicit disposal; when disposing is False, they are
            ' skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChkSelect As System.Windows.Forms.CheckBox
    Friend WithEvents LbTotal As System.Windows.Forms.Label
    Friend WithEvents TxtTotalremain As DevExpress.XtraEditors.CalcEdit

    ''' <summary>
    ''' Each permission flag starts as "Y", so every action is enabled until changed.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkLoop As Boolean = False
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Both run flags start as "N".
    ''' </summary>
    Dim mChkruntemp As String = "N"
    Dim mChkrundoc As String = "N"
    Dim mContractno As String = ""
    Dim mCardtype As String = "1"

    ''' <summary>
    ''' These are the prompt and warning texts shown to the user.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mWarningMsg1 As String = "เลขที่สัญญานี้มีเงินรับฝากเกินค่างวด ต้องการทำรับชำระค่างวดหรือไม่ ?"

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
