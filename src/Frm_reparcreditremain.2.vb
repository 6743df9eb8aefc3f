' On load, the form calls CreateLanguageFileNoGrid, applies the language file, stores its title,
' checks permission and clears its inputs. SetLanguage reads the comma-separated ".ns" file line
' by line and sends each line, by its first field, to the helpers for control text, radio buttons,
' combos, form and tool strips, or the three message strings.
Imports System.IO
Partial Public Class Frm_reparcreditremain
    Inherits System.Windows.Forms.Form

    Private Sub Frm_reparcreditremain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)

        SetLanguage()
        ' This is read after SetLanguage, so it keeps any caption the language file applied.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        Dim pFile As String
        Dim paraLine As String
        Dim paraArr() As String
        Dim paraType As String
        Dim reader As StreamReader

        pFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' With no file, the captions and combo items stay as designed, because the combos are
        ' cleared only after this check.
        If Not File.Exists(pFile) Then Exit Sub
        reader = File.OpenText(pFile)

        Try
            Me.ComboArtype.Items.Clear()
            Me.ComboCardstatus.Items.Clear()
            Me.ComboChk.Items.Clear()

            paraLine = reader.ReadLine
            While Not paraLine Is Nothing
                paraArr = Split(paraLine, ",")
                paraType = Trim(paraArr(0))

                If paraType = "LAB" Or paraType = "BTN" Or paraType = "CHB" Or _
                   paraType = "TOT" Or paraType = "GRB" Or paraType = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, paraArr)
                End If
                If paraType = "RBT" Then ShowLangRadio(Me, TabControl, paraArr)
                If paraType = "CMB" Then ShowLangCombo(Me, TabControl, paraArr)
                If paraType = "FRM" Then ShowLangForm(Me, paraArr)
                If paraType = "TST" Or paraType = "TSP" Then ShowLangToolStrip(Me, paraArr)
                If paraType = "MSG" Then
                    ' A MSG line needs a second field, and that code is passed back to
                    ' ShowLangMSG.
                    If paraArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(paraArr(1), paraArr)
                    If paraArr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(paraArr(1), paraArr)
                    If paraArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(paraArr(1), paraArr)
                End If
                paraLine = reader.ReadLine
                ' VB's Trim turns Nothing at end of file into an empty string, so reading stops
                ' there or at the first blank line.
                If Trim(paraLine).Length = 0 Then Exit While
            End While
            reader.Close()
        Finally
            ' This runs even if a helper throws partway through the file.
            If Not reader Is Nothing Then reader.Dispose()
        End Try
        Return
    End Sub

End Class
