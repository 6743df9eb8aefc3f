' A Windows Forms window whose controls include labels, text boxes, DevExpress calculator editors,
' a grid with picture columns, a picture box and an image list. The form also holds "Y"/"N"-style
' permission flags, image-handling state and a set of Thai message strings for confirmations and
' warnings. The constructor builds the controls, and Dispose releases the component container
' before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and Friend
    ''' makes each control reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    ''' <summary>
    ''' CalcEdit is a DevExpress numeric editor whose dropdown shows a calculator, so typed or
    ''' calculated numbers land in its value.
    ''' </summary>
    Friend WithEvents CalcEdit1 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CalcEdit2 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents CalcEdit3 As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TxtRefproduct As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtOther_locationdes As System.Windows.Forms.TextBox
    Friend WithEvents TxtOther_locationcode As System.Windows.Forms.TextBox
    Friend WithEvents BtnSeekOther_locationcode As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekArcard As System.Windows.Forms.Button
    Friend WithEvents TxtOtherdes4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtOther_count As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TxtOtherdes5 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtProfit As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProfit As System.Windows.Forms.Label
    Friend WithEvents BtnRef As System.Windows.Forms.Button
    Friend WithEvents BtnRemove As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    ''' <summary>
    ''' GridView is the view that draws GridControl's rows, and Picturedes and Picturepath are its
    ''' two columns.
    ''' </summary>
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Picturedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Picturepath As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository button-edit item gives grid cells an editor with clickable buttons beside the
    ''' text.
    ''' </summary>
    Friend WithEvents RpPictureadd As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Pictures As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' The permission flags are compared as strings and all start as "Y", so every action is
    ''' permitted until something changes them.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' mImmages is typed Object, so it can hold any value. mBitConvert stays Nothing until an array
    ''' is assigned, and mPathfile starts empty.
    ''' </summary>
    Dim mImmages As Object
    Dim mBitConvert() As Byte
    Dim mPathfile As String = ""

    ''' <summary>
    ''' The Thai text reads "cannot manage the data because" and ends in a space, so a reason is
    ''' meant to be appended after it.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' The next three strings ask whether to save, edit or delete this record.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    ''' <summary>
    ''' The next three warnings say that nothing was entered, that the data was not found and that
    ''' the data is a duplicate.
    ''' </summary>
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' The controls are created and laid out only when InitializeComponent runs here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Because of the Finally block, the base form is disposed even if disposing the components
        ' throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone. components stays Nothing if no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
