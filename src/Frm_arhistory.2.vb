' Sets up the form on load and drives it from the keyboard. Load builds the language file from the
' tab and grid controls, applies the language, saves the caption, checks permissions and clears
' the inputs. Enter and Down move focus forward and Up moves it back. Function keys run save,
' delete, clear, print, close or mode switching.
Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    Private Sub Frm_arhistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' The caption is kept here because pressing F12 later replaces Me.Text with the result of
        ' SwitchMode.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub Frm_arhistory_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData()
            If e.KeyCode = Keys.F4 Then ClearText()
            If e.KeyCode = Keys.F5 Then PrintData("P")
            If e.KeyCode = Keys.F6 Then PrintData("D")
            If e.KeyCode = Keys.F9 Then Me.Close()
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' Ctrl+L opens the language dialog modally, except when myVersion is "SS". The form's
            ' name is handed over through myFormParameterStrA before the dialog opens.
            If e.Control = True And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim fLanguage = New Frm_language
                    fLanguage.Location = New Point(129, 101)
                    fLanguage.ShowDialog()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_arhistory_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ' KeyDown has already turned Enter into a Tab, so the carriage-return keypress is
            ' marked handled to stop it reaching the focused control.
            e.Handled = True
        End If
    End Sub
End Class
