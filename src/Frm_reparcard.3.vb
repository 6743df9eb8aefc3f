' Switches the form's two filter panels into date-range mode and fills their code boxes from
' lookup dialogs. The RadioButton26 and RadioButton27 handlers set up the first and second panel
' the same way. The seek buttons open a modal lookup dialog chosen by the checked radio buttons.
' When the dialog returns, they copy myFormParameterStrA into the matching code box if it isn't
' blank.
Partial Public Class Frm_reparcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the date, transaction-tax, status and tax-calculation controls and hides the
    ''' code-range and group controls of the first panel.
    ''' </summary>
    Private Sub RadioButton26_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton26.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbTranstax.Visible = True
        LbStatus.Visible = True
        ' The code boxes are cleared as well as hidden, so no code typed earlier stays behind in
        ' the hidden boxes.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        ' Fixed coordinates put the labels at x 559 and the combos at x 663, with the status row
        ' 27 pixels below the tax row (85 to 112).
        Me.LbTranstax.Location = New System.Drawing.Point(559, 85)
        Me.LbStatus.Location = New System.Drawing.Point(559, 112)
        Me.ComboArtype.Location = New System.Drawing.Point(663, 82)
        Me.ComboCardstatus.Location = New System.Drawing.Point(663, 109)
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = True
        LbTaxcalctype.Visible = True
    End Sub

    ''' <summary>
    ''' Applies the same layout as RadioButton26_Click, with identical coordinates, to the second
    ''' panel's controls (names ending in 2).
    ''' </summary>
    Private Sub RadioButton27_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton27.Click
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = False
        TxtCode22.Text = ""
        TxtCode22.Visible = False
        BtnSeek12.Visible = False
        BtnSeek22.Visible = False
        Txtdaybegin2.Visible = True
        Txtdayend2.Visible = True
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        Me.LbTranstax2.Location = New System.Drawing.Point(559, 85)
        Me.LbStatus2.Location = New System.Drawing.Point(559, 112)
        Me.ComboArtype2.Location = New System.Drawing.Point(663, 82)
        Me.ComboCardstatus2.Location = New System.Drawing.Point(663, 109)
        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = True
        LbTaxcalctype2.Visible = True
    End Sub

    Private Sub BtnSeek12_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek12.Click
        ' Each check is a separate If, so if more than one of these radio buttons is checked, each
        ' matching dialog opens in turn, modally, at (129, 101).
        If RadioButton12.Checked = True Then
            Dim myFrm As New Frm_seekarhistory
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        If RadioButton14.Checked = True Then
            Dim myFrm As New Frm_seekarcard
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        If RadioButton16.Checked = True Or RadioButton17.Checked = True Then
            Dim myFrm As New Frm_seekpersoncode
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        If RadioButton18.Checked = True Then
            Dim myFrm As New Frm_seekzonecode
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        ' This runs whether or not a dialog opened. A blank or all-space value leaves TxtCode12
        ' unchanged; for example, "  " trims to length 0.
        If Trim(myFormParameterStrA).Length > 0 Then
            Me.TxtCode12.Text = myFormParameterStrA
        End If
    End Sub

    Private Sub BtnSeek22_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek22.Click
        ' Mirrors BtnSeek12_Click for the end code, but here only RadioButton12, RadioButton16/17
        ' and RadioButton18 open a dialog.
        If RadioButton12.Checked = True Then
            Dim myFrm As New Frm_seekarhistory
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        If RadioButton16.Checked = True Or RadioButton17.Checked = True Then
            Dim myFrm As New Frm_seekpersoncode
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        If RadioButton18.Checked = True Then
            Dim myFrm As New Frm_seekzonecode
            myFrm.Location = New System.Drawing.Point(129, 101)
            myFrm.ShowDialog(Me)
        End If
        ' Uses the same rule as the begin code: a value that isn't blank replaces TxtCode22's
        ' text.
        If Trim(myFormParameterStrA).Length > 0 Then
            Me.TxtCode22.Text = myFormParameterStrA
        End If
    End Sub

End Class
