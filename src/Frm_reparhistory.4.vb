' Shows and hides filter inputs on the form according to which option button is picked, and
' extracts a leading key from the card-status drop-down. Controls ending in 1 form one group,
' driven by RadioButton1 to 7, 16 and 17; controls ending in 2 form a second group, driven by
' RadioButton8 to 11. Each handler turns on one criterion's labels and inputs, hides the rest of
' its group and resets their text, index or value, so a control shown again starts empty or at its
' first entry. The begin-day and card-status inputs are shared by both groups: only RadioButton16
' and 17 show them, and every other handler hides them. GetCardstatus reads whatever card-status
' entry is selected when it is called.
Partial Public Class Frm_reparhistory
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
#End Region

    ''' <summary>
    ''' Code-range mode for the first group. The code range is put back on the top rows (y 30 and
    ''' 58) because the RadioButton16/17 handlers move these same controls down a row to make room
    ''' for the begin-day field. Without setting Location here, the range would stay shifted after
    ''' switching back from those modes.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBegin1.Visible = True : LbBegin1.Location = New Point(559, 32)
        ' Clearing the text on every switch means a code typed under an earlier choice is not
        ' still in the box when the box is shown again.
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : TxtCodebegin1.Location = New Point(663, 30)
        BtnSeekBegin1.Visible = True : BtnSeekBegin1.Location = New Point(813, 28)
        LbEnd1.Visible = True : LbEnd1.Location = New Point(559, 58)
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = True : TxtCodeend1.Location = New Point(663, 58)
        BtnSeekEnd1.Visible = True : BtnSeekEnd1.Location = New Point(813, 57)

        ' The first group's other criteria are hidden so only one is visible at a time. Each
        ' handler below repeats this block and differs only in which criterion it turns on.
        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False

        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False

        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        ' The income inputs are reset through Value, not Text, so they return to 0 rather than to
        ' an empty string.
        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0

        ' The begin-day and card-status inputs belong to the RadioButton16/17 modes, so this and
        ' every other non-16/17 handler hides them.
        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ' Setting index 0 needs the combo to hold at least one item; on an empty list the
        ' assignment throws ArgumentOutOfRangeException.
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Name mode shows only the start-name box. The end-name box stays hidden and both are cleared,
    ''' so this mode takes a single name, not a range.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBegin1.Visible = False
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False

        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False

        LbNamebegin1.Visible = True : LbNameend1.Visible = False : TxtNamebegin1.Visible = True : TxtNamebegin1.Text = ""
        TxtNameend1.Visible = False : TxtNameend1.Text = ""

        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Level-range mode shows both level combos and sets each to index 0, so the default range
    ''' begins and ends on the same first entry.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBegin1.Visible = False
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False

        ComboLevelbegin1.Visible = True : ComboLevelbegin1.SelectedIndex = 0 : ComboLevelend1.Visible = True : ComboLevelend1.SelectedIndex = 0
        LbLevelbegin1.Visible = True : LbLevelend1.Visible = True

        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False

        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Month mode shows a single month combo reset to its first entry. No Location is set, so the
    ''' combo keeps its designer position.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBegin1.Visible = False
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False
        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False
        LbMonth1.Visible = True : ComboMonth1.Visible = True : ComboMonth1.SelectedIndex = 0

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Marital-status mode shows one combo, reset to its first entry, in place of the other
    ''' first-group criteria.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBegin1.Visible = False
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False
        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False
        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = True : ComboArmarriestatus1.Visible = True
        ComboArmarriestatus1.SelectedIndex = 0

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Home mode follows the same single-combo pattern, with ComboArhome1 reset to index 0.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBegin1.Visible = False
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False
        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False
        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = True : ComboArhome1.Visible = True
        ComboArhome1.SelectedIndex = 0

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Income-range mode shows both income inputs and zeroes them, so a new range starts as 0 to 0.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBegin1.Visible = False
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False
        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False
        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = True : TxtIncomebegin1.Visible = True : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = True : TxtIncomeend1.Visible = True : TxtIncomeend1.Value = 0

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Code-range mode for the second group. Unlike RadioButton1 it sets no locations, because no
    ''' handler here moves the second-group controls. The level combos are reset to index 0 even
    ''' while hidden, so a later switch to level mode starts from the first item.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBegin2.Visible = True : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = True : BtnSeekbegin2.Visible = True
        LbEnd2.Visible = True : TxtCodeend2.Text = "" : TxtCodeend2.Visible = True : BtnSeekend2.Visible = True
        ComboLevelbegin2.Visible = False : ComboLevelbegin2.SelectedIndex = 0
        ComboLevelend2.Visible = False : ComboLevelend2.SelectedIndex = 0
        LbLevelbegin2.Visible = False : LbLevelend2.Visible = False
        LbNamebegin2.Visible = False : LbNameend2.Visible = False
        TxtNamebegin2.Visible = False : TxtNameend2.Visible = False
        LbMonth2.Visible = False : ComboMonth2.Visible = False
        ' Focus puts the caret in the start-code box that was just made visible; Focus only takes
        ' effect on a visible, enabled control.
        TxtCodebegin2.Focus()

        ' Choosing a second-group criterion also removes the begin-day and card-status inputs that
        ' RadioButton16/17 show.
        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Second-group name mode shows only the start-name box and its label, then gives that box the
    ''' focus. As with RadioButton2, no end name is offered.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = False : BtnSeekbegin2.Visible = False
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        ComboLevelbegin2.Visible = False : ComboLevelbegin2.SelectedIndex = 0
        ComboLevelend2.Visible = False : ComboLevelend2.SelectedIndex = 0
        LbLevelbegin2.Visible = False : LbLevelend2.Visible = False
        LbNamebegin2.Visible = True : LbNameend2.Visible = False : TxtNamebegin2.Visible = True : TxtNameend2.Visible = False
        LbMonth2.Visible = False : ComboMonth2.Visible = False

        TxtNamebegin2.Focus()

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Second-group level-range mode shows both level combos and resets them to their first
    ''' entries, giving a first-to-first range by default.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = False : BtnSeekbegin2.Visible = False
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        ComboLevelbegin2.Visible = True : ComboLevelbegin2.SelectedIndex = 0
        ComboLevelend2.Visible = True : ComboLevelend2.SelectedIndex = 0
        LbLevelbegin2.Visible = True : LbLevelend2.Visible = True
        LbNamebegin2.Visible = False : LbNameend2.Visible = False : TxtNamebegin2.Visible = False : TxtNameend2.Visible = False
        LbMonth2.Visible = False : ComboMonth2.Visible = False
        TxtCodebegin2.Focus()

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Second-group month mode shows one month combo at index 0 and hides the code, name and level
    ''' inputs of this group.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = False : BtnSeekbegin2.Visible = False
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        ComboLevelbegin2.Visible = False : ComboLevelend2.Visible = False
        LbLevelbegin2.Visible = False : LbLevelend2.Visible = False
        LbNamebegin2.Visible = False : LbNameend2.Visible = False : TxtNamebegin2.Visible = False : TxtNameend2.Visible = False
        LbMonth2.Visible = True : ComboMonth2.Visible = True : ComboMonth2.SelectedIndex = 0
        TxtCodebegin2.Focus()

        LbBeginday.Visible = False : TxtBeginday.Visible = False
        LbStatuscard.Visible = False : ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Close raises the form's closing events; the exit menu item does nothing else.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Begin-day plus card-status mode. Because this handles CheckedChanged rather than Click, it
    ''' runs both when the button becomes checked and when it becomes unchecked. It moves the
    ''' code-range controls down one row, from y 30/58 to y 56/82, so the begin-day field can take
    ''' the top row.
    ''' </summary>
    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged
        ' Label and box y values differ by a few pixels (58 against 56, 83 against 82), matching
        ' the offsets RadioButton1 uses on the rows above.
        LbBegin1.Visible = True : LbBegin1.Location = New Point(559, 58)
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : TxtCodebegin1.Location = New Point(663, 56)
        BtnSeekBegin1.Visible = True : BtnSeekBegin1.Location = New Point(813, 56)
        LbEnd1.Visible = True : LbEnd1.Location = New Point(559, 83)
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = True : TxtCodeend1.Location = New Point(663, 82)
        BtnSeekEnd1.Visible = True : BtnSeekEnd1.Location = New Point(813, 80)

        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False

        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False

        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0


        ' Begin-day takes y 32, the row RadioButton1 gives to the start-code box, which is why the
        ' code range has to move down.
        LbBeginday.Visible = True : LbBeginday.Location = New Point(559, 32) : TxtBeginday.Visible = True : TxtBeginday.Location = New Point(663, 32)
        ' Card status is shown at its first entry; GetCardstatus later parses whichever entry is
        ' selected at that time.
        LbStatuscard.Visible = True : ComboCardstatus.Visible = True : ComboCardstatus.SelectedIndex = 0
        ' The progress bar is shown here, and none of the other handlers in this file hide it
        ' again.
        ProgressBar.Visible = True
    End Sub

    ''' <summary>
    ''' Returns the text before the first '=' in the card-status text, minus the one character just
    ''' before that '='. Mid is 1-based: for "AB = xyz" the '=' is at position 4, so the result is
    ''' Mid(text, 1, 2) = "AB". With no '=' in the scanned range, the empty string set below is
    ''' returned.
    ''' </summary>
    Function GetCardstatus() As String
        Dim cont As Integer = 0
        GetCardstatus = ""
        ' The scan runs from the second-to-last character down to the first, so the last character
        ' is never checked. Each match overwrites the result, so the lowest-positioned '=' wins.
        ' For empty text the range runs from -1 to 1 with step -1, so the loop body never
        ' executes.
        For cont = ComboCardstatus.Text.Length - 1 To 1 Step -1
            If Mid(ComboCardstatus.Text, cont, 1) = "=" Then
                ' Length cont - 2 drops the '=' and the one character in front of it; a '=' at
                ' position 2 gives length 0 and so an empty result.
                GetCardstatus = Mid(ComboCardstatus.Text, 1, cont - 2)
            End If
        Next
    End Function

    ''' <summary>
    ''' This handler's body is the same as RadioButton16's, so both options produce the same
    ''' begin-day, card-status and shifted code-range layout, and the two differ only in the button
    ''' they handle. Like RadioButton16, it handles CheckedChanged, so it also runs when the button
    ''' becomes unchecked.
    ''' </summary>
    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.CheckedChanged
        LbBegin1.Visible = True : LbBegin1.Location = New Point(559, 58)
        TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : TxtCodebegin1.Location = New Point(663, 56)
        BtnSeekBegin1.Visible = True : BtnSeekBegin1.Location = New Point(813, 56)
        LbEnd1.Visible = True : LbEnd1.Location = New Point(559, 83)
        TxtCodeend1.Text = "" : TxtCodeend1.Visible = True : TxtCodeend1.Location = New Point(663, 82)
        BtnSeekEnd1.Visible = True : BtnSeekEnd1.Location = New Point(813, 80)

        ComboLevelbegin1.Visible = False : ComboLevelend1.Visible = False
        LbLevelbegin1.Visible = False : LbLevelend1.Visible = False

        LbNamebegin1.Visible = False : LbNameend1.Visible = False
        TxtNamebegin1.Visible = False : TxtNameend1.Visible = False

        LbMonth1.Visible = False : ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False : ComboArmarriestatus1.Visible = False

        LbArhome1.Visible = False : ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False : TxtIncomebegin1.Visible = False : TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False : TxtIncomeend1.Visible = False : TxtIncomeend1.Value = 0


        ' The begin-day field is placed on the top row vacated by the code range, the same
        ' position the RadioButton16 handler uses.
        LbBeginday.Visible = True : LbBeginday.Location = New Point(559, 32) : TxtBeginday.Visible = True : TxtBeginday.Location = New Point(663, 32)
        LbStatuscard.Visible = True : ComboCardstatus.Visible = True : ComboCardstatus.SelectedIndex = 0
        ProgressBar.Visible = True

    End Sub
End Class
