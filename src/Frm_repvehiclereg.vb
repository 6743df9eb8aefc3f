' Designer-managed half of a Windows Forms form, declaring its controls: toolbar buttons, a tab
' page holding combo boxes with labels, DevExpress date editors, paired begin/end text boxes with
' seek buttons, refresh buttons and a group of radio buttons. It also declares string flags that
' default to "Y", three fixed message texts, and a Dispose override. The constructor builds the
' controls first, so every other member can assume they exist.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in this partial class attach to these controls'
    ''' events, and Friend makes them reachable from the rest of the assembly.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ComboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents LbStatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_status As System.Windows.Forms.ComboBox
    Friend WithEvents LbVehicle_status As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_brand As System.Windows.Forms.ComboBox
    Friend WithEvents LbVehicle_brand As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_part As System.Windows.Forms.ComboBox
    Friend WithEvents LbVehicle_part As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_province As System.Windows.Forms.ComboBox
    Friend WithEvents LbVehicle_province As System.Windows.Forms.Label
    Friend WithEvents LbExpmount As System.Windows.Forms.Label
    Friend WithEvents TxtMultibegin As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_machineno As System.Windows.Forms.Label
    Friend WithEvents BtnSeekBegin As System.Windows.Forms.Button
    ''' <summary>
    ''' These editors are DevExpress XtraEditors DateEdit controls, not standard WinForms date
    ''' pickers, so their value API is the DevExpress one.
    ''' </summary>
    Friend WithEvents TxtDaybegin As DevExpress.XtraEditors.DateEdit
    Friend WithEvents TxtDayend As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbBeginday As System.Windows.Forms.Label
    Friend WithEvents LbEndday As System.Windows.Forms.Label
    Friend WithEvents BtnRefreshvehicle_part As System.Windows.Forms.Button
    Friend WithEvents BtnRefreshvehicle_brand As System.Windows.Forms.Button
    Friend WithEvents TxtVehicle_regis As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LbVehicle_regis As System.Windows.Forms.Label
    Friend WithEvents ComboVehicle_expmonth As System.Windows.Forms.ComboBox
    Friend WithEvents BtnRefreshlocation As System.Windows.Forms.Button
    Friend WithEvents ComboLocation As System.Windows.Forms.ComboBox
    Friend WithEvents LbLocation As System.Windows.Forms.Label
    Friend WithEvents BtnRefreshVehicle_province As System.Windows.Forms.Button
    Friend WithEvents LbDay As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents TxtTxtMultiend As System.Windows.Forms.TextBox
    Friend WithEvents LbVehicle_machinenoend As System.Windows.Forms.Label
    Friend WithEvents BtnSeekEnd As System.Windows.Forms.Button
    Friend WithEvents LbRegno As System.Windows.Forms.Label

    ''' <summary>
    ''' These flags are strings, not Booleans, and start as "Y", so tests against them must compare
    ''' text.
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    ''' <summary>
    ''' mDes has no initializer, so it starts as Nothing rather than the empty string given to
    ''' mFormtext, and readers must allow for Nothing.
    ''' </summary>
    Dim mDes As String
    Dim mChkLoop As Boolean = False
    ''' <summary>
    ''' The error prefix ends with a space, so any text joined after it stays separated.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields, which are Nothing
    ''' until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, not during finalization,
            ' and only when it was created, since it may be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the form's window handle and child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
