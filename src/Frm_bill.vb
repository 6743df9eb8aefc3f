' Declares a Windows Forms form whose designer-generated half holds its controls: labels, text
' boxes, combo boxes, DevExpress calculator and date editors, and a DevExpress grid with columns
' and in-cell editors. The form also keeps string permission flags, Thai-language prompt and
' warning texts, and integer counters that its methods share. The constructor builds the controls
' before anything can use them. Dispose frees the designer's component container and then the
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is still disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False (the finalizer path), managed components must not be
            ' touched. When the designer created no components, the container stays Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose releases the window handle and child controls, so it must run last
            ' and on both paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach event handlers with Handles clauses. Friend access makes the
    ''' controls reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents LbTotalpay As System.Windows.Forms.Label
    Friend WithEvents TxtTotalpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbArtype As System.Windows.Forms.Label
    Friend WithEvents ComboArtype As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsercode As System.Windows.Forms.TextBox
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents LbUsername As System.Windows.Forms.Label
    Friend WithEvents LbUsercode As System.Windows.Forms.Label
    Friend WithEvents BtnSeekUser As System.Windows.Forms.Button
    Friend WithEvents LbArname As System.Windows.Forms.Label
    Friend WithEvents LbArtitle As System.Windows.Forms.Label
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents LbContractno As System.Windows.Forms.Label
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents LbIDCard As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents BtnAdjitemPay As System.Windows.Forms.Button
    Friend WithEvents BtnDeletePay As System.Windows.Forms.Button
    Friend WithEvents BtnAddPay As System.Windows.Forms.Button
    ''' <summary>
    ''' GridControlPay shows its data through GridViewPay. Itempay, Payby, Paypart, Accnumber,
    ''' Accdays and Paybymoney are its columns. The Repository* items are in-place editors that
    ''' cells use while being edited.
    ''' </summary>
    Friend WithEvents GridControlPay As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewPay As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Itempay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Payby As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpPayby As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Paypart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accnumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Accdays As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Paybymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RpPaytype As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents BtnViewcard As System.Windows.Forms.Button
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents TxtTaxcalc As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTaxcalctype As System.Windows.Forms.TextBox
    Friend WithEvents TxtInterrespay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtLoanpay As DevExpress.XtraEditors.CalcEdit

#Region "Varible"
    ''' <summary>
    ''' Flags are kept as "Y"/"N" strings, not Booleans, so any check must compare against those
    ''' exact texts. All of them start as "Y".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' mImmages is declared As Object, so anything assigned to it is late-bound and unchecked by
    ''' the compiler.
    ''' </summary>
    Private mImmages As Object
    Private mBitConvert() As Byte
    Private mPathfile As String = ""
    ''' <summary>
    ''' These run markers start as "N", the opposite default to the flags above.
    ''' </summary>
    Private mChkruntemp As String = "N"
    Private mChkrundoc As String = "N"


    ''' <summary>
    ''' mErrorMsg ends with a space, so other text can be appended to it directly. The other entries
    ''' are complete prompt and warning sentences.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! "
    Private mWarningMsg2 As String = "ไม่มีการป้อนเลขที่ใบเสร็จ โปรดตรวจสอบ ! "
    Private mWarningMsg3 As String = "ไม่มีการป้อนเลขที่การออกเอกสาร โปรดตรวจสอบ ! "
    Private mWarningMsg4 As String = "เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! "
    Private mWarningMsg5 As String = "ไม่สามารถคำนวณค่างวดนี้ได้เนื่องจากมีเอกสารนี้อยู่แล้ว โปรดตรวจสอบ ! "
    Private mWarningMsg6 As String = "ยอดเงินที่ชำระไม่เท่ากับคงเหลือจ่ายจริง โปรดตรวจสอบ ! "
    ''' <summary>
    ''' mWarningMsg7 ends with ": " and mWarningMsg8 starts with a space, so a value can be joined
    ''' between them, e.g. mWarningMsg7 &amp; 3 &amp; mWarningMsg8.
    ''' </summary>
    Private mWarningMsg7 As String = "งวดการจ่ายเงิน งวดที่ : "
    Private mWarningMsg8 As String = " มีการชำระเงินแล้ว โปรดตรวจสอบ !"
    Private mWarningMsg9 As String = "เลขที่ใบเสร็จรับเงินซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' mPartbegin ends with a space and mPartend has spaces on both sides, so numbers can be joined
    ''' between them without extra padding.
    ''' </summary>
    Private mPartdes As String = "ชำระค่างวดประจำงวดที่ "
    Private mPartbegin As String = "ชำระค่างวดตั้งแต่งวดที่ "
    Private mPartend As String = "  ถึงงวดที่  "

    ''' <summary>
    ''' These counters are fields, not locals, so every method of the form shares them. A method
    ''' that calls another while looping on the same name will see its counter changed.
    ''' </summary>
    Private j As Integer
    Private i As Integer
    Private n As Integer
    Private x As Integer
    Private y As Integer
#End Region

    ''' <summary>
    ''' Field initializers run first, then InitializeComponent creates the declared controls. Until
    ''' it returns, every control field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
