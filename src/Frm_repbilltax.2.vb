' Sets up the form's language text when it loads, then records the title, runs CleckPermission and
' clears the inputs. SetLanguage reads a comma-separated file named after the form from the
' Language folder. It passes each line to a helper chosen by the tag in its first field, and keeps
' message strings in fields.
Imports System.IO

Partial Public Class Frm_repbilltax
    Inherits System.Windows.Forms.Form

#Region "FORM LOAD"

    Private Sub Frm_repbilltax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()

        ' Captured only after SetLanguage has run.
        mFormtext = Me.Text

        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        Dim LanguageFile As String = Application.StartupPath + "\Language\" + Me.Name + ".ns"
        Dim UpdFile As StreamReader
        Dim Line, TmpLab As String
        Dim Lang() As String

        ' With no language file the controls keep their existing text and the combo boxes are not
        ' cleared.
        If File.Exists(LanguageFile) = False Then Exit Sub

        UpdFile = File.OpenText(LanguageFile)

        Try
            ComboPaytype.Items.Clear()
            ComboTaxtype.Items.Clear()
            ComboPaytype2.Items.Clear()
            ComboTaxtype2.Items.Clear()
            ComboCardtype.Items.Clear()
            ComboCardtype2.Items.Clear()
            ComboCardtype3.Items.Clear()

            Line = UpdFile.ReadLine()
            While Line IsNot Nothing

                Lang = Split(Line, ",")
                TmpLab = Trim(Lang(0))

                ' The tag is trimmed, so padding around the first field still matches.
                If TmpLab = "LAB" Or TmpLab = "BTN" Or TmpLab = "CHB" Or TmpLab = "TOT" Or TmpLab = "GRB" Or TmpLab = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, Lang)
                End If

                If TmpLab = "RBT" Then Call ShowLangRadio(Me, TabControl, Lang)
                If TmpLab = "CMB" Then Call ShowLangCombo(Me, TabControl, Lang)
                If TmpLab = "FRM" Then Call ShowLangForm(Me, Lang)
                If TmpLab = "TST" Or TmpLab = "TSP" Then Call ShowLangToolStrip(Me, Lang)

                If TmpLab = "MSG" Then
                    ' A MSG line needs a second field, the message kind: WAN, NFD or ERR. Any
                    ' other kind is ignored.
                    If Lang(1) = "WAN" Then mWarningMsg = ShowLangMSG(Lang(1), Lang)
                    If Lang(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(Lang(1), Lang)
                    If Lang(1) = "ERR" Then mErrorMsg = ShowLangMSG(Lang(1), Lang)
                End If

                Line = UpdFile.ReadLine()
                ' Reading stops at the first blank line. At end of file Trim turns Nothing into an
                ' empty string, so the loop also ends.
                If Trim(Line).Length = 0 Then Exit While

            End While

            UpdFile.Close()
        Finally
            If Not UpdFile Is Nothing Then
                UpdFile.Dispose()
            End If
        End Try
    End Sub

#End Region

End Class
