' Holds the designer-managed half of a Windows form that combines customer detail fields, a map
' browser and a grid of contract, loan, interest and tax figures. Dispose releases the designer
' component container and then the base form, and the constructor builds every control through
' InitializeComponent. The form-level fields keep permission flags, file and image buffers, and
' the Thai message texts used in prompts. Control fields are declared WithEvents, so any handler
' with a Handles clause attaches when the designer assigns the control.
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraGrid.Views.Base.ViewInfo
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraPrinting
Imports Microsoft.Win32
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws, so the form's own handle and resources are still released.
        Try
            ' Components are disposed only on an explicit Dispose call (disposing is True), not
            ' during finalization. The Nothing check covers a form whose designer code never
            ' created a container.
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
    ''' Each WithEvents control field is filled by InitializeComponent. Reading one before the
    ''' constructor has run gives Nothing.
    ''' </summary>
    Friend WithEvents TxtAraddr1_raw As System.Windows.Forms.TextBox
    Friend WithEvents LbAraddr1_raw As System.Windows.Forms.Label
    Friend WithEvents LbArmail As System.Windows.Forms.Label
    Friend WithEvents TxtArmail As System.Windows.Forms.TextBox
    Friend WithEvents BtnCopy2 As System.Windows.Forms.Button
    Friend WithEvents BtnCopy1 As System.Windows.Forms.Button
    Friend WithEvents TxtCardtype As System.Windows.Forms.TextBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents TxtArbranchcode As System.Windows.Forms.TextBox
    Friend WithEvents LArbranchcode As System.Windows.Forms.Label
    Friend WithEvents TxtArtaxid As System.Windows.Forms.TextBox
    Friend WithEvents LbArtaxid As System.Windows.Forms.Label
    Friend WithEvents BtnCopy3 As System.Windows.Forms.Button
    ''' <summary>
    ''' Income fields use DevExpress CalcEdit editors, which hold numeric values with a calculator
    ''' drop-down rather than free text.
    ''' </summary>
    Friend WithEvents TxtTotalincome As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTotalincome As System.Windows.Forms.Label
    Friend WithEvents TxtArincome As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbArincome As System.Windows.Forms.Label
    Friend WithEvents ComboArsex As System.Windows.Forms.ComboBox
    Friend WithEvents LbArsex As System.Windows.Forms.Label
    Friend WithEvents ComboSenddoc As System.Windows.Forms.ComboBox
    Friend WithEvents LbSenddoc As System.Windows.Forms.Label
    Friend WithEvents BtnClearImg As System.Windows.Forms.Button
    Friend WithEvents BtnOpenFile As System.Windows.Forms.Button
    Friend WithEvents BtnSeekMap As System.Windows.Forms.Button
    Friend WithEvents LbLongitude As System.Windows.Forms.Label
    Friend WithEvents LbLatitude As System.Windows.Forms.Label
    Friend WithEvents TxtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TxtLatitude As System.Windows.Forms.TextBox
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents BtnSmartCard As System.Windows.Forms.Button
    ''' <summary>
    ''' This is a WinForms Timer, so its Tick events run on the UI thread and can touch the form's
    ''' controls directly.
    ''' </summary>
    Friend WithEvents TimerSmartcard As System.Windows.Forms.Timer
    Friend WithEvents BtnOpenWeb As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The grid's columns are bound to per-contract amounts: loan, interest, paid, remaining, tax
    ''' and VAT. Several use CalcEdit or DateEdit repository items as in-cell editors.
    ''' </summary>
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Days As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents Contractno As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Cardstatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Interesting As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Loanpay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Interrespay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Loanremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Interresremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit7 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents RepositoryItemDateEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents Cardtype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Taxpay As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Taxremain As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Vat As DevExpress.XtraGrid.Columns.GridColumn

#Region "VARIABLE"

    ''' <summary>
    ''' The permission flags are strings, each starting as "Y" (allowed). Any check against them is
    ''' a text comparison, not a Boolean test.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    Private mImmages As [Object]
    Private mBitConvert As Byte()
    ''' <summary>
    ''' Starts empty, so an empty value means no file path has been chosen.
    ''' </summary>
    Private mPathfile As String = ""
    Private mByte As Byte()

    ''' <summary>
    ''' The error text ends with a space after "because". It is a prefix meant to have the failure
    ''' reason appended.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' These three are yes/no confirmation questions asked before saving, editing or deleting a
    ''' record.
    ''' </summary>
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    ''' <summary>
    ''' These warnings cover no input entered, no data found and duplicate data. The last line asks
    ''' whether to delete the picture.
    ''' </summary>
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูล โปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"
    Private mDeletePicture As String = "ต้องการลบรูปภาพนี้หรือไม่ !"

#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls and columns that every
    ''' WithEvents field refers to.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
