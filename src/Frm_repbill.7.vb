' Click handlers that switch the report form's filter panels between selection modes by showing,
' hiding, clearing and moving labels, inputs and seek buttons. RadioButton17 to RadioButton21
' drive the controls ending in "2", RadioButton22 to RadioButton25 drive those ending in "3", and
' RadioButton26 drives the unsuffixed set. Each handler sets every control of its group, not just
' the ones that change, so the layout after a click does not depend on the mode chosen before. The
' card type combo is moved to the first free row below whatever else is shown. Labels sit about
' three pixels below their inputs, and seek buttons about two pixels above them.
Partial Public Class Frm_repbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date range plus a single code box and its seek button, with LbPerson2 labelling that box on
    ''' the third row. The code labels and the end code box stay hidden, and the card type row drops
    ''' to y=109 below it.
    ''' </summary>
    Private Sub RadioButton17__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton17.Click
        LbDaybegin2.Visible = True
        LbDayend2.Visible = True
        TxtDaybegin2.Visible = True
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = True
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = False
        LbCodeend2.Visible = False
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        ' The code box is moved onto the third row (y=83) here but to y=31 in RadioButton19, so
        ' each mode that shows it must place it itself.
        TxtCodebegin2.Location = New System.Drawing.Point(663, 83)
        BtnSeekbegin2.Visible = True
        BtnSeekbegin2.Location = New System.Drawing.Point(849, 81)
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
        ' Setting SelectedIndex to 0 needs at least one item in the combo, otherwise WinForms
        ' throws. Resetting hidden combos keeps a choice made in another mode from carrying over.
        ComboPaytype2.SelectedIndex = 0
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = True
        LbPerson2.Location = New System.Drawing.Point(559, 86)
        ' TxtCodebegin2 was made visible above, so the caret can land there for immediate typing.
        TxtCodebegin2.Focus()
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New System.Drawing.Point(559, 113)
        ComboCardtype2.Location = New System.Drawing.Point(663, 109)
    End Sub

    ''' <summary>
    ''' Same layout as RadioButton17, except that LbContract2 labels the code box instead of
    ''' LbPerson2. It is also the only handler here that changes the card type selection.
    ''' </summary>
    Private Sub RadioButton18__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton18.Click
        LbDaybegin2.Visible = True
        LbDayend2.Visible = True
        TxtDaybegin2.Visible = True
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = True
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = False
        LbCodeend2.Visible = False
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        TxtCodebegin2.Location = New System.Drawing.Point(663, 83)
        BtnSeekbegin2.Visible = True
        BtnSeekbegin2.Location = New System.Drawing.Point(849, 81)
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
        ComboPaytype2.SelectedIndex = 0
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = True
        LbContract2.Location = New System.Drawing.Point(559, 86)
        LbPerson2.Visible = False
        TxtCodebegin2.Focus()
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New System.Drawing.Point(559, 113)
        ComboCardtype2.Location = New System.Drawing.Point(663, 109)
        ' Picks the second card type entry, so the combo must hold at least two items. The other
        ' "2" handlers leave the card type as it was.
        ComboCardtype2.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Code range mode with no dates. Both code boxes and both seek buttons fill the first two rows
    ''' (y=31 and y=57), so card type moves up to the third row at y=83.
    ''' </summary>
    Private Sub RadioButton19__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton19.Click
        LbDaybegin2.Visible = False
        LbDayend2.Visible = False
        TxtDaybegin2.Visible = False
        ' The hidden date pickers are still set to today, so switching back to a date mode starts
        ' from a known value.
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = False
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = True
        LbCodebegin2.Location = New System.Drawing.Point(559, 34)
        LbCodeend2.Visible = True
        LbCodeend2.Location = New System.Drawing.Point(559, 60)
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = True
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        TxtCodebegin2.Location = New System.Drawing.Point(663, 31)
        ' BtnSeekend2 is shown below without a location set, so it stays at its designer position
        ' beside this y=57 row.
        TxtCodeend2.Location = New System.Drawing.Point(663, 57)
        BtnSeekbegin2.Visible = True
        BtnSeekbegin2.Location = New System.Drawing.Point(849, 29)
        BtnSeekend2.Visible = True
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
        ComboPaytype2.SelectedIndex = 0
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = False
        TxtCodebegin2.Focus()
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New System.Drawing.Point(559, 86)
        ComboCardtype2.Location = New System.Drawing.Point(663, 83)
    End Sub

    ''' <summary>
    ''' Date range plus a pay type filter on the third row. Code entry and both seek buttons are
    ''' hidden, so card type goes to the fourth row at y=109.
    ''' </summary>
    Private Sub RadioButton20__Click(sender As System.Object, e As System.EventArgs) Handles RadioButton20.Click
        LbDaybegin2.Visible = True
        LbDayend2.Visible = True
        TxtDaybegin2.Visible = True
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = True
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = False
        LbCodeend2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        ' The hidden code boxes are emptied anyway, so a code typed under RadioButton17 to
        ' RadioButton19 does not survive into this mode.
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = True
        LbPaytype2.Location = New System.Drawing.Point(559, 86)
        ComboPaytype2.Visible = True
        ' The pay type combo starts at its first entry each time this mode is chosen.
        ComboPaytype2.SelectedIndex = 0
        ComboPaytype2.Location = New System.Drawing.Point(663, 83)
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = False
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New System.Drawing.Point(559, 113)
        ComboCardtype2.Location = New System.Drawing.Point(663, 109)
    End Sub

    ''' <summary>
    ''' Date range and card type only. Nothing else occupies the third row, so card type moves up to
    ''' y=83.
    ''' </summary>
    Private Sub RadioButton21_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton21.Click
        LbDaybegin2.Visible = True
        LbDayend2.Visible = True
        TxtDaybegin2.Visible = True
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = True
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = False
        LbCodeend2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
        ComboPaytype2.SelectedIndex = 0
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = False
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New System.Drawing.Point(559, 86)
        ComboCardtype2.Location = New System.Drawing.Point(663, 83)
    End Sub

    ''' <summary>
    ''' Year mode for the "3" group, with every extra filter hidden. Card type therefore sits
    ''' directly under the year on the second row (y=57).
    ''' </summary>
    Private Sub RadioButton22_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton22.Click
        LbYear.Visible = True
        TxtYear.Visible = True
        ' Year returns an Integer that Visual Basic converts to text for the Text property. That
        ' implicit conversion only compiles with Option Strict Off.
        TxtYear.Text = Year(Date.Now)
        LbPaytype3.Visible = False
        ComboPaytype3.Visible = False
        ComboPaytype3.SelectedIndex = 0
        LbTaxtype3.Visible = False
        ComboTaxtype3.Visible = False
        ComboTaxtype3.SelectedIndex = 0
        LbPayby3.Visible = False
        ComboPayby3.Visible = False
        ComboPayby3.SelectedIndex = 0
        ' Focus goes to the year box so the prefilled year can be edited at once.
        TxtYear.Focus()
        ComboCardtype3.Visible = True
        LbCardtype3.Location = New System.Drawing.Point(559, 60)
        ComboCardtype3.Location = New System.Drawing.Point(663, 57)
    End Sub

    ''' <summary>
    ''' Year plus tax type. The tax combo keeps its designer position, so card type is pushed to the
    ''' third row (y=84).
    ''' </summary>
    Private Sub RadioButton23_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton23.Click
        LbYear.Visible = True
        TxtYear.Visible = True
        TxtYear.Text = Year(Date.Now)
        LbPaytype3.Visible = False
        ComboPaytype3.Visible = False
        ComboPaytype3.SelectedIndex = 0
        LbTaxtype3.Visible = True
        ComboTaxtype3.Visible = True
        ' The tax type selection resets to its first entry on every click, even when this mode is
        ' already active.
        ComboTaxtype3.SelectedIndex = 0
        LbPayby3.Visible = False
        ComboPayby3.Visible = False
        ComboPayby3.SelectedIndex = 0
        TxtYear.Focus()
        ComboCardtype3.Visible = True
        LbCardtype3.Location = New System.Drawing.Point(559, 87)
        ComboCardtype3.Location = New System.Drawing.Point(663, 84)
    End Sub

    ''' <summary>
    ''' Year plus pay type, using the same third-row card type position as RadioButton23.
    ''' </summary>
    Private Sub RadioButton24_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton24.Click
        LbYear.Visible = True
        TxtYear.Visible = True
        TxtYear.Text = Year(Date.Now)
        LbPaytype3.Visible = True
        ComboPaytype3.Visible = True
        ' The pay type combo is reset to its first entry even though it is the filter this mode
        ' offers.
        ComboPaytype3.SelectedIndex = 0
        LbTaxtype3.Visible = False
        ComboTaxtype3.Visible = False
        ComboTaxtype3.SelectedIndex = 0
        LbPayby3.Visible = False
        ComboPayby3.Visible = False
        ComboPayby3.SelectedIndex = 0
        TxtYear.Focus()
        ComboCardtype3.Visible = True
        LbCardtype3.Location = New System.Drawing.Point(559, 87)
        ComboCardtype3.Location = New System.Drawing.Point(663, 84)
    End Sub

    ''' <summary>
    ''' Year plus the ComboPayby3 filter, using the same third-row card type position as
    ''' RadioButton23 and RadioButton24.
    ''' </summary>
    Private Sub RadioButton25_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton25.Click
        LbYear.Visible = True
        TxtYear.Visible = True
        TxtYear.Text = Year(Date.Now)
        LbPaytype3.Visible = False
        ComboPaytype3.Visible = False
        ComboPaytype3.SelectedIndex = 0
        LbTaxtype3.Visible = False
        ComboTaxtype3.Visible = False
        ComboTaxtype3.SelectedIndex = 0
        LbPayby3.Visible = True
        ComboPayby3.Visible = True
        ' Like the other filters in this group, ComboPayby3 resets to its first entry on each
        ' click.
        ComboPayby3.SelectedIndex = 0
        TxtYear.Focus()
        ComboCardtype3.Visible = True
        LbCardtype3.Location = New System.Drawing.Point(559, 87)
        ComboCardtype3.Location = New System.Drawing.Point(663, 84)
    End Sub

    ''' <summary>
    ''' Date range only, for the unsuffixed control set. Unlike every other handler here, it also
    ''' hides the card type filter and clears the progress bar.
    ''' </summary>
    Private Sub RadioButton26_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton26.Click
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        BtnSeekbegin.Visible = False
        BtnSeekend.Visible = False
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ' This group has one more combo (ComboPayby) to reset than the "2" group, and each reset
        ' again needs at least one item.
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
        ' Card type is hidden but still moved to the third row, so whatever shows it again finds
        ' it at y=85 and y=83.
        LbCardtype.Location = New System.Drawing.Point(559, 85)
        ComboCardtype.Location = New System.Drawing.Point(663, 83)
        ' Returns the progress bar to its start, so progress from an earlier run is not shown
        ' against the new selection.
        ProgressBar.Value = 0
    End Sub

End Class
