' On load, builds the language file from TabControl, applies the language, stores the title,
' checks permissions and clears inputs.
Imports DevExpress.XtraEditors

Partial Public Class Frm_reppropertystock
    Inherits System.Windows.Forms.Form

    Private Sub Frm_reppropertystock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myModule.CreateLanguageFileNoGrid(Me, TabControl)
        ' mFormtext is read after SetLanguage, so it holds the title as SetLanguage leaves it.
        SetLanguage() : mFormtext = Me.Text : CleckPermission() : ClearText()
    End Sub

End Class
