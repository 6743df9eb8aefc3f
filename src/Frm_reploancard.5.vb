' Switches a report form's filter inputs between modes as radio buttons are clicked, and fills
' code-range boxes from a lookup dialog. Two parallel control sets, suffixed 1 and 2, are driven
' separately: RadioButton1 to 6 drive the first set, 7 to 11 the second, and 12 and 13 toggle only
' the year input. Every mode handler sets the visibility of all fourteen controls in its set, so
' the last button clicked alone decides what shows, whatever was shown before. Controls sharing a
' row are moved either to the top row at y 35 or below the date rows at y 87. The seek buttons
' open the lookup form modally and copy the shared value myFormParameterStrA into the matching
' code box after the dialog returns.
Partial Public Class Frm_reploancard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date-range mode with a card-status filter: the date rows stay where they are, and the status
    ''' row is placed beneath them.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbDatebegin1.Visible = True
        LbDateend1.Visible = True
        LbCardstatus1.Visible = True
        ' A y of 87 puts the status label on the row after the date rows; modes without dates use
        ' 35 instead. The combo sits 3 pixels higher (84) so its text lines up with the label.
        LbCardstatus1.Location = New System.Drawing.Point(559, 87)

        TxtDaybegin1.Visible = True
        TxtDayend1.Visible = True
        ComboCardstatus1.Visible = True
        ' Resets the status choice to the first entry on each mode switch. Setting SelectedIndex
        ' to 0 requires the combo to hold at least one item, or it throws.
        ComboCardstatus1.SelectedIndex = 0
        ComboCardstatus1.Location = New System.Drawing.Point(663, 84)

        LbBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodebegin1.Visible = False
        TxtCodeend1.Visible = False
        BtnSeekbegin1.Visible = False
        BtnSeekend1.Visible = False
        LbPaytype1.Visible = False
        ComboPaytype1.Visible = False
    End Sub

    ''' <summary>
    ''' Status-only mode: the date rows are hidden, so the status row moves up into the top slot at
    ''' y 35/32.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbDatebegin1.Visible = False
        LbDateend1.Visible = False
        LbCardstatus1.Visible = True
        LbCardstatus1.Location = New System.Drawing.Point(559, 35)

        TxtDaybegin1.Visible = False
        TxtDayend1.Visible = False
        ComboCardstatus1.Visible = True
        ComboCardstatus1.SelectedIndex = 0
        ComboCardstatus1.Location = New System.Drawing.Point(663, 32)

        LbBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodebegin1.Visible = False
        TxtCodeend1.Visible = False
        BtnSeekbegin1.Visible = False
        BtnSeekend1.Visible = False
        LbPaytype1.Visible = False
        ComboPaytype1.Visible = False
    End Sub

    ''' <summary>
    ''' Produces the same layout and reset as RadioButton2; the two buttons differ only in which one
    ''' is checked.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbDatebegin1.Visible = False
        LbDateend1.Visible = False
        LbCardstatus1.Visible = True
        LbCardstatus1.Location = New System.Drawing.Point(559, 35)

        TxtDaybegin1.Visible = False
        TxtDayend1.Visible = False
        ComboCardstatus1.Visible = True
        ComboCardstatus1.SelectedIndex = 0
        ComboCardstatus1.Location = New System.Drawing.Point(663, 32)

        LbBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodebegin1.Visible = False
        TxtCodeend1.Visible = False
        BtnSeekbegin1.Visible = False
        BtnSeekend1.Visible = False
        LbPaytype1.Visible = False
        ComboPaytype1.Visible = False
    End Sub

    ''' <summary>
    ''' Date range plus code range: the status row is hidden, and the code rows take the two slots
    ''' under the dates, at y 87 and 113, spaced 26 pixels apart.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbDatebegin1.Visible = True
        LbDateend1.Visible = True
        LbCardstatus1.Visible = False

        TxtDaybegin1.Visible = True
        TxtDayend1.Visible = True
        ComboCardstatus1.Visible = False
        ' The status combo is reset even though it is hidden, so a later switch to a status mode
        ' starts from the first entry.
        ComboCardstatus1.SelectedIndex = 0

        LbBegin1.Visible = True
        ' Labels keep x 559, text boxes x 663 and seek buttons x 813 in every mode, so the columns
        ' stay aligned whichever rows are shown.
        LbBegin1.Location = New System.Drawing.Point(559, 87)
        LbEnd1.Visible = True
        LbEnd1.Location = New System.Drawing.Point(559, 113)
        TxtCodebegin1.Visible = True
        TxtCodebegin1.Location = New System.Drawing.Point(663, 84)
        ' Clears both codes so a range typed under an earlier mode does not carry into this one.
        TxtCodebegin1.Text = ""
        TxtCodeend1.Visible = True
        TxtCodeend1.Location = New System.Drawing.Point(663, 110)
        TxtCodeend1.Text = ""

        BtnSeekbegin1.Visible = True
        ' Buttons sit 2 pixels above their text box (82 against 84) to line up visually with the
        ' taller box.
        BtnSeekbegin1.Location = New System.Drawing.Point(813, 82)

        BtnSeekend1.Visible = True
        BtnSeekend1.Location = New System.Drawing.Point(813, 108)

        LbPaytype1.Visible = False
        ComboPaytype1.Visible = False
    End Sub

    ''' <summary>
    ''' Pay-type-only mode: everything else is hidden and the pay-type row takes the top slot. The
    ''' status combo's selection is left unchanged here.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbDatebegin1.Visible = False
        LbDateend1.Visible = False
        LbCardstatus1.Visible = False

        TxtDaybegin1.Visible = False
        TxtDayend1.Visible = False
        ComboCardstatus1.Visible = False

        LbBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodebegin1.Visible = False
        TxtCodeend1.Visible = False
        BtnSeekbegin1.Visible = False
        BtnSeekend1.Visible = False

        LbPaytype1.Visible = True
        LbPaytype1.Location = New System.Drawing.Point(559, 35)
        ComboPaytype1.Visible = True
        ' As with the status combo, index 0 must exist in the pay-type list.
        ComboPaytype1.SelectedIndex = 0
        ComboPaytype1.Location = New System.Drawing.Point(663, 32)
    End Sub
    ''' <summary>
    ''' Code-range-only mode: the same rows as RadioButton4 shifted up 52 pixels, so the begin row
    ''' lands at 35/32/30 and the end row at 61/58/56.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbDatebegin1.Visible = False
        LbDateend1.Visible = False
        LbCardstatus1.Visible = False

        TxtDaybegin1.Visible = False
        TxtDayend1.Visible = False
        ComboCardstatus1.Visible = False
        ComboCardstatus1.SelectedIndex = 0

        LbBegin1.Visible = True
        LbBegin1.Location = New System.Drawing.Point(559, 35)
        LbEnd1.Visible = True
        LbEnd1.Location = New System.Drawing.Point(559, 61)
        TxtCodebegin1.Visible = True
        TxtCodebegin1.Location = New System.Drawing.Point(663, 32)
        TxtCodebegin1.Text = ""
        TxtCodeend1.Visible = True
        TxtCodeend1.Location = New System.Drawing.Point(663, 58)
        TxtCodeend1.Text = ""

        BtnSeekbegin1.Visible = True
        BtnSeekbegin1.Location = New System.Drawing.Point(813, 30)

        BtnSeekend1.Visible = True
        BtnSeekend1.Location = New System.Drawing.Point(813, 56)

        LbPaytype1.Visible = False
        ComboPaytype1.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors RadioButton1 for the second control set, with identical coordinates, so both sets
    ''' place their rows in the same spots.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbDatebegin2.Visible = True
        LbDateend2.Visible = True
        LbCardstatus2.Visible = True
        LbCardstatus2.Location = New System.Drawing.Point(559, 87)

        TxtDaybegin2.Visible = True
        TxtDayend2.Visible = True
        ComboCardstatus2.Visible = True
        ComboCardstatus2.SelectedIndex = 0
        ComboCardstatus2.Location = New System.Drawing.Point(663, 84)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors RadioButton2 for the second set; RadioButton9 below produces the same layout again.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbDatebegin2.Visible = False
        LbDateend2.Visible = False
        LbCardstatus2.Visible = True
        LbCardstatus2.Location = New System.Drawing.Point(559, 35)

        TxtDaybegin2.Visible = False
        TxtDayend2.Visible = False
        ComboCardstatus2.Visible = True
        ComboCardstatus2.SelectedIndex = 0
        ComboCardstatus2.Location = New System.Drawing.Point(663, 32)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
    End Sub

    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbDatebegin2.Visible = False
        LbDateend2.Visible = False
        LbCardstatus2.Visible = True
        LbCardstatus2.Location = New System.Drawing.Point(559, 35)

        TxtDaybegin2.Visible = False
        TxtDayend2.Visible = False
        ComboCardstatus2.Visible = True
        ComboCardstatus2.SelectedIndex = 0
        ComboCardstatus2.Location = New System.Drawing.Point(663, 32)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
    End Sub

    ''' <summary>
    ''' Mirrors RadioButton5 for the second set, and likewise leaves the status combo's selection
    ''' unchanged.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbDatebegin2.Visible = False
        LbDateend2.Visible = False
        LbCardstatus2.Visible = False

        TxtDaybegin2.Visible = False
        TxtDayend2.Visible = False
        ComboCardstatus2.Visible = False

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False

        LbPaytype2.Visible = True
        LbPaytype2.Location = New System.Drawing.Point(559, 35)
        ComboPaytype2.Visible = True
        ComboPaytype2.SelectedIndex = 0
        ComboPaytype2.Location = New System.Drawing.Point(663, 32)
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton6 for the second set. The second set has no counterpart to RadioButton4's
    ''' combined date and code layout.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbDatebegin2.Visible = False
        LbDateend2.Visible = False
        LbCardstatus2.Visible = False

        TxtDaybegin2.Visible = False
        TxtDayend2.Visible = False
        ComboCardstatus2.Visible = False
        ComboCardstatus2.SelectedIndex = 0

        LbBegin2.Visible = True
        LbBegin2.Location = New System.Drawing.Point(559, 35)
        LbEnd2.Visible = True
        LbEnd2.Location = New System.Drawing.Point(559, 61)
        TxtCodebegin2.Visible = True
        TxtCodebegin2.Location = New System.Drawing.Point(663, 32)
        TxtCodebegin2.Text = ""
        TxtCodeend2.Visible = True
        TxtCodeend2.Location = New System.Drawing.Point(663, 58)
        TxtCodeend2.Text = ""

        BtnSeekbegin2.Visible = True
        BtnSeekbegin2.Location = New System.Drawing.Point(813, 30)

        BtnSeekend2.Visible = True
        BtnSeekend2.Location = New System.Drawing.Point(813, 56)

        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
    End Sub
    ''' <summary>
    ''' Only the year label and box are toggled here; no other control in either set is touched.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbYear.Visible = True
        TxtYear.Visible = True
    End Sub

    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        LbYear.Visible = False
        TxtYear.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the lookup form at a fixed screen offset and, after it closes, takes the begin code
    ''' from the shared variable rather than from the form itself.
    ''' </summary>
    Private Sub BtnSeekbegin1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin1.Click
        Dim myForm As New Frm_seekloancard
        myForm.Location = New System.Drawing.Point(129, 101)
        ' ShowDialog blocks until the lookup closes, so the shared value is read only after the
        ' user has finished there.
        myForm.ShowDialog(Me)
        myForm.Dispose()
        ' Disposing first is harmless because only the shared variable is read afterwards. An
        ' empty or blank value, or Nothing (which Trim turns into an empty string), leaves the
        ' existing code in the box.
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCodebegin1.Text = myFormParameterStrA
        End If
    End Sub
    ''' <summary>
    ''' Same lookup flow as the begin button, but it fills the end code of the first set.
    ''' </summary>
    Private Sub BtnSeekend1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend1.Click
        Dim myForm As New Frm_seekloancard
        myForm.Location = New System.Drawing.Point(129, 101)
        myForm.ShowDialog(Me)
        myForm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCodeend1.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Same lookup flow, filling the second set's begin code.
    ''' </summary>
    Private Sub BtnSeekbegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin2.Click
        Dim myForm As New Frm_seekloancard
        myForm.Location = New System.Drawing.Point(129, 101)
        myForm.ShowDialog(Me)
        myForm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCodebegin2.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Same lookup flow, filling the second set's end code.
    ''' </summary>
    Private Sub BtnSeekend2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend2.Click
        Dim myForm As New Frm_seekloancard
        myForm.Location = New System.Drawing.Point(129, 101)
        myForm.ShowDialog(Me)
        myForm.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            TxtCodeend2.Text = myFormParameterStrA
        End If
    End Sub

    ''' <summary>
    ''' Closing the form ends this report screen; no filter state is kept between openings.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

End Class
