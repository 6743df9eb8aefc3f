<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_billtax
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripDesign As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LbTotalall As System.Windows.Forms.Label
    Friend WithEvents TxtTotalall As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTotaltax As System.Windows.Forms.Label
    Friend WithEvents TxtTotaltax As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTotaltrade As System.Windows.Forms.Label
    Friend WithEvents TxtTotaltrade As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents BtnAddDetail As System.Windows.Forms.Button
    Friend WithEvents BtnDeleteDatail As System.Windows.Forms.Button
    Friend WithEvents GridControlDetail As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDetail As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Paytype As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RpPaytype As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Itemend As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Itemquan As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Part As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Paymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Loan_paymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Interres_paymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents Vat_paymoney As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemCalcEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents LbArtel As System.Windows.Forms.Label
    Friend WithEvents TxtArtel As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAraddr1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtDocno As System.Windows.Forms.TextBox
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsername As System.Windows.Forms.TextBox
    Friend WithEvents TxtUsercode As System.Windows.Forms.TextBox
    Friend WithEvents TxtArname As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtitle As System.Windows.Forms.TextBox
    Friend WithEvents TxtContractno As System.Windows.Forms.TextBox
    Friend WithEvents TxtIDCard As System.Windows.Forms.TextBox
    Friend WithEvents LbAraddr1 As System.Windows.Forms.Label
    Friend WithEvents BtnSeekDoc As System.Windows.Forms.Button
    Friend WithEvents LbDocno As System.Windows.Forms.Label
    Friend WithEvents LbComments As System.Windows.Forms.Label
    Friend WithEvents LbReduceclose As System.Windows.Forms.Label
    Friend WithEvents TxtReduceclose As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTotalreduce As System.Windows.Forms.Label
    Friend WithEvents TxtTotalreduce As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTaxrate As System.Windows.Forms.Label
    Friend WithEvents TxtTaxrate As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTaxtype As System.Windows.Forms.Label
    Friend WithEvents ComboTaxtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbTotalamount As System.Windows.Forms.Label
    Friend WithEvents TxtTotalamount As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbTotalpay As System.Windows.Forms.Label
    Friend WithEvents TxtTotalpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtDays As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BtnAutorun As System.Windows.Forms.Button
    Friend WithEvents LbUsername As System.Windows.Forms.Label
    Friend WithEvents LbUsercode As System.Windows.Forms.Label
    Friend WithEvents BtnSeekUser As System.Windows.Forms.Button
    Friend WithEvents LbArname As System.Windows.Forms.Label
    Friend WithEvents LbArtitle As System.Windows.Forms.Label
    Friend WithEvents LbDays As System.Windows.Forms.Label
    Friend WithEvents LbContractno As System.Windows.Forms.Label
    Friend WithEvents BtnSeekCard As System.Windows.Forms.Button
    Friend WithEvents LbIDCard As System.Windows.Forms.Label
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BtnViewcard As System.Windows.Forms.Button
    Friend WithEvents BtnCalmoney As System.Windows.Forms.Button
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents ComboCardtype As System.Windows.Forms.ComboBox
    Friend WithEvents LbCardtype As System.Windows.Forms.Label
    Friend WithEvents TxtInterrespay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtLoanpay As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents TxtTaxcalctype As System.Windows.Forms.TextBox
    Friend WithEvents TxtTaxcalc As DevExpress.XtraEditors.CalcEdit
End Class
