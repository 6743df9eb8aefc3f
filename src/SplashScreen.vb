' Closes the splash screen as soon as the user clicks anywhere on it.
Imports System.Windows.Forms


Partial Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Close()
    End Sub

End Class
