' Holds the field declarations for a Windows Forms window used to edit a property record. The
' fields cover the owner's contact details, the property's location and registration numbers, the
' owner's and the bank's price estimates, and a profit figure. A DevExpress grid and a picture box
' handle a list of pictures, and coordinate boxes with an embedded browser handle map lookup. All
' controls are declared WithEvents, so event handlers elsewhere in the partial class can attach to
' them with Handles clauses. Two private fields in the Explicit region hold image-related working
' state for the form.
Imports DevExpress.XtraEditors
Imports NorsaTor.NET.ZModule.ZConnect
Imports NorsaTor.NET.ZModule.ZFunction
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports NorsaTor.NET.ZModule.ZClass
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control visible to any code in the assembly. WithEvents means assigning a
    ''' new instance to one of these fields moves every Handles-bound handler over to that new
    ''' instance.
    ''' </summary>
    Friend WithEvents TxtOwnname As System.Windows.Forms.TextBox
    Friend WithEvents TxtOwnaddr2 As System.Windows.Forms.TextBox
    Friend WithEvents LbOwnaddr1 As System.Windows.Forms.Label
    Friend WithEvents TxtOwnaddr1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtOwntitle As System.Windows.Forms.TextBox
    Friend WithEvents LbOwntitle As System.Windows.Forms.Label
    Friend WithEvents TxtOwntel As System.Windows.Forms.TextBox
    Friend WithEvents LbOwntel As System.Windows.Forms.Label
    Friend WithEvents TxtComments As System.Windows.Forms.TextBox
    Friend WithEvents LbProperty_area As System.Windows.Forms.Label
    Friend WithEvents LbProperty_province As System.Windows.Forms.Label
    Friend WithEvents LbProperty_zone As System.Windows.Forms.Label
    Friend WithEvents TxtProperty_area As System.Windows.Forms.TextBox
    Friend WithEvents TxtProperty_province As System.Windows.Forms.TextBox
    Friend WithEvents TxtProperty_zone As System.Windows.Forms.TextBox
    Friend WithEvents TxtProperty_page As System.Windows.Forms.TextBox
    Friend WithEvents LbProperty_page As System.Windows.Forms.Label
    Friend WithEvents TxtProperty_no As System.Windows.Forms.TextBox
    Friend WithEvents LbProperty_no As System.Windows.Forms.Label
    ''' <summary>
    ''' CalcEdit is a DevExpress numeric editor with a drop-down calculator. Read its value from
    ''' EditValue or Value rather than Text.
    ''' </summary>
    Friend WithEvents TxtProperty_estprice As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProperty_estprice As System.Windows.Forms.Label
    Friend WithEvents LbProperty_day As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The input format of the two MaskedTextBox fields comes from each control's Mask property.
    ''' Text can therefore include literal mask characters unless TextMaskFormat excludes them.
    ''' </summary>
    Friend WithEvents TxtProperty_day As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TxtProperty_bankday As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LbProperty_bankday As System.Windows.Forms.Label
    Friend WithEvents TxtBank_estprice As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbBank_estprice As System.Windows.Forms.Label
    Friend WithEvents TxtBank_estdes As System.Windows.Forms.TextBox
    Friend WithEvents LbBank_estdes As System.Windows.Forms.Label
    Friend WithEvents TxtProperty_pricedes As System.Windows.Forms.TextBox
    Friend WithEvents LbProperty_pricedes As System.Windows.Forms.Label
    Friend WithEvents TxtProfit As DevExpress.XtraEditors.CalcEdit
    Friend WithEvents LbProfit As System.Windows.Forms.Label
    Friend WithEvents BtnRefresh As System.Windows.Forms.Button
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents BtnDeleteitempic As System.Windows.Forms.Button
    Friend WithEvents BtnAdditempic As System.Windows.Forms.Button
    ''' <summary>
    ''' The grid shows rows through GridView, which has two columns: Picturedes and Picturepath.
    ''' </summary>
    Friend WithEvents GridControl As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Picturedes As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Picturepath As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Repository items are editor definitions that columns or cells can reference. Defining three
    ''' button editors lets different columns show different button behaviour.
    ''' </summary>
    Friend WithEvents RpPictureadd As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents BtnSeekMap As System.Windows.Forms.Button
    Friend WithEvents LbLongitude As System.Windows.Forms.Label
    Friend WithEvents LbLatitude As System.Windows.Forms.Label
    ''' <summary>
    ''' Longitude and latitude are plain text boxes, so their values must be parsed before any
    ''' numeric use.
    ''' </summary>
    Friend WithEvents TxtLongitude As System.Windows.Forms.TextBox
    Friend WithEvents TxtLatitude As System.Windows.Forms.TextBox
    ''' <summary>
    ''' WinForms WebBrowser hosts the Internet Explorer rendering engine inside the form.
    ''' </summary>
    Friend WithEvents WebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents LbProperty_bank As System.Windows.Forms.Label
    Friend WithEvents TxtProperty_bank As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ImageList stores images that controls such as buttons can reference by index or key.
    ''' </summary>
    Friend WithEvents ImageList As System.Windows.Forms.ImageList
    Friend WithEvents BtnOpenWeb As System.Windows.Forms.Button

#Region " Explicit "
    ''' <summary>
    ''' Typed as Object, so any member access on it is late-bound and resolved only at run time.
    ''' </summary>
    Dim mImmages As Object
    ''' <summary>
    ''' Stays Nothing until something assigns an array to it, so code reading it must handle that
    ''' case.
    ''' </summary>
    Dim mBitConvert() As Byte
#End Region

End Class
