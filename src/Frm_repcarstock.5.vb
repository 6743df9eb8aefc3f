' Rearranges the filter controls of the report form when one of its radio buttons is clicked,
' showing only the labels, text boxes, seek buttons and combo boxes that the chosen option uses
' and hiding the rest. The handlers form two parallel sets. RadioButton1 to RadioButton12 drive
' the unsuffixed controls, and RadioButton13 to RadioButton23 drive copies whose names end in 2,
' mirroring RadioButton1 to RadioButton11 one for one with the same coordinates. Each handler
' assigns the visibility of every control in its set and the Location of both labels, rather than
' undoing the previous option, so the result never depends on which button was clicked before.
' Text boxes are emptied on the way to becoming visible, while combo box selections are left
' untouched.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Layout for the option with the type and status labels on the top two rows, one start code
    ''' box with its seek button, and ComboCar_stock. These handlers run on Click, so setting
    ''' Checked from code does not apply a layout; the form keeps whatever controls were last shown.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        Lbtype.Visible = True
        ' Lbtype and LbStatus share x = 559 and are stacked in rows at y 30, 55, 81 and 107, steps
        ' of 25 or 26 pixels. This option uses the first two rows, with Lbtype on row one and
        ' LbStatus on row two.
        Lbtype.Location = New Point(559, 30)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 55)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        ' Cleared before being shown, as every handler that shows a text box does, so each option
        ' starts with an empty entry whatever was typed under an earlier option.
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        ' The end box is emptied as it is hidden. Its text cannot reach the screen again until
        ' RadioButton4 or RadioButton5 shows it, and both clear it first.
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = True
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ' Every group-1 handler hides this pair. Choosing any of these options therefore removes
        ' the card type label and combo from view, whatever state they were in.
        ComboCardtype.Visible = False


    End Sub

    ''' <summary>
    ''' Same inputs as RadioButton1, with LbBrand shown in place of Lbtype. Lbtype is hidden but
    ''' still given its row-one point, because every handler assigns both label positions whether or
    ''' not the label is visible.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 30)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 55)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = True
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = True
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Visible = False


        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' LbClass option: no code boxes, LbStatus on row two, ComboCar_stock, and a freshly cleared
    ''' Txtname. It is the only group-1 option that pairs ComboCar_stock with the name box instead
    ''' of a code box.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 30)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 55)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = True
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        ' Both code boxes are emptied even though they are hidden here, unlike RadioButton6 and
        ' the other options that hide them without clearing.
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = True
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        ' Emptied before being shown, like the name box in RadioButton9 and RadioButton10, so a
        ' name typed under another option never carries over.
        Txtname.Text = ""
        Txtname.Visible = True


        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
    End Sub

    ''' <summary>
    ''' LbLocation option, the only group-1 layout that shows both TxtCodebegin and TxtCodeend
    ''' together with both of their seek buttons. Both boxes are cleared, and neither stock combo is
    ''' shown.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click

        Lbtype.Visible = True
        ' With LbStatus hidden, Lbtype drops from y 30 to y 55, the second row beside the inputs.
        ' LbStatus is given the same point but stays invisible, so the two labels do not overlap
        ' on screen.
        Lbtype.Location = New Point(559, 55)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 55)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = True
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        TxtCodeend.Text = ""
        ' The end box and its seek button appear only here and in RadioButton5. RadioButton5 shows
        ' the box without the button, so this is the only option where the end code can be looked
        ' up with BtnSeekEnd.
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = True

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' The widest group-1 layout. LbBegin and LbEnd appear, and the type and status labels drop to
    ''' rows three and four (y 81 and 107) to make room above them. Three entry boxes are shown: the
    ''' start and end boxes without seek buttons, and Txtcode3 with BtnSeek3 next to
    ''' ComboCar_stockend.
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click

        Lbtype.Visible = True
        ' Rows move down by two steps here: 30 becomes 81 and 55 becomes 107. The later handlers
        ' keep these lower points for the hidden labels until RadioButton11 or RadioButton12 moves
        ' them back up.
        Lbtype.Location = New Point(559, 81)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 107)

        LbBegin.Visible = True
        LbEnd.Visible = True
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        ' The start and end boxes get no seek buttons in this layout; BtnSeek3 is the only lookup
        ' button shown.
        BtnSeekBegin.Visible = False
        TxtCodeend.Text = ""
        TxtCodeend.Visible = True
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Text = ""
        Txtcode3.Visible = True
        BtnSeek3.Visible = True
        ComboCar_stockend.Visible = True
        ' Placed at (663, 104), three pixels above LbStatus's y of 107, so it lines up with that
        ' row. RadioButton11 and RadioButton12 instead place it at (663, 27), beside the row at y
        ' 30. Every handler that shows this combo sets its Location, so its position never carries
        ' over from an earlier click.
        ComboCar_stockend.Location = New Point(663, 104)

        ComboMonth.Visible = False
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False


    End Sub

    ''' <summary>
    ''' Month option: only LbMonth and ComboMonth are shown. The code boxes are hidden without being
    ''' cleared, and any text left in them is emptied by whichever handler shows them next.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 81)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 107)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = True
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LbEnd.Visible = False
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ' ComboMonth keeps its current selection; no handler resets it, so returning to this
        ' option shows the month chosen before.
        ComboMonth.Visible = True
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Hides every group-1 filter control and shows none, leaving this option with no inputs at
    ''' all. The label positions are still assigned, as in every handler.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 81)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 107)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LbEnd.Visible = False
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
    End Sub

    ''' <summary>
    ''' LbOwner option with a single cleared start box and its seek button. TxtCodeend is hidden but
    ''' not emptied, so earlier text stays in it until RadioButton4 or RadioButton5 shows and clears
    ''' it.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 81)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 107)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = True
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
    End Sub

    ''' <summary>
    ''' LbName option with an empty Txtname and nothing else. RadioButton10 makes exactly the same
    ''' assignments, so the two buttons leave the controls in the same state.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 81)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 107)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = True
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LbEnd.Visible = False
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Text = ""
        Txtname.Visible = True

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
    End Sub

    ''' <summary>
    ''' Repeats RadioButton9 control for control: LbName visible, Txtname cleared and shown,
    ''' everything else hidden. The two handlers must be edited together if they are meant to stay
    ''' alike.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 81)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 107)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = True
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LbEnd.Visible = False
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Text = ""
        Txtname.Visible = True

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Status-only option: LbStatus moves up to row one, and ComboCar_stockend is shown beside it.
    ''' Txtname is emptied even though it stays hidden.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 30)
        LbStatus.Visible = True
        ' LbStatus moves from y 55 to y 30 because no type label occupies row one here. Lbtype is
        ' given the same point while hidden, so the two labels overlap only in position, never on
        ' screen.
        LbStatus.Location = New Point(559, 30)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        LbCar_gear.Visible = False

        ComboCar_gear.Visible = False

        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LbEnd.Visible = False
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = True
        ComboCar_stockend.Location = New Point(663, 27)
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Text = ""
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
    End Sub

    ''' <summary>
    ''' Same as RadioButton11, with LbCar_gear and ComboCar_gear added. It is the only handler in
    ''' either set that shows a gear control; no group-2 handler makes LbCar_gear2 or ComboCar_gear2
    ''' visible.
    ''' </summary>
    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click

        Lbtype.Visible = False
        Lbtype.Location = New Point(559, 30)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 30)

        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False
        LbLocation.Visible = False
        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False
        ' LbCar_gear keeps its existing Location; no handler here moves it, unlike the type and
        ' status labels.
        LbCar_gear.Visible = True

        ComboCar_gear.Visible = True

        TxtCodebegin.Visible = False
        BtnSeekBegin.Visible = False
        LbEnd.Visible = False
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False

        ComboCar_stock.Visible = False
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = True
        ComboCar_stockend.Location = New Point(663, 27)
        BtnSeek3.Visible = False

        ComboMonth.Visible = False
        Txtname.Text = ""
        Txtname.Visible = False

        '==== คนยืม>=======
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Group-2 counterpart of RadioButton1, acting on the controls suffixed 2 with the same
    ''' coordinates and the same cleared start box. The group-2 handlers set no card type control,
    ''' so those keep whatever state group 1 left them in.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click

        Lbtype2.Visible = True
        ' Group 2 uses the same row points as group 1, but the two sets are assigned separately. A
        ' layout change made in one set has to be repeated in the other to keep them matching.
        Lbtype2.Location = New Point(559, 30)
        LbStatus2.Visible = True
        LbStatus2.Location = New Point(559, 55)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = True
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton2: LbBrand2 is shown in place of Lbtype2, with the cleared start
    ''' box, its seek button and ComboCar_stock2.
    ''' </summary>
    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 30)
        LbStatus2.Visible = True
        LbStatus2.Location = New Point(559, 55)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = True
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = True
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton3: LbClass2 with LbStatus2 on row two, ComboCar_stock2, and a
    ''' cleared Txtname2. Both code boxes are emptied while hidden.
    ''' </summary>
    Private Sub RadioButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 30)
        LbStatus2.Visible = True
        LbStatus2.Location = New Point(559, 55)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = True
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = True
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Text = ""
        Txtname2.Visible = True

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton4: both code boxes and both seek buttons are shown and cleared.
    ''' Lbtype2 drops to y 55 because LbStatus2 is hidden.
    ''' </summary>
    Private Sub RadioButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click

        Lbtype2.Visible = True
        Lbtype2.Location = New Point(559, 55)
        LbStatus2.Visible = False
        LbStatus2.Location = New Point(559, 55)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = True
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = True
        BtnSeekEnd2.Visible = True

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton5: LbBegin2 and LbEnd2 appear, the labels drop to y 81 and 107,
    ''' and Txtcode32 with BtnSeek32 sits beside ComboCar_stockend2.
    ''' </summary>
    Private Sub RadioButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.Click

        Lbtype2.Visible = True
        Lbtype2.Location = New Point(559, 81)
        LbStatus2.Visible = True
        LbStatus2.Location = New Point(559, 107)

        LbBegin2.Visible = True
        LbEnd2.Visible = True
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = True
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Text = ""
        Txtcode32.Visible = True
        BtnSeek32.Visible = True
        ComboCar_stockend2.Visible = True
        ' Lined up with LbStatus2 at y 107, the same three-pixel offset as in group 1.
        ' RadioButton23 moves this combo to y 27 for its own layout.
        ComboCar_stockend2.Location = New Point(663, 104)

        ComboMonth2.Visible = False
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton6: only LbMonth2 and ComboMonth2 are shown. The hidden text boxes
    ''' keep their text until another handler clears them while showing them.
    ''' </summary>
    Private Sub RadioButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 81)
        LbStatus2.Visible = False
        LbStatus2.Location = New Point(559, 107)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = True
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = True
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton7: every group-2 filter control is hidden, and the label points
    ''' are still assigned.
    ''' </summary>
    Private Sub RadioButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 81)
        LbStatus2.Visible = False
        LbStatus2.Location = New Point(559, 107)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton8: LbOwner2 with a cleared start box and its seek button.
    ''' </summary>
    Private Sub RadioButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 81)
        LbStatus2.Visible = False
        LbStatus2.Location = New Point(559, 107)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = True
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        ' TxtCodeend2 is hidden without being emptied; RadioButton16 or RadioButton17 clears it
        ' when showing it again.
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Visible = False

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton9: LbName2 and a cleared Txtname2, with every other group-2
    ''' control hidden.
    ''' </summary>
    Private Sub RadioButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 81)
        LbStatus2.Visible = False
        LbStatus2.Location = New Point(559, 107)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = True
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Text = ""
        Txtname2.Visible = True

    End Sub

    ''' <summary>
    ''' Makes the same assignments as RadioButton21, just as RadioButton10 repeats RadioButton9 in
    ''' group 1.
    ''' </summary>
    Private Sub RadioButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 81)
        LbStatus2.Visible = False
        LbStatus2.Location = New Point(559, 107)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = True
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Text = ""
        Txtname2.Visible = True

    End Sub

    ''' <summary>
    ''' Counterpart of RadioButton11: LbStatus2 moves up to (559, 30), and ComboCar_stockend2 is
    ''' shown beside it at (663, 27). Group 2 has no matching handler for RadioButton12's gear
    ''' layout.
    ''' </summary>
    Private Sub RadioButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.Click

        Lbtype2.Visible = False
        Lbtype2.Location = New Point(559, 30)
        LbStatus2.Visible = True
        LbStatus2.Location = New Point(559, 30)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False
        LbCar_gear2.Visible = False

        ComboCar_gear2.Visible = False

        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = True
        ' Every group-2 handler that shows this combo sets its point first, either y 104 or y 27,
        ' so its position does not depend on the previous option.
        ComboCar_stockend2.Location = New Point(663, 27)
        BtnSeek32.Visible = False

        ComboMonth2.Visible = False
        Txtname2.Text = ""
        Txtname2.Visible = False

    End Sub
End Class
