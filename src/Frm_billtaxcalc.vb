' Designer-side part of a Windows Forms form that holds nine DevExpress grid column fields, string
' flags, Thai message texts and a detail DataSet, and releases its component container when the
' form is disposed. The constructor only calls InitializeComponent, so any other setup these
' fields need happens elsewhere.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, where disposing is True, and
            ' only if the container was ever assigned.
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
    ''' Declared WithEvents, so handlers can bind to these columns with Handles clauses.
    ''' </summary>
    Friend WithEvents Artaxid As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Arbranchcode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Taxtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Taxrate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalreduce As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Reduceclose As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Totalamount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cardtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Docno As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' Permission flags kept as "Y"/"N" strings, all starting at "Y", so every action is allowed by
    ''' default.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""

    Dim mChkLoop As Boolean = False
    Dim mImmages As Object
    Dim mBitConvert As Byte()
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Run-state flags start at "N".
    ''' </summary>
    Dim mChkruntemp As String = "N"
    Dim mChkrundoc As String = "N"

    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Dim mWarningMsg1 As String = "ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! "
    Dim mWarningMsg2 As String = "วันนี้มีการประมวลผลแล้ว โปรดตรวจสอบ !  "
    Dim mWarningMsg3 As String = "วันนี้มีการบันทึกข้อมูลแล้ว โปรดตรวจสอบ ! "

    Dim mPartdes As String = "ชำระค่างวดประจำงวดที่ "
    Dim mPartbegin As String = "ชำระค่างวดตั้งแต่งวดที่ "
    Dim mPartend As String = "  ถึงงวดที่  "
    ''' <summary>
    ''' Starts as Nothing, so it must be filled before any code reads it.
    ''' </summary>
    Dim dsDetail As DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
