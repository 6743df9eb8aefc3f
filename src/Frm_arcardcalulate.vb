' Declares the controls of a Windows form for entering a total amount, a tax type and rate, and
' loan, interest and tax payment figures. Most inputs are DevExpress calculator editors, alongside
' three grid columns. Disposal releases the designer's component container before the base form.
Imports DevExpress.XtraEditors.Repository
Imports System.Data.OleDb
Imports DevExpress.XtraCharts
Imports DevExpress.Utils
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed even if releasing the
        ' components throws.
        Try
            ' Components are released only on an explicit Dispose, not during finalization, and
            ' only when the container exists.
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
    ''' WithEvents lets other parts of this partial class attach handlers to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents LbTotalamount As System.Windows.Forms.Label
    Friend WithEvents TxtTotalamount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTaxtype As System.Windows.Forms.Label
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbTaxrate As System.Windows.Forms.Label
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TxtFrmlink As System.Windows.Forms.TextBox
    Friend WithEvents Loanpay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interrespay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Taxpay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TxtCalctax As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTaxcalctype As System.Windows.Forms.TextBox
    Friend WithEvents TxtInterrespay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtLoanpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' These message texts are kept as fields, and each one ends in a trailing space or punctuation
    ''' mark.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mWarningMsg1 As String = "ไม่สามารถชำระค่างวดเนื่องจากไม่พบเลขสัญญา โปรดตรวจสอบ "

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field above is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
