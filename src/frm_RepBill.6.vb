' Switches the report's filter panel between criteria layouts when one of sixteen radio buttons is
' clicked. RadioButton1 to RadioButton12 drive one set of controls, and RadioButton13 to
' RadioButton16 drive a parallel set whose names end in 2. The first twelve handlers each assign
' Visible to the same full group of controls rather than toggling from the previous mode, so the
' last click alone decides which inputs are shown. Every handler also resets what it touches: both
' date pickers go to Date.Now, both code boxes are emptied, and the filter combos go back to index
' 0. The layout is row based. Either the date range or the code range (y 31 and 57) fills the
' upper area. At most one extra filter (tax type, ar type, pay type, pay by, or a single code box
' labelled by LbPerson or LbContract) takes the row at y 83–86. The card type pair sits in that
' row when it is free, or is pushed down to y 109–113 when it is taken.
Partial Class Frm_repbill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Date-range mode with no extra filter. RadioButton9 and RadioButton10 run exactly the same
    ''' statements, so the three stay in step only if they are edited together.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        Txtdaybegin.Visible = True
        ' Both pickers restart at today's date on each click. A range the user typed is lost on a
        ' mode switch, and also when this button is clicked again, because Click is raised even on
        ' an already checked radio button.
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        ' The code boxes are emptied even though they are hidden, so a code typed in an earlier
        ' mode is not still present when a code mode is chosen later.
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        BtnSeekbegin.Visible = False
        BtnSeekend.Visible = False
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ' Hidden combos are put back on their first entry rather than keeping the user's choice.
        ' Index 0 assumes each combo's list already holds at least one item when the button is
        ' clicked.
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        ' With no extra filter shown, the card type pair takes the third row itself (label at y
        ' 85, combo at y 83). Modes that put a filter in that row move the pair down to y 113 and
        ' 109 instead.
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 85)
        ComboCardtype.Location = New Point(663, 83)

    End Sub

    ''' <summary>
    ''' Code-range mode. The date pickers are hidden, and the begin and end code boxes with their
    ''' seek buttons take the rows at y 31 and 57. RadioButton7 repeats these statements exactly.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbDaybegin.Visible = False
        LbDayend.Visible = False
        Txtdaybegin.Visible = False
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = True
        ' The code label, box and seek button are positioned explicitly here. The single-code
        ' modes (RadioButton5, 6 and 12) move TxtCodebegin to y 83 and BtnSeekbegin to y 81, and
        ' without these lines the range layout would inherit that lower position.
        LbCodebegin.Location = New Point(559, 34)
        LbCodeend.Visible = True
        LbCodeend.Location = New Point(559, 60)
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = True
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        TxtCodebegin.Location = New Point(663, 31)
        TxtCodeend.Location = New Point(663, 57)
        BtnSeekbegin.Visible = True
        BtnSeekbegin.Location = New Point(849, 29)
        ' BtnSeekend is only shown, not moved, because none of these handlers relocates it.
        BtnSeekend.Visible = True
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        ' Focus is requested only after TxtCodebegin has been made visible, since a hidden control
        ' cannot take focus. The user can then type the first code without another click.
        TxtCodebegin.Focus()
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        ' The card type pair stays in the third row because the code range uses only the two rows
        ' above it.
        LbCardtype.Location = New Point(559, 85)
        ComboCardtype.Location = New Point(663, 83)
    End Sub

    ''' <summary>
    ''' Date range plus a tax type filter. The tax type pair takes the third row, so the card type
    ''' pair is shifted down to y 113 and 109 to make room.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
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
        LbTaxtype.Visible = True
        ' Labels sit a few pixels below their inputs in each row (86 against 83 here, 113 against
        ' 109 for card type). New rows should keep the same offsets to line up.
        LbTaxtype.Location = New Point(559, 86)
        ComboTaxtype.Visible = True
        ' Resetting to index 0 on each click means a tax type chosen before a mode switch or a
        ' re-click is not kept.
        ComboTaxtype.SelectedIndex = 0
        ComboTaxtype.Location = New Point(663, 83)
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' Same layout as RadioButton3, but with the ar type combo in the third row instead of tax
    ''' type.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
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
        ComboPayby.SelectedIndex = 0
        ' Only the ar type pair is made visible among the extra filters, so the third row holds
        ' exactly one input.
        LbArtype.Visible = True
        LbArtype.Location = New Point(559, 86)
        ComboArtype.Visible = True
        ComboArtype.SelectedIndex = 0
        ComboArtype.Location = New Point(663, 83)
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' Date range plus a single code. Only TxtCodebegin is shown, moved down to (663, 83) with
    ''' BtnSeekbegin beside it at (849, 81), and LbPerson serves as its label in place of
    ''' LbCodebegin. RadioButton12 repeats these statements.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        TxtCodebegin.Visible = True
        ' TxtCodeend and BtnSeekend stay hidden, so this mode accepts one code value rather than a
        ' range.
        TxtCodeend.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        TxtCodebegin.Location = New Point(663, 83)
        BtnSeekbegin.Visible = True
        BtnSeekbegin.Location = New Point(849, 81)
        BtnSeekend.Visible = False
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = True
        LbPerson.Location = New Point(559, 86)
        ' Focus moves to the single code box, which has just been made visible above, so the user
        ' can type or seek the code straight away.
        TxtCodebegin.Focus()
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' Same single-code layout as RadioButton5, but labelled by LbContract instead of LbPerson.
    ''' This is the only handler that also changes the card type selection.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        TxtCodebegin.Location = New Point(663, 83)
        BtnSeekbegin.Visible = True
        BtnSeekbegin.Location = New Point(849, 81)
        BtnSeekend.Visible = False
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = True
        LbContract.Location = New Point(559, 86)
        LbPerson.Visible = False
        TxtCodebegin.Focus()
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
        ' Selects the second card type entry, which needs at least two items in ComboCardtype. The
        ' other handlers leave the card type as it was, so this choice stays in effect after
        ' switching to another mode.
        ComboCardtype.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Identical to RadioButton2: code range with both seek buttons, dates hidden, card type in the
    ''' third row.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbDaybegin.Visible = False
        LbDayend.Visible = False
        Txtdaybegin.Visible = False
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = True
        LbCodebegin.Location = New Point(559, 34)
        LbCodeend.Visible = True
        LbCodeend.Location = New Point(559, 60)
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = True
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        TxtCodebegin.Location = New Point(663, 31)
        TxtCodeend.Location = New Point(663, 57)
        BtnSeekbegin.Visible = True
        BtnSeekbegin.Location = New Point(849, 29)
        BtnSeekend.Visible = True
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        TxtCodebegin.Focus()
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 85)
        ComboCardtype.Location = New Point(663, 83)
    End Sub

    ''' <summary>
    ''' Date range plus the pay type combo in the third row, with the card type pair moved down to
    ''' the fourth row.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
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
        LbPaytype.Visible = True
        LbPaytype.Location = New Point(559, 86)
        ComboPaytype.Visible = True
        ComboPaytype.SelectedIndex = 0
        ComboPaytype.Location = New Point(663, 83)
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' Same statements as RadioButton1: date range with nothing extra, so the card type pair uses
    ''' the third row.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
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
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 85)
        ComboCardtype.Location = New Point(663, 83)
    End Sub

    ''' <summary>
    ''' Same statements as RadioButton1 and RadioButton9.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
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
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 85)
        ComboCardtype.Location = New Point(663, 83)
    End Sub

    ''' <summary>
    ''' Date range plus the pay by combo. The second control set has no pay by pair, so this layout
    ''' exists only in the first set.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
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
        LbPayby.Visible = True
        LbPayby.Location = New Point(559, 86)
        ComboPayby.Visible = True
        ComboPayby.SelectedIndex = 0
        ComboPayby.Location = New Point(663, 83)
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' Identical to RadioButton5: one code box labelled by LbPerson in the third row, with its seek
    ''' button beside it.
    ''' </summary>
    Private Sub RadioButton12__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        TxtCodebegin.Visible = True
        TxtCodeend.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        TxtCodebegin.Location = New Point(663, 83)
        BtnSeekbegin.Visible = True
        BtnSeekbegin.Location = New Point(849, 81)
        BtnSeekend.Visible = False
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = True
        LbPerson.Location = New Point(559, 86)
        TxtCodebegin.Focus()
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        LbCardtype.Location = New Point(559, 113)
        ComboCardtype.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' First handler of the second control set. RadioButton13 to RadioButton16 use the same
    ''' coordinates as the first set but touch only controls ending in 2, so the two sets never
    ''' affect each other.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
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
        ' The second set has no pay by combo, so only pay type, tax type and ar type are reset
        ' here.
        ComboPaytype2.SelectedIndex = 0
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = False
        ' No extra filter uses the third row in this mode, so the card type pair is placed there.
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New Point(559, 86)
        ComboCardtype2.Location = New Point(663, 83)
    End Sub

    ''' <summary>
    ''' Code-range mode for the second set, matching RadioButton2 coordinate for coordinate.
    ''' </summary>
    Private Sub RadioButton14__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LbDaybegin2.Visible = False
        LbDayend2.Visible = False
        TxtDaybegin2.Visible = False
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = False
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = True
        LbCodebegin2.Location = New Point(559, 34)
        LbCodeend2.Visible = True
        LbCodeend2.Location = New Point(559, 60)
        TxtCodebegin2.Visible = True
        TxtCodeend2.Visible = True
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        TxtCodebegin2.Location = New Point(663, 31)
        TxtCodeend2.Location = New Point(663, 57)
        BtnSeekbegin2.Visible = True
        BtnSeekbegin2.Location = New Point(849, 29)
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
        ' As in the first set, focus is requested after TxtCodebegin2 has been made visible, since
        ' a hidden control cannot take focus.
        TxtCodebegin2.Focus()
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New Point(559, 86)
        ComboCardtype2.Location = New Point(663, 83)
    End Sub

    ''' <summary>
    ''' Date range plus the second tax type combo in the third row, with the card type pair pushed
    ''' down to y 113 and 109.
    ''' </summary>
    Private Sub RadioButton15__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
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
        LbTaxtype2.Visible = True
        LbTaxtype2.Location = New Point(559, 86)
        ComboTaxtype2.Visible = True
        ' Reset on each click, like the first set's tax type, so the earlier selection is not
        ' kept.
        ComboTaxtype2.SelectedIndex = 0
        ComboTaxtype2.Location = New Point(663, 83)
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = False
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New Point(559, 113)
        ComboCardtype2.Location = New Point(663, 109)
    End Sub

    ''' <summary>
    ''' Date range plus the second ar type combo in the third row, laid out like RadioButton4.
    ''' </summary>
    Private Sub RadioButton16__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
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
        LbArtype2.Visible = True
        LbArtype2.Location = New Point(559, 86)
        ComboArtype2.Visible = True
        ComboArtype2.SelectedIndex = 0
        ComboArtype2.Location = New Point(663, 83)
        LbContract2.Visible = False
        LbPerson2.Visible = False
        ' The card type pair moves to the fourth row because the ar type pair now holds the third.
        ComboCardtype2.Visible = True
        LbCardtype2.Location = New Point(559, 113)
        ComboCardtype2.Location = New Point(663, 109)
    End Sub

End Class
