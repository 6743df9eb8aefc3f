' A partial Windows Forms class that declares the form's controls, holds permission flags, prompt
' texts and image state, and handles construction and disposal. The fields cover text boxes,
' labels, combo boxes, masked text boxes, buttons, an ImageList, and DevExpress CalcEdit and
' DateEdit editors. InitializeComponent creates and lays out these controls, so the constructor
' must call it before any code reads them. Dispose first releases the components container, then
' always releases the base form. Because the control fields are WithEvents, event handlers
' declared with Handles clauses stay attached to whatever control the field currently holds.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field is filled in InitializeComponent. If one is reassigned, Visual Basic
    ''' unhooks the handlers declared with Handles from the old control and hooks them to the new
    ''' one.
    ''' </summary>
    Friend WithEvents TxtVehicle_machinedetail As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_gear As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_gear As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CalcEdit is a DevExpress numeric editor, so read its numeric value rather than parsing the
    ''' Text property.
    ''' </summary>
    Friend WithEvents TxtVehicle_size As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbVehicle_size As System.Windows.Forms.Label
    Friend WithEvents LbVehicle_oiluse As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_oiluse As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_bookno As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_bookno As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_oiltype As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_oiltype As System.Windows.Forms.TextBox
    Friend WithEvents TxtVehicle_fueltank As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbVehicle_fueltank As System.Windows.Forms.Label
    Friend WithEvents LbVehicle_gassatatus As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_gasstatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbVehicle_break As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_break As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A MaskedTextBox checks typed input against its Mask. Depending on TextMaskFormat, its Text
    ''' may include the mask's literal characters, so check for those before parsing it as a date.
    ''' </summary>
    Friend WithEvents TxtVehicle_birthday As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbVehicle_birthday As System.Windows.Forms.Label
    Friend WithEvents LbVehicle_ownerreg As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_ownerreg As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_tel As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_tel As System.Windows.Forms.TextBox
    Friend WithEvents TxtVehicle_addr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVehicle_addr1 As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_addr1 As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_ownername As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_ownername As System.Windows.Forms.Label
    Friend WithEvents LbVehicle_ownertitle As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_ownertitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtVehicle_occupant As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_occupant As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_occupantcode As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_occupantcode As System.Windows.Forms.Label
    Friend WithEvents BtnVehicle_occupantcode As System.Windows.Forms.Button
    Friend WithEvents TxtVehicle_occupantbirthday As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbVehicle_occupantbirthday As System.Windows.Forms.Label
    Friend WithEvents LbVehicle_occupantreg As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_occupantreg As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_occupanttel As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_occupanttel As System.Windows.Forms.TextBox
    Friend WithEvents BtnCopyOwn As System.Windows.Forms.Button
    Friend WithEvents TxtVehicle_occupantaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVehicle_occupantaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_occupantaddr1 As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_ownercode As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_ownercode As System.Windows.Forms.Label
    Friend WithEvents BtnVehicle_ownercode As System.Windows.Forms.Button
    ''' <summary>
    ''' A DevExpress DateEdit can be left empty, and then its EditValue is Nothing, so test for that
    ''' before converting it to a date.
    ''' </summary>
    Friend WithEvents TxtVehicle_regdate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbVehicle_regdate As System.Windows.Forms.Label
    Friend WithEvents LbVehicle_nationality As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_nationality As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_occupanttitle As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_occupanttitle As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_occupantnationality As System.Windows.Forms.Label
    Friend WithEvents TxtVehicle_occupantnationality As System.Windows.Forms.TextBox
    Friend WithEvents TxtDateline As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbDateline As System.Windows.Forms.Label
    Friend WithEvents TxtRefoutdoc As System.Windows.Forms.TextBox
    Friend WithEvents LbRefoutdoc As System.Windows.Forms.Label
    Friend WithEvents TxtRefindoc As System.Windows.Forms.TextBox
    Friend WithEvents LbRefindoc As System.Windows.Forms.Label
    Friend WithEvents TxtRefdays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbRefdays As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList returns its images by index or by key, so any index used must stay within its
    ''' Images count.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList

    ''' <summary>
    ''' The permission flags are Strings that all start as "Y". An = comparison under the default
    ''' binary compare is case-sensitive, so "y" would not match.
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
    ''' Declared As Object, so member calls on this field are late-bound and are resolved only at
    ''' run time.
    ''' </summary>
    Private mImmages As Object
    ''' <summary>
    ''' The array stays Nothing until it is assigned, so reading its Length before then throws a
    ''' NullReferenceException.
    ''' </summary>
    Private mBitConvert() As Byte
    Private mPathfile As String = ""

    ''' <summary>
    ''' The error prefix ends with a space, so a reason can be joined straight onto it.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' Any setup that touches controls must come after InitializeComponent, because the control
    ''' fields are Nothing until it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs MyBase.Dispose even when disposing the components throws, so the
        ' form's own handle is still released.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' must not be touched. The components field can also be Nothing if no designer
            ' component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
