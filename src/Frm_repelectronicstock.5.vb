' Reconfigures a report form's filter area each time the user clicks one of its choice radio
' buttons. RadioButton1 to RadioButton7 and RadioButton27 drive the first set of filter controls
' (names ending in 1, plus the card type picker). RadioButton8 to RadioButton14 drive a matching
' second set (names ending in 2). Each handler shows, hides, clears and moves labels, code text
' boxes, seek buttons and combo boxes so that only the inputs a choice needs remain. Labels move
' between two rows at x 559 (y 31 and y 58), so whichever labels a choice shows fill the same two
' slots. RadioButton15, 16, 28 and 29 toggle the year and card status inputs, and the stock combo
' handler resets the card type picker.
Partial Public Class Frm_repelectronicstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the begin code box with its seek button, the stock picker and the product type label,
    ''' and keeps the end code inputs hidden. The handler reacts to Click rather than
    ''' CheckedChanged, so clicking an already selected button still clears both code boxes and
    ''' resets the combos.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Both code boxes are emptied on every choice, so a value typed under an earlier choice
        ' never carries into the new filter.
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : BtnSeekBegin.Visible = True
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = False : BtnSeekEnd.Visible = False
        ' The stock label sits on the lower row at y 58 and its combo at y 55, three pixels
        ' higher, which lines up the label text with the combo text. Setting SelectedIndex to 0
        ' needs at least one item in the combo, or ComboBox throws ArgumentOutOfRangeException.
        LbStock1.Visible = True : LbStock1.Location = New Point(559, 58) : ComboStock1.Visible = True : ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55) : LbPdtype1.Visible = True : LbPdtype1.Location = New Point(559, 31)
        LbPdbrand1.Visible = False : LbPdclass1.Visible = False
        LbPlace1.Visible = False
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        ' The card type picker belongs only to the RadioButton27 choice, so every other choice in
        ' this group hides it and resets it to its first item.
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Same layout as RadioButton1, except the upper-row label is the brand label instead of the
    ''' product type label.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : BtnSeekBegin.Visible = True
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = False : BtnSeekEnd.Visible = False
        LbStock1.Visible = True : LbStock1.Location = New Point(559, 58) : ComboStock1.Visible = True : ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55) : LbPdtype1.Visible = False
        LbPdbrand1.Visible = True : LbPdbrand1.Location = New Point(559, 31)
        LbPdclass1.Visible = False
        LbPlace1.Visible = False
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Like RadioButton2 but with the class label. Here the code box is shown without its seek
    ''' button, so the code has to be typed in.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : BtnSeekBegin.Visible = False
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = False : BtnSeekEnd.Visible = False
        LbStock1.Visible = True : LbStock1.Location = New Point(559, 58) : ComboStock1.Visible = True : ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55) : LbPdtype1.Visible = False
        LbPdbrand1.Visible = False : LbPdclass1.Visible = True : LbPdclass1.Location = New Point(559, 31)
        LbPlace1.Visible = False
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Range choice: both code boxes and both seek buttons appear and the stock picker is hidden.
    ''' The product type label drops to the lower row (y 58) so the place label can take the upper
    ''' row.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : BtnSeekBegin.Visible = True
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = True : BtnSeekEnd.Visible = True
        LbStock1.Visible = False : ComboStock1.Visible = False : ComboStock1.SelectedIndex = 0
        LbPdtype1.Visible = True : LbPdtype1.Location = New Point(559, 58)
        LbPdbrand1.Visible = False : LbPdclass1.Visible = False
        LbPlace1.Visible = True : LbPlace1.Location = New Point(559, 31)
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub

    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        ' The only choice in this group that shows the begin and end labels, giving a plain
        ' from/to code range with no extra picker.
        LbBegin1.Visible = True : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : BtnSeekBegin.Visible = True
        LbEnd1.Visible = True : TxtCodeend1.Text = "" : TxtCodeend1.Visible = True : BtnSeekEnd.Visible = True
        LbStock1.Visible = False : ComboStock1.Visible = False : ComboStock1.SelectedIndex = 0
        LbPdtype1.Visible = False
        LbPdbrand1.Visible = False : LbPdclass1.Visible = False
        LbPlace1.Visible = False
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Hides every filter input in this group. A hidden control cannot take focus, so the Focus
    ''' call below leaves focus where it is.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False : BtnSeekBegin.Visible = False
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = False : BtnSeekEnd.Visible = False
        LbStock1.Visible = False : ComboStock1.Visible = False : ComboStock1.SelectedIndex = 0
        LbPdtype1.Visible = False
        LbPdbrand1.Visible = False : LbPdclass1.Visible = False
        LbPlace1.Visible = False
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Only the end code box is shown, paired with a status combo on the upper row. The status
    ''' combo at (663, 28) sits three pixels above its label at y 31, the same offset the stock
    ''' combo uses.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = False : BtnSeekBegin.Visible = False
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = True : BtnSeekEnd.Visible = True
        LbStock1.Visible = False : ComboStock1.Visible = False : ComboStock1.SelectedIndex = 0
        LbPdtype1.Visible = True : LbPdtype1.Location = New Point(559, 58)
        LbPdbrand1.Visible = False : LbPdclass1.Visible = False
        LbPlace1.Visible = False
        LbStatus1.Visible = True : LbStatus1.Location = New Point(559, 31)
        ComboStatus1.Visible = True : ComboStatus1.SelectedIndex = 0
        ComboStatus1.Location = New Point(663, 28)
        ' Focus goes to the end box because this choice hides the begin box.
        TxtCodeend1.Focus()
        LbCardtype.Visible = False : ComboCardtype.Visible = False : ComboCardtype.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' RadioButton8 to RadioButton14 repeat RadioButton1 to RadioButton7 on the second control set
    ''' with the same coordinates. This set has no card type picker, so those lines do not appear.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = True : BtnSeekbegin2.Visible = True
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        LbStock2.Visible = True : LbStock2.Location = New Point(559, 58) : ComboStock2.Visible = True : ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55) : LbPdtype2.Visible = True : LbPdtype2.Location = New Point(559, 31)
        LbPdbrand2.Visible = False : LbPdclass2.Visible = False
        LbPlace2.Visible = False
        LbStatus2.Visible = False : ComboStatus2.Visible = False
        TxtCodebegin2.Focus()
    End Sub
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = True : BtnSeekbegin2.Visible = True
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        LbStock2.Visible = True : LbStock2.Location = New Point(559, 58) : ComboStock2.Visible = True : ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55)
        LbPdtype2.Visible = False
        LbPdbrand2.Visible = True : LbPdbrand2.Location = New Point(559, 31)
        LbPdclass2.Visible = False
        LbPlace2.Visible = False
        LbStatus2.Visible = False : ComboStatus2.Visible = False
        TxtCodebegin2.Focus()
    End Sub
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        ' As with RadioButton3, the class choice shows the code box without a seek button.
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = True : BtnSeekbegin2.Visible = False
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        LbStock2.Visible = True : LbStock2.Location = New Point(559, 58) : ComboStock2.Visible = True : ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55)
        LbPdtype2.Visible = False
        LbPdbrand2.Visible = False
        LbPdclass2.Visible = True : LbPdclass2.Location = New Point(559, 31)
        LbPlace2.Visible = False
        LbStatus2.Visible = False : ComboStatus2.Visible = False
        TxtCodebegin2.Focus()

    End Sub
    ''' <summary>
    ''' Mirrors RadioButton4: range inputs, with product type on the lower row and place on the
    ''' upper row.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = True : BtnSeekbegin2.Visible = True
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = True : BtnSeekend2.Visible = True
        LbStock2.Visible = False : ComboStock2.Visible = False : ComboStock2.SelectedIndex = 0
        LbPdtype2.Visible = True : LbPdtype2.Location = New Point(559, 58)
        LbPdbrand2.Visible = False : LbPdclass2.Visible = False
        LbPlace2.Visible = True : LbPlace2.Location = New Point(559, 31)
        LbStatus2.Visible = False : ComboStatus2.Visible = False
        TxtCodebegin2.Focus()
    End Sub
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbBegin2.Visible = True : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = True : BtnSeekbegin2.Visible = True
        LbEnd2.Visible = True : TxtCodeend2.Text = "" : TxtCodeend2.Visible = True : BtnSeekend2.Visible = True
        LbStock2.Visible = False : ComboStock2.Visible = False : ComboStock2.SelectedIndex = 0
        LbPdtype2.Visible = False
        LbPdbrand2.Visible = False : LbPdclass2.Visible = False
        LbPlace2.Visible = False
        LbStatus2.Visible = False : ComboStatus2.Visible = False
        TxtCodebegin2.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton6, clearing and hiding every filter input in the second set.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = False : BtnSeekbegin2.Visible = False
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = False : BtnSeekend2.Visible = False
        LbStock2.Visible = False : ComboStock2.Visible = False : ComboStock2.SelectedIndex = 0
        LbPdtype2.Visible = False
        LbPdbrand2.Visible = False : LbPdclass2.Visible = False
        LbPlace2.Visible = False
        LbStatus2.Visible = False : ComboStatus2.Visible = False
        TxtCodebegin2.Focus()
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton7: the end code box plus the status combo, with focus on the end box
    ''' since the begin box is hidden.
    ''' </summary>
    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LbBegin2.Visible = False : TxtCodebegin2.Text = "" : TxtCodebegin2.Visible = False : BtnSeekbegin2.Visible = False
        LbEnd2.Visible = False : TxtCodeend2.Text = "" : TxtCodeend2.Visible = True : BtnSeekend2.Visible = True
        LbStock2.Visible = False : ComboStock2.Visible = False : ComboStock2.SelectedIndex = 0
        LbPdtype2.Visible = True : LbPdtype2.Location = New Point(559, 58)
        LbPdbrand2.Visible = False : LbPdclass2.Visible = False
        LbPlace2.Visible = False
        LbStatus2.Visible = True : LbStatus2.Location = New Point(559, 31)
        ComboStatus2.Visible = True : ComboStatus2.SelectedIndex = 0
        ComboStatus2.Location = New Point(663, 28)
        TxtCodeend2.Focus()
    End Sub
    ''' <summary>
    ''' Fills the year box with the current year taken from Date.Now. Year returns an Integer that
    ''' is turned into text implicitly, and each click overwrites whatever year the user typed. The
    ''' card status inputs are hidden because only RadioButton28 and RadioButton29 show them.
    ''' </summary>
    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        LbYear.Visible = True : TxtYear.Text = Year(Date.Now)
        LbCardstatus.Visible = False : ComboCardstatus.Visible = False
    End Sub
    ''' <summary>
    ''' Behaves exactly like RadioButton15: current year in the year box, card status inputs hidden.
    ''' </summary>
    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        LbYear.Visible = True : TxtYear.Text = Year(Date.Now)
        LbCardstatus.Visible = False : ComboCardstatus.Visible = False
    End Sub
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Card choice in the first group: like RadioButton1, but the place label takes the upper row
    ''' and the card type picker is shown and reset to its first item. The product type label is
    ''' hidden yet still moved to the upper row. Every handler that shows it sets its own position,
    ''' so that move has no visible effect.
    ''' </summary>
    Private Sub RadioButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton27.Click
        LbBegin1.Visible = False : TxtCodebegin1.Text = "" : TxtCodebegin1.Visible = True : BtnSeekBegin.Visible = True
        LbEnd1.Visible = False : TxtCodeend1.Text = "" : TxtCodeend1.Visible = False : BtnSeekEnd.Visible = False
        LbStock1.Visible = True : LbStock1.Location = New Point(559, 58) : ComboStock1.Visible = True : ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55) : LbPdtype1.Visible = False : LbPdtype1.Location = New Point(559, 31)
        LbPlace1.Visible = True : LbPlace1.Location = New Point(559, 31)
        LbPdbrand1.Visible = False : LbPdclass1.Visible = False
        LbStatus1.Visible = False : ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        LbCardtype.Visible = True : ComboCardtype.Visible = True : ComboCardtype.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Shows the card status inputs that RadioButton15 and RadioButton16 hide. It changes neither
    ''' the year box nor the combo's current selection.
    ''' </summary>
    Private Sub RadioButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton28.Click
        LbCardstatus.Visible = True : ComboCardstatus.Visible = True
    End Sub
    Private Sub RadioButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton29.Click
        LbCardstatus.Visible = True : ComboCardstatus.Visible = True
    End Sub
    ''' <summary>
    ''' When the stock combo moves to its second item (index 1), the card type picker returns to its
    ''' first item, and other indices leave it alone. The handlers above set
    ''' ComboStock1.SelectedIndex to 0, which can raise this event, but index 0 never triggers the
    ''' reset.
    ''' </summary>
    Private Sub ComboStock1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStock1.SelectedIndexChanged
        If ComboStock1.SelectedIndex = 1 Then ComboCardtype.SelectedIndex = 0
    End Sub
End Class
