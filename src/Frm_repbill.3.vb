' Fills code-range text boxes on the report form by opening a modal lookup dialog that matches the
' checked radio option, then reading the shared variables myFormParameterStrA or
' myFormParameterStrB after the dialog closes. The first pair of buttons fills TxtCodebegin and
' TxtCodeend, and the second pair mirrors them for TxtCodebegin2 and TxtCodeend2. Some options
' pass the looked-up value to ShowData instead of writing it to a text box. No dialog result is
' checked, so a text box receives whatever the shared variable holds at that moment.
Partial Public Class Frm_repbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each option is tested in a separate If rather than ElseIf, so every checked option in turn
    ''' opens its own dialog.
    ''' </summary>
    Private Sub BtnSeekbegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin.Click
        If RadioButton2.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            ' ShowDialog blocks until the lookup closes, which is why the shared variable can be
            ' read on the next line.
            frm.ShowDialog(Me)
            TxtCodebegin.Text = myFormParameterStrA
        End If

        If RadioButton5.Checked = True Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton6.Checked = True Then
            ' The card-type combo chooses the lookup: index 1 opens Frm_seekarcard, index 2 opens
            ' Frm_seekarcredit, and any other index opens nothing.
            If Me.ComboCardtype.SelectedIndex = 1 Then
                Dim frm As New Frm_seekarcard
                frm.Location = New Point(129, 101)
                frm.ShowDialog(Me)
                Call ShowData(myFormParameterStrA)
            ElseIf Me.ComboCardtype.SelectedIndex = 2 Then
                Dim frm As New Frm_seekarcredit
                frm.Location = New Point(129, 101)
                frm.ShowDialog(Me)
                Call ShowData(myFormParameterStrA)
            End If
            ' Runs even when no dialog was opened, so index 0 copies the variable's existing value
            ' into the box.
            TxtCodebegin.Text = myFormParameterStrA
        End If
        If RadioButton7.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            ' This option reads myFormParameterStrB rather than myFormParameterStrA.
            TxtCodebegin.Text = myFormParameterStrB
        End If

        If RadioButton12.Checked = True Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
    End Sub

    ''' <summary>
    ''' Only options 2 and 7 have an end-code lookup; with any other option checked, clicking does
    ''' nothing.
    ''' </summary>
    Private Sub BtnSeekend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend.Click
        If RadioButton2.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            TxtCodeend.Text = myFormParameterStrA
        End If

        If RadioButton7.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            TxtCodeend.Text = myFormParameterStrB
        End If
    End Sub

    ''' <summary>
    ''' Mirrors BtnSeekbegin_Click with the second set of options, RadioButton14, 17, 18 and 19, and
    ''' with ComboCardtype2.
    ''' </summary>
    Private Sub BtnSeekbegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin2.Click
        If RadioButton14.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            TxtCodebegin2.Text = myFormParameterStrA
        End If
        If RadioButton17.Checked = True Then
            Dim frm As New Frm_seekpersoncode
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
        End If
        If RadioButton18.Checked = True Then
            If Me.ComboCardtype2.SelectedIndex = 1 Then
                Dim frm As New Frm_seekarcard
                frm.Location = New Point(129, 101)
                frm.ShowDialog(Me)
                Call ShowData(myFormParameterStrA)
            ElseIf Me.ComboCardtype2.SelectedIndex = 2 Then
                Dim frm As New Frm_seekarcredit
                frm.Location = New Point(129, 101)
                frm.ShowDialog(Me)
                Call ShowData(myFormParameterStrA)
            End If
            Me.TxtCodebegin2.Text = myFormParameterStrA
        End If
        If RadioButton19.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            TxtCodebegin2.Text = myFormParameterStrB
        End If
    End Sub

    ''' <summary>
    ''' Like BtnSeekend_Click, only RadioButton14 (A value) and RadioButton19 (B value) fill the end
    ''' box.
    ''' </summary>
    Private Sub BtnSeekend2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend2.Click
        If RadioButton14.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            TxtCodeend2.Text = myFormParameterStrA
        End If
        If RadioButton19.Checked = True Then
            Dim frm As New Frm_seekbill
            frm.Location = New Point(129, 101)
            frm.ShowDialog(Me)
            TxtCodeend2.Text = myFormParameterStrB
        End If
    End Sub

End Class
