' This partial form class sets up a Windows Forms window built from DevExpress editors, grid
' repository items, standard buttons, labels and a combo box. It also holds per-form state: string
' flags, an image object and byte buffer, a file path, and Thai message texts for prompts and
' warnings. The constructor builds the controls through InitializeComponent. Dispose releases the
' designer component container before handing off to the base form.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Stimulsoft.Report.Print

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form cleanup runs even if releasing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so the managed container
            ' is left alone and only the base class cleans up.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind event handlers to these fields.
    ''' </summary>
    Friend WithEvents LbComments As System.Windows.Forms.Label
    ''' <summary>
    ''' Repository items are editor templates that DevExpress grids use for in-cell editing, not
    ''' controls placed directly on the form.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Relations As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BtnAddCard As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnSeekRefdoc As System.Windows.Forms.Button
    Friend WithEvents LbPayment As System.Windows.Forms.Label
    Friend WithEvents TxtPayment As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtFirstpayday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbFirstpayday As System.Windows.Forms.Label
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents ToolStripPaymoney As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents LbTaxcalctype As System.Windows.Forms.Label
    Friend WithEvents ComboTaxcalctype As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These flags are held as "Y"/"N" strings rather than Booleans, and each starts at "Y" until
    ''' code sets it otherwise.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' Starts False, unlike the string flags above, which use "Y"/"N".
    ''' </summary>
    Private mChkLoop As Boolean = False
    Dim mImmages As Object
    Dim mBitConvert As Byte()
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Uses the same "Y"/"N" string convention but starts at "N", the opposite default to the flags
    ''' above.
    ''' </summary>
    Dim mChkrundoc As String = "N"

    ''' <summary>
    ''' The message texts are Thai. This one ends in a space, so text joined onto it stays
    ''' separated.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    ''' <summary>
    ''' The numbered warnings 1 to 9 are separate fields, so each message can be changed on its own.
    ''' </summary>
    Dim mWarningMsg1 As String = "ไม่สามารถคำนวณได้เพราะเป็นการคิดดอกเบี้ยแบบกำหนดเอง โปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "ไม่สามารถคำนวณได้เพราะจำนวนงวดการชำระเป็นแบบกำหนดเอง โปรดตรวจสอบ !"
    Dim mWarningMsg3 As String = "ไม่มีการป้อนจำนวนงวด โปรดตรวจสอบ !"
    Dim mWarningMsg4 As String = "ไม่มีการป้อนวิธีการคิดดอกเบี้ย โปรดตรวจสอบ !"
    Dim mWarningMsg5 As String = "ไม่มีการป้อนวิธีการคำนวณงวดแบบ โปรดตรวจสอบ !"
    Dim mWarningMsg6 As String = "ไม่มีการป้อนเงินต้น โปรดตรวจสอบ !"
    Dim mWarningMsg7 As String = "มีการคำนวณก่อนหน้านี้แล้ว คุณต้องการคำนวณซ้ำหรือไม่ ?"
    Dim mWarningMsg8 As String = "เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ !"
    Dim mWarningMsg9 As String = "ไม่สามารถชำระค่างวดเนื่องจากไม่พบเลขสัญญา โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents control field exists before any
    ''' other code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
