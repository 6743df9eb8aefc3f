' Load handler runs the language setup first, then the permission check and clearing.
Imports MySql.Data.MySqlClient
Partial Public Class Frm_repotherstock
    Inherits System.Windows.Forms.Form

    Private Sub Frm_repotherstock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' Read after SetLanguage, so mFormtext keeps the title as that call left it.
        mFormtext = Me.Text

        CleckPermission()
        ClearText()
    End Sub

End Class
