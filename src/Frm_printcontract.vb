' Holds the designer half of a Windows Forms form: control fields declared WithEvents, Y/N string
' flags, Thai message texts kept per instance, a constructor that runs InitializeComponent, and a
' Dispose override. Dispose releases the components container before the base form.
Imports DevExpress.XtraEditors
Imports System
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.ViewInfo
Imports DevExpress.XtraEditors.Repository
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Base
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws, so the
        ' form's own resources are still released.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' from finalization, and is skipped when it is Nothing.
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
    ''' WithEvents lets Handles clauses bind to these controls; assigning a new control to a field
    ''' moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolStripPrint3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelDes As System.Windows.Forms.Label
    Friend WithEvents LabelRefproduct As System.Windows.Forms.Label
    Friend WithEvents Lbmachineno As System.Windows.Forms.Label
    Friend WithEvents LbColor As System.Windows.Forms.Label
    Friend WithEvents LbClass As System.Windows.Forms.Label
    Friend WithEvents LbBrand As System.Windows.Forms.Label
    Friend WithEvents LbClassyear As System.Windows.Forms.Label
    Friend WithEvents LbCarno As System.Windows.Forms.Label
    Friend WithEvents LbEngineno As System.Windows.Forms.Label
    Friend WithEvents LbCarregno As System.Windows.Forms.Label
    Friend WithEvents LbProvince As System.Windows.Forms.Label
    Friend WithEvents LbRegday As System.Windows.Forms.Label
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboSecuID As System.Windows.Forms.ComboBox
    Friend WithEvents LbArcode As System.Windows.Forms.Label
    Friend WithEvents TxtAraddr2_raw2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These flags are kept as "Y"/"N" strings rather than Boolean; the three permission flags
    ''' start as "Y".
    ''' </summary>
    Dim mCanopen As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkrundoc As String = "N"
    Dim mChkLoop As Boolean = False

    ''' <summary>
    ''' The Thai texts are a prefix meaning "cannot manage data because ", which ends ready for a
    ''' reason to be appended, then warnings for no document number, no product items, data not
    ''' found and duplicate data.
    ''' </summary>
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Dim mWarningMsg1 As String = "" & "ไม่มีการป้อนเลขที่เอกสารโปรดตรวจสอบ !"
    Dim mWarningMsg2 As String = "" & "ไม่มีการป้อนรายการสินค้าโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    ''' <summary>
    ''' InitializeComponent must run first, since the control fields stay Nothing until it creates
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
