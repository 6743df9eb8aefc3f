' Part of a Windows Forms form class that holds designer-managed controls, per-form permission
' flags and user-facing Thai messages. The controls include DevExpress date and calculator
' editors, grid columns with calculator editors, and buttons for calculating, seeking an asset and
' adding or deleting interest rows. The flags and messages are plain fields with default values,
' to be read and changed by the form's other code. With Option Strict Off, the Object field below
' can be used late-bound, and implicit narrowing conversions compile without casts.
Option Strict Off
Imports Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field lets handlers declared with a Handles clause bind to whatever control
    ''' the field currently holds. Assigning a new control to the field moves those handlers to the
    ''' new control.
    ''' </summary>
    Friend WithEvents TxtFirstpayday As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbFirstpayday As System.Windows.Forms.Label
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents ToolStripPaymoney As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents LbTaxcalctype As System.Windows.Forms.Label
    Friend WithEvents ComboTaxcalctype As System.Windows.Forms.ComboBox
    Friend WithEvents Dayinmonth As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loanpay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interrespay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Tradepay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Taxpay As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' The calculator repository items are declared apart from the grid columns. A column uses one
    ''' only when it is assigned as that column's editor.
    ''' </summary>
    Friend WithEvents RepositoryItemCalcEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit8 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit9 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemCalcEdit10 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents LbTotalall As System.Windows.Forms.Label
    Friend WithEvents TxtTotalall As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbVat As System.Windows.Forms.Label
    Friend WithEvents TxtVat As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbInteresting As System.Windows.Forms.Label
    Friend WithEvents TxtInteresting As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Finemoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit11 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnSeekAsset As System.Windows.Forms.Button
    Friend WithEvents TxtAssetdes As System.Windows.Forms.TextBox
    Friend WithEvents TxtAssetcode As System.Windows.Forms.TextBox
    Friend WithEvents LbAssetdes As System.Windows.Forms.Label
    Friend WithEvents LbAssetcode As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The interest grid control and its view are separate fields, and rows are edited through the
    ''' view. The add and delete buttons below are the only controls declared here that name
    ''' interest rows.
    ''' </summary>
    Friend WithEvents GridControlInterest As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewInterest As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Interest As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit12 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Itemstart As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit13 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnDeleteinterest As System.Windows.Forms.Button
    Friend WithEvents Btnaddinterest As System.Windows.Forms.Button
    Friend WithEvents RepositoryItemCalcEdit14 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Interestitem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit15 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit

#Region "User Rights Config"

    ' Strings for use the local process
    Private mCanopen As String = "Y"
    ''' <summary>
    ''' Permissions are kept as "Y"/"N" strings rather than Booleans, so checks must compare against
    ''' the exact uppercase text. Each one defaults to "Y", so every action is allowed until other
    ''' code sets a flag to something else.
    ''' </summary>
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    ' Flag for openform sequre
    Private mChkLoop As Boolean = False
    ''' <summary>
    ''' Declared as Object, so with Option Strict Off any member access on it is resolved only at
    ''' run time.
    ''' </summary>
    Private mImmages As Object
    ''' <summary>
    ''' The byte array stays Nothing until something assigns it, so code must check for that before
    ''' reading its length.
    ''' </summary>
    Private mBitConvert() As Byte
    Private mPathfile As String = ""
    ''' <summary>
    ''' These follow the same "Y"/"N" convention as the permission flags, starting from "N" and "Y".
    ''' </summary>
    Private mChkrundoc As String = "N"
    Private mChkcalc As String = "Y"

    ' #### (06) Msg Management ####
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' The error prefix ends with a trailing space after a connective word, so a reason string is
    ''' meant to be appended to it. The next three messages are confirmation questions for save,
    ''' edit and delete.
    ''' </summary>
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mWarningMsg1 As String = "ไม่สามารถคำนวณได้เพราะเป็นการคิดดอกเบี้ยแบบกำหนดเอง โปรดตรวจสอบ !"
    Private mWarningMsg2 As String = "ไม่สามารถคำนวณได้เพราะจำนวนงวดการชำระเป็นแบบกำหนดเอง โปรดตรวจสอบ !"
    Private mWarningMsg3 As String = "ไม่มีการป้อนจำนวนงวด โปรดตรวจสอบ !"
    Private mWarningMsg4 As String = "ไม่มีการป้อนวิธีการคิดดอกเบี้ย โปรดตรวจสอบ !"
    Private mWarningMsg5 As String = "ไม่มีการป้อนวิธีการคำนวณงวดแบบ โปรดตรวจสอบ !"
    Private mWarningMsg6 As String = "ไม่มีการป้อนเงินต้น โปรดตรวจสอบ !"
    ''' <summary>
    ''' Unlike the other warnings, this message is a question asking whether to recalculate, so it
    ''' suits a yes/no prompt rather than a plain notice.
    ''' </summary>
    Private mWarningMsg7 As String = "มีการคำนวณก่อนหน้านี้แล้ว คุณต้องการคำนวณซ้ำหรือไม่ ?"
    Private mWarningMsg8 As String = "เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ !"
    Private mWarningMsg9 As String = "ไม่สามารถชำระค่างวดเนื่องจากไม่พบเลขสัญญา โปรดตรวจสอบ !"
    Private mWarningMsg10 As String = "ค่างวดต่อเดือนน้อยกว่าค่างวดขั้นต่ำ โปรดตรวจสอบ !"

#End Region

    ''' <summary>
    ''' Any code that uses the control fields must run after InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
