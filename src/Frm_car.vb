' Designer side of a Windows Forms form for car records. The constructor builds the controls and
' Dispose releases the component container before the base form. The fields hold labels, text and
' combo boxes, a DevExpress grid with its columns and repository editors, picture buttons and a
' picture box. Next to them are permission flags that all start as "Y", plus Thai prompt strings
' for error, save, edit, delete, empty-input, not-found and duplicate messages.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because each WithEvents control field stays Nothing
    ''' until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its resources even if disposing the
        ' container throws.
        Try
            ' components is disposed only on an explicit Dispose call, where disposing is True,
            ' and only once the designer has created it.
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
    ''' WithEvents lets methods handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents LbCar_fueltank As System.Windows.Forms.Label
    Friend WithEvents LbCar_gassatatus As System.Windows.Forms.Label
    Friend WithEvents ComboCar_gasstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbCar_break As System.Windows.Forms.Label
    Friend WithEvents TxtCar_break As System.Windows.Forms.TextBox
    Friend WithEvents TxtProfit As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProfit As System.Windows.Forms.Label
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Picturedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Picturepath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnDeleteitempic As System.Windows.Forms.Button
    Friend WithEvents BtnAdditempic As System.Windows.Forms.Button
    Friend WithEvents RpPictureadd As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Accsprice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpAccsprice As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Accsamount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpAccsamount As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents BtnCopyOwn As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' The permission flags are strings rather than Booleans, so each starts granted as "Y".
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"

    Private mFormtext As String = ""
    Private mChkLoop As Boolean = False
    Private mImmages As Object
    Private mBitConvert As Byte()
    Private mPathfile As String = ""
    ''' <summary>
    ''' The error prefix ends with a space after "because", so a reason can be appended directly to
    ''' it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

End Class
