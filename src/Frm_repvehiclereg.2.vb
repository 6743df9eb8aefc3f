' On load, the form runs its language setup, stores its caption in mFormtext, then calls
' CleckPermission and ClearText, in that order.
Imports System.Data.SqlClient
Imports DevExpress.XtraCharts

Partial Public Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

    Private Sub Frm_repvehiclereg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CreateLanguageFileNoGrid(Me, Me.TabControl)
        Call SetLanguage()

        ' The caption is read after SetLanguage runs, so mFormtext holds whatever text the form
        ' has at that point.
        mFormtext = Me.Text : Call CleckPermission()
        Call ClearText()

    End Sub
End Class
