' Handles keyboard shortcuts and checkbox interplay for the deposit form. Both grids route keys
' through identical handlers. Enter, Down and Up become Tab or Shift+Tab focus moves. Function
' keys call the form's save, delete, clear, print and close actions, and Ctrl+L opens the language
' dialog. The two checkboxes are kept from being checked together.
Imports MyGeneralModules.MyModule
Imports BasicFrame.WinFrame.Core
Imports DevComponents.DotNetBar
Imports myAccounting.SystemFramework
Imports Infragistics.Win.UltraWinGrid

Partial Public Class Frm_deposit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The earlier branches test only KeyCode and ignore modifiers, so Ctrl+F2 still saves.
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F5 Then
            ' F5 passes "P" and F6 passes "D" to PrintData; that single-letter code is the only
            ' difference between the two print keys.
            PrintData("P")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F12 Then
            Me.Text = myModule.SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.L Then
            If myVersion <> "SS" Then
                ' Stores this form's name in a shared variable before showing the language dialog
                ' modally at a fixed screen position.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirrors GridViewDetail_KeyDown branch for branch, so a shortcut change must be made in both
    ''' handlers.
    ''' </summary>
    Private Sub GridViewRef_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewRef.KeyDown

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.F12 Then
            Me.Text = myModule.SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = System.Windows.Forms.Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Checking Select unchecks Print, while unchecking Select leaves Print alone, so both may end
    ''' unchecked.
    ''' </summary>
    Private Sub ChkSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkSelect.Click

        If ChkSelect.Checked = True Then
            If ChkPrint.Checked = True Then ChkPrint.Checked = False
        End If

    End Sub
    Private Sub ChkPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrint.Click

        ' Checking Print unchecks Select, so at most one of the two stays checked after a user
        ' click.
        If ChkPrint.Checked = True Then ChkSelect.Checked = False

    End Sub

End Class
