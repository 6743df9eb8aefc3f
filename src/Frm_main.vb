' A main window built on DevComponents DotNetBar, with its menu entries and toolbar buttons held
' as ButtonItem and ButtonX fields. Dispose releases the designer's component container before the
' base form cleans up. Two Thai text fields and a Boolean flag sit beside the controls as
' per-instance state.
Imports DevComponents.DotNetBar
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if releasing the container throws, so the
        ' form's own handle is still freed.
        Try
            ' When disposing is False the call comes from finalization, and managed components
            ' must not be touched. The container is Nothing when no components were registered.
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
    ''' WithEvents lets methods hook these items' events through Handles clauses. Friend scope
    ''' exposes them to the whole assembly.
    ''' </summary>
    Friend WithEvents mnuPropertystock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepOtherstock As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepOther As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepAppoint As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuPrintcontract As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuPrintwaring As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuDirectmail As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepBills As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepBill As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepBilltax As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepDeposit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepService As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnRepCard As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepArcard As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepArcardremain As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepArcardhistory As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepLoanCard As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnArcredit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuRepArcredit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuArcreditremain As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuBilltax As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuBilltaxcalc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuAssetcode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolsBtnVehiclereg As DevComponents.DotNetBar.ButtonX
    Friend WithEvents mnuVehiclereg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRecv As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuOpen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReasoncode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuReprecvopen As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuRepvehiclereg As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuPromotioncode As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' Instance field, so every Frm_main gets its own copy of this Thai text.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "

    Dim mConnectMsg As String = "ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! "

    ''' <summary>
    ''' Starts as True for each new form.
    ''' </summary>
    Dim mFormSizeStatus As Boolean = True

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any code added here must come
    ''' after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
