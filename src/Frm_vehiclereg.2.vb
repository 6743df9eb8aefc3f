' Gives the form keyboard navigation, function-key shortcuts and startup steps: Enter and the
' arrow keys move focus, F-keys save, delete, clear, print, close or switch mode, and Ctrl+L opens
' a language dialog; loading applies language text, records the title, checks permissions and
' clears the fields.
Partial Public Class Frm_vehiclereg
    Inherits System.Windows.Forms.Form

    Private Sub Frm_vehiclereg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Enter and Down both send Tab, and Up sends Shift+Tab, so these keys step focus forward
        ' or back through the controls.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then SaveData()
            If e.KeyCode = Keys.F3 Then DeleteData() '---Del
            If e.KeyCode = Keys.F4 Then ClearText() '---Clear
            If e.KeyCode = Keys.F5 Then PrintData("P") 'Print
            If e.KeyCode = Keys.F6 Then PrintData("D") 'Designer
            If e.KeyCode = Keys.F9 Then Me.Close() '--Exit
            If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
            ' Reached only for keys other than Enter, Down and Up, and plain L without Ctrl does
            ' nothing.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim FLang As New Frm_language
                    FLang.Location = New Point(129, 101)
                    FLang.ShowDialog()
                    FLang.Dispose()
                End If
            End If
        End If
    End Sub

    Private Sub Frm_vehiclereg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter has already become a Tab in KeyDown, so its character is marked handled here.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub Frm_vehiclereg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' Read after SetLanguage, so the stored title is the translated one.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
End Class
