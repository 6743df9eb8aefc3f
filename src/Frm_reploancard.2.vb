' On load, runs language setup for the form and its tab control, saves the resulting caption in
' mFormtext, then calls CleckPermission and ClearText.
Partial Public Class Frm_reploancard
    Inherits System.Windows.Forms.Form

    Private Sub Frm_reploancard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, Me.TabControl)
        SetLanguage()
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
End Class
