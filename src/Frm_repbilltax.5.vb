' Shows or hides the report's filter inputs when the user clicks one of twelve radio buttons.
' RadioButton1 to RadioButton8 drive one set of controls, and RadioButton9 to RadioButton12 drive
' a parallel set whose names end in 2; no handler touches the other set. Each handler sets every
' listed control's visibility outright, so the layout depends only on the last button clicked. The
' card type label and combo move up or down one row depending on whether an extra input is shown
' above them. Handlers are bound to Click, so setting Checked in code does not run them.
Partial Public Class Frm_repbilltax
    Inherits System.Windows.Forms.Form

    ' Visible NonCard-Label And NonCard-Control
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Both date boxes stay visible under every option, so a date range is always available
        ' alongside whichever extra filter is chosen.
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        ' The code box is emptied before it is hidden, so a code typed under the document option
        ' does not linger unseen once another option is picked.
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False

        ' With no second-row input shown, the card type pair takes the upper row: label at y 84
        ' and combo at y 81, the label sitting 3 pixels lower to line up with the combo's text.
        LbCardtype.Location = New System.Drawing.Point(559, 84)
        ComboCardtype.Location = New System.Drawing.Point(663, 81)
    End Sub

    ' Visible NonCard-Label And NonCard-Control
    Private Sub RadioButton2__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        LbPaytype.Visible = False
        ' Only the tax type input is added here, which occupies the row the card type pair would
        ' otherwise use.
        LbTaxtype.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = True

        ' Shifted down 27 pixels from the default (84 to 111 for the label, 81 to 108 for the
        ' combo) to clear the tax type row.
        LbCardtype.Location = New System.Drawing.Point(559, 111)
        ComboCardtype.Location = New System.Drawing.Point(663, 108)
    End Sub

    ' Visible NonCard-Label And NonCard-Control
    Private Sub RadioButton3__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        ' The document option is the only one in this set that shows the code box and its seek
        ' button.
        LbDoc.Visible = True
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        ' The box is still emptied even though it stays visible, so each click on this option
        ' starts with a blank code.
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek1.Visible = True

        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False

        ' The code box now holds the upper row, so the card type pair takes the same lower
        ' position used for tax type.
        LbCardtype.Location = New System.Drawing.Point(559, 111)
        ComboCardtype.Location = New System.Drawing.Point(663, 108)
    End Sub

    ' Visible NonCard-Label And NonCard-Control
    Private Sub RadioButton4__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        ' Pay type uses the same extra row as tax type and document code, and only one of the
        ' three is ever shown at once.
        LbPaytype.Visible = True
        LbTaxtype.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = True
        ComboTaxtype.Visible = False

        ' Same lower position as for the other one-row options, keeping the pair clear of the pay
        ' type combo.
        LbCardtype.Location = New System.Drawing.Point(559, 111)
        ComboCardtype.Location = New System.Drawing.Point(663, 108)
    End Sub
    ' Visible NonCard-Label And NonCard-Control
    Private Sub RadioButton5__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False

        ' No extra input here, so the pair returns to the upper row exactly as under RadioButton1.
        LbCardtype.Location = New System.Drawing.Point(559, 84)
        ComboCardtype.Location = New System.Drawing.Point(663, 81)
    End Sub
    ''' <summary>
    ''' Same layout as RadioButton1 and RadioButton5: dates plus card type only.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False

        LbCardtype.Location = New System.Drawing.Point(559, 84)
        ComboCardtype.Location = New System.Drawing.Point(663, 81)
    End Sub
    ''' <summary>
    ''' Same layout as RadioButton1, RadioButton5 and RadioButton6.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False

        LbCardtype.Location = New System.Drawing.Point(559, 84)
        ComboCardtype.Location = New System.Drawing.Point(663, 81)
    End Sub
    ''' <summary>
    ''' Last handler for the first set; same layout as RadioButton1.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbDoc.Visible = False
        LbPaytype.Visible = False
        LbTaxtype.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek1.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboPaytype.Visible = False
        ComboTaxtype.Visible = False

        LbCardtype.Location = New System.Drawing.Point(559, 84)
        ComboCardtype.Location = New System.Drawing.Point(663, 81)
    End Sub
    ''' <summary>
    ''' Start of the second set, which mirrors RadioButton1 but on the controls suffixed 2.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbDoc2.Visible = False
        Lbpaytype2.Visible = False
        LbTaxtype2.Visible = False
        TxtCode12.Text = ""
        TxtCode12.Visible = False
        BtnSeek12.Visible = False
        Txtdaybegin2.Visible = True
        Txtdayend2.Visible = True
        ComboPaytype2.Visible = False
        ComboTaxtype2.Visible = False

        ' The second set reuses the first set's coordinates, so both card type pairs line up at x
        ' 559 and x 663.
        LbCardtype2.Location = New System.Drawing.Point(559, 84)
        ComboCardtype2.Location = New System.Drawing.Point(663, 81)
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton2: the tax type input is shown and the card type pair moves down one row.
    ''' </summary>
    Private Sub RadioButton10__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbDoc2.Visible = False
        Lbpaytype2.Visible = False
        LbTaxtype2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = False
        BtnSeek12.Visible = False
        Txtdaybegin2.Visible = True
        Txtdayend2.Visible = True
        ComboPaytype2.Visible = False
        ComboTaxtype2.Visible = True

        ' Same 27-pixel drop as in the first set, 84 to 111 and 81 to 108.
        LbCardtype2.Location = New System.Drawing.Point(559, 111)
        ComboCardtype2.Location = New System.Drawing.Point(663, 108)
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton3: the code box and seek button are shown, with the box emptied on each
    ''' click.
    ''' </summary>
    Private Sub RadioButton11__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbDoc2.Visible = True
        Lbpaytype2.Visible = False
        LbTaxtype2.Visible = False
        TxtCode12.Text = ""
        TxtCode12.Visible = True
        BtnSeek12.Visible = True
        Txtdaybegin2.Visible = True
        Txtdayend2.Visible = True
        ComboPaytype2.Visible = False
        ComboTaxtype2.Visible = False

        LbCardtype2.Location = New System.Drawing.Point(559, 111)
        ComboCardtype2.Location = New System.Drawing.Point(663, 108)
    End Sub

    ''' <summary>
    ''' Mirrors the plain date-only layout; this set has no counterpart to the pay type option.
    ''' </summary>
    Private Sub RadioButton12__Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbDoc2.Visible = False
        Lbpaytype2.Visible = False
        LbTaxtype2.Visible = False
        TxtCode12.Text = ""
        TxtCode12.Visible = False
        BtnSeek12.Visible = False
        Txtdaybegin2.Visible = True
        Txtdayend2.Visible = True
        ComboPaytype2.Visible = False
        ComboTaxtype2.Visible = False

        ' Returns the second set's card type pair to the upper row.
        LbCardtype2.Location = New System.Drawing.Point(559, 84)
        ComboCardtype2.Location = New System.Drawing.Point(663, 81)
    End Sub

End Class
