' Click handlers that reshape a report-filter form by showing, hiding, clearing and moving its
' input controls for each choice of radio button. The controls fall into two parallel groups, one
' with names ending in 1 and one ending in 2, and each handler in a group sets the visibility of
' every filter control in that group, so the resulting layout depends only on the last button
' clicked. Separate handlers switch the card-type and card-status pickers on and off, and a
' stock-combo handler resets the card type. The only state shared between handlers is the controls
' themselves.
Partial Public Class Frm_repotherstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single-code mode for group 1: only the begin code box and its seek button are shown, the
    ''' stock picker is reset to its first item, and the product-type label takes the top slot at
    ''' y=31.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBegin1.Visible = FALSE
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = TRUE
        BtnSeekBegin1.Visible = TRUE
        LbEnd1.Visible = FALSE
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = FALSE
        BtnSeekEnd1.Visible = FALSE
        ComboStock1.Visible = TRUE
        ComboStock1.SelectedIndex = 0
        ' In every placement on this form the label sits at x=559 and its combo at x=663, with the
        ' label 3 pixels lower than the combo (58 against 55).
        ComboStock1.Location = New System.Drawing.Point(663, 55)
        LbStock1.Visible = TRUE

        LbStock1.Location = New System.Drawing.Point(559, 58)
        LbPdtype1.Visible = TRUE
        LbPdtype1.Location = New System.Drawing.Point(559, 31)
        LbPlace1.Visible = FALSE
        LbStatus1.Visible = FALSE
        ComboStatus1.Visible = FALSE
        TxtCodebegin1.Focus()

        ' The card-type controls are hidden here because only RadioButton13 shows them within
        ' group 1.
        LbCardtype.Visible = FALSE
        ComboCardtype.Visible = FALSE

    End Sub

    ''' <summary>
    ''' Same layout as RadioButton1, except that the place label takes the top slot at (559, 31)
    ''' instead of the product-type label.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBegin1.Visible = FALSE
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = TRUE
        BtnSeekBegin1.Visible = TRUE
        LbEnd1.Visible = FALSE
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = FALSE
        BtnSeekEnd1.Visible = FALSE
        ComboStock1.Visible = TRUE
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New System.Drawing.Point(663, 55)
        LbStock1.Visible = TRUE

        LbStock1.Location = New System.Drawing.Point(559, 58)
        LbPdtype1.Visible = FALSE
        LbPlace1.Visible = TRUE
        LbPlace1.Location = New System.Drawing.Point(559, 31)
        LbStatus1.Visible = FALSE
        ComboStatus1.Visible = FALSE
        TxtCodebegin1.Focus()

        LbCardtype.Visible = FALSE
        ComboCardtype.Visible = FALSE

    End Sub

    ''' <summary>
    ''' Range mode: both the begin and end code rows are shown, so the stock row moves down 26
    ''' pixels, from 55 to 81 for the combo and from 58 to 84 for its label, to sit below the end
    ''' row.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBegin1.Visible = TRUE
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = TRUE
        BtnSeekBegin1.Visible = TRUE
        LbEnd1.Visible = TRUE
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = TRUE
        BtnSeekEnd1.Visible = TRUE
        ComboStock1.Visible = TRUE
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New System.Drawing.Point(663, 81)
        LbStock1.Visible = TRUE

        LbStock1.Location = New System.Drawing.Point(559, 84)
        LbPdtype1.Visible = FALSE
        LbPlace1.Visible = FALSE
        LbStatus1.Visible = FALSE
        ComboStatus1.Visible = FALSE
        TxtCodebegin1.Focus()

        LbCardtype.Visible = FALSE
        ComboCardtype.Visible = FALSE

    End Sub

    ''' <summary>
    ''' Hides every group 1 filter control. Unlike the other handlers it neither resets a combo nor
    ''' moves focus, so the combos keep their previous selection while hidden.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBegin1.Visible = FALSE
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = FALSE
        BtnSeekBegin1.Visible = FALSE
        LbEnd1.Visible = FALSE
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = FALSE
        BtnSeekEnd1.Visible = FALSE
        ComboStock1.Visible = FALSE
        LbStock1.Visible = FALSE
        LbPdtype1.Visible = FALSE
        LbPlace1.Visible = FALSE
        LbStatus1.Visible = FALSE
        ComboStatus1.Visible = FALSE

        LbCardtype.Visible = FALSE
        ComboCardtype.Visible = FALSE

    End Sub

    ''' <summary>
    ''' Shows the end code box with its seek button and a status combo reset to its first item. The
    ''' status row takes the top slot (combo y=28, label y=31) and the product-type label drops to
    ''' y=58, which is the reverse of RadioButton1, where product type is on top.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBegin1.Visible = FALSE
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = FALSE
        BtnSeekBegin1.Visible = FALSE
        LbEnd1.Visible = FALSE
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = TRUE
        BtnSeekEnd1.Visible = TRUE
        ComboStock1.Visible = FALSE
        LbStock1.Visible = FALSE
        LbPdtype1.Visible = TRUE
        LbPdtype1.Location = New System.Drawing.Point(559, 58)
        LbPlace1.Visible = FALSE
        LbStatus1.Visible = TRUE
        LbStatus1.Location = New System.Drawing.Point(559, 31)
        ComboStatus1.Visible = TRUE
        ComboStatus1.SelectedIndex = 0
        ComboStatus1.Location = New System.Drawing.Point(663, 28)
        TxtCodebegin1.Focus()

        LbCardtype.Visible = FALSE
        ComboCardtype.Visible = FALSE

    End Sub

    ''' <summary>
    ''' RadioButton6 to RadioButton10 use the same layouts as RadioButton1 to RadioButton5, applied
    ''' to the group 2 controls. They never change the card-type controls.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBegin2.Visible = FALSE
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = TRUE
        BtnSeekbegin2.Visible = TRUE
        LbEnd2.Visible = FALSE
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = FALSE
        BtnSeekend2.Visible = FALSE
        ComboStock2.Visible = TRUE
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New System.Drawing.Point(663, 55)
        LbStock2.Visible = TRUE

        LbStock2.Location = New System.Drawing.Point(559, 58)
        LbPdtype2.Visible = TRUE
        LbPdtype2.Location = New System.Drawing.Point(559, 31)
        LbPlace2.Visible = FALSE
        LbStatus2.Visible = FALSE
        ComboStatus2.Visible = FALSE
        TxtCodebegin2.Focus()
    End Sub

    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBegin2.Visible = FALSE
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = TRUE
        BtnSeekbegin2.Visible = TRUE
        LbEnd2.Visible = FALSE
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = FALSE
        BtnSeekend2.Visible = FALSE
        ComboStock2.Visible = TRUE
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New System.Drawing.Point(663, 55)
        LbStock2.Visible = TRUE

        LbStock2.Location = New System.Drawing.Point(559, 58)
        LbPdtype2.Visible = FALSE
        LbPlace2.Visible = TRUE
        LbPlace2.Location = New System.Drawing.Point(559, 31)
        LbStatus2.Visible = FALSE
        ComboStatus2.Visible = FALSE
        TxtCodebegin2.Focus()
    End Sub

    ''' <summary>
    ''' Range mode for group 2, with the stock row moved down to y=81/84 in the same way as
    ''' RadioButton3.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBegin2.Visible = TRUE
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = TRUE
        BtnSeekbegin2.Visible = TRUE
        LbEnd2.Visible = TRUE
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = TRUE
        BtnSeekend2.Visible = TRUE
        ComboStock2.Visible = TRUE
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New System.Drawing.Point(663, 81)
        LbStock2.Visible = TRUE

        LbStock2.Location = New System.Drawing.Point(559, 84)
        LbPdtype2.Visible = FALSE
        LbPlace2.Visible = FALSE
        LbStatus2.Visible = FALSE
        ComboStatus2.Visible = FALSE
        TxtCodebegin2.Focus()
    End Sub

    ''' <summary>
    ''' Hides all group 2 filter controls, without resetting a combo or moving focus.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBegin2.Visible = FALSE
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = FALSE
        BtnSeekbegin2.Visible = FALSE
        LbEnd2.Visible = FALSE
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = FALSE
        BtnSeekend2.Visible = FALSE
        ComboStock2.Visible = FALSE
        LbStock2.Visible = FALSE
        LbPdtype2.Visible = FALSE
        LbPlace2.Visible = FALSE
        LbStatus2.Visible = FALSE
        ComboStatus2.Visible = FALSE

    End Sub

    ''' <summary>
    ''' Unlike RadioButton5, the begin code box stays visible here while its seek button is hidden,
    ''' so a begin code can only be typed in.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbBegin2.Visible = FALSE
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = TRUE
        BtnSeekbegin2.Visible = FALSE
        LbEnd2.Visible = FALSE
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = TRUE
        BtnSeekend2.Visible = TRUE
        ComboStock2.Visible = FALSE
        LbStock2.Visible = FALSE
        LbPdtype2.Visible = TRUE
        LbPdtype2.Location = New System.Drawing.Point(559, 58)
        LbPlace2.Visible = FALSE
        LbStatus2.Visible = TRUE
        LbStatus2.Location = New System.Drawing.Point(559, 31)

        ComboStatus2.Visible = TRUE
        ComboStatus2.SelectedIndex = 0
        ComboStatus2.Location = New System.Drawing.Point(663, 28)
        TxtCodebegin2.Focus()
    End Sub

    ''' <summary>
    ''' Closing the form ends every filter choice; nothing on it is read or saved here.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Like RadioButton2, but it also shows the card-type picker. Both the product-type and place
    ''' labels are placed at (559, 31), and only the place label is shown.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        LbBegin1.Visible = FALSE
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = TRUE
        BtnSeekBegin1.Visible = TRUE
        LbEnd1.Visible = FALSE
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = FALSE
        BtnSeekEnd1.Visible = FALSE
        ComboStock1.Visible = TRUE
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New System.Drawing.Point(663, 55)
        LbStock1.Visible = TRUE

        LbStock1.Location = New System.Drawing.Point(559, 58)
        LbPdtype1.Visible = FALSE
        LbPdtype1.Location = New System.Drawing.Point(559, 31)
        LbPlace1.Visible = TRUE
        LbPlace1.Location = New System.Drawing.Point(559, 31)
        LbStatus1.Visible = FALSE
        ComboStatus1.Visible = FALSE
        TxtCodebegin1.Focus()
        LbCardtype.Visible = TRUE
        ComboCardtype.Visible = TRUE
        ' Assigning SelectedIndex 0 requires the combo to hold at least one item; on an empty list
        ' the assignment throws ArgumentOutOfRangeException.
        ComboCardtype.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' RadioButton11 and RadioButton12 touch only the card-status controls and leave the rest of
    ''' the layout as it was.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbCardstatus.Visible = FALSE
        ComboCardstatus.Visible = FALSE
    End Sub

    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbCardstatus.Visible = FALSE
        ComboCardstatus.Visible = FALSE

    End Sub

    ''' <summary>
    ''' Runs on clicks of RadioButton14 and shows the card-status picker without resetting its
    ''' selection.
    ''' </summary>
    Private Sub RadioButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LbCardstatus.Visible = TRUE
        ComboCardstatus.Visible = TRUE
    End Sub

    ''' <summary>
    ''' Runs on clicks of RadioButton15 and has the same effect as the RadioButton14 handler.
    ''' </summary>
    Private Sub RadioButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
        LbCardstatus.Visible = TRUE
        ComboCardstatus.Visible = TRUE
    End Sub

    ''' <summary>
    ''' Setting ComboStock1.SelectedIndex to 0 in the handlers above also raises this event when the
    ''' index changes, but the test below only reacts to index 1.
    ''' </summary>
    Private Sub ComboStock1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStock1.SelectedIndexChanged
        ' Example: if the user picks the second stock entry (index 1), the card type is forced
        ' back to its first entry; picking index 0 or 2 leaves the card type as it is.
        If Me.ComboStock1.SelectedIndex = 1 Then Me.ComboCardtype.SelectedIndex = 0
    End Sub

End Class
