' Eight CheckedChanged handlers rearrange one shared input panel on the form, one layout per radio
' button. Each handler toggles Visible on a fixed set of labels, editors and buttons and moves the
' ones it shows into rows. Every handler writes the same controls, so the panel reflects whichever
' handler ran last, not any earlier call. Rows follow one grid: labels at x=559, editors at x=663
' and buttons at x=849, with y stepping by about 26 from the top row at 29. Each handler also
' empties both text boxes, sets both date editors to now and returns several combos to their first
' item, so switching modes discards earlier input.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Partial Public Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a text range in TxtMultibegin and TxtTxtMultiend on rows one and two under the
    ''' LbVehicle_machineno labels, with a seek button beside each. Row three holds ComboLocation
    ''' with its refresh button, and rows four and five hold the two status combos. Checked is not
    ''' tested, so this also runs when RadioButton1 is being cleared.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        ' Labels sit three pixels below their editor's y (32 against 29, 58 against 55), and
        ' buttons one pixel above it (28 against 29), keeping each row visually aligned.
        LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 58)
        LbLocation.Visible = True
        LbLocation.Location = New Point(559, 84)
        LbVehicle_status.Visible = True
        LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 135)
        ' LbCardtype, LbVehicle_province, LbVehicle_regis and LbDay, along with TxtVehicle_regis,
        ' ComboCardtype, ComboVehicle_province and BtnRefreshVehicle_province, are hidden by every
        ' handler here, so none of these layouts exposes them.
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        ' Date editors are reset to the current moment even while hidden, so a later switch to a
        ' date layout starts from today rather than from a previous choice.
        TxtDaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        TxtMultibegin.Visible = True
        ' Emptying the text boxes on every switch means a range typed in one mode does not carry
        ' over into another.
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 29)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 55)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ' SelectedIndex 0 assumes the combo holds at least one item. Expiry month, vehicle status,
        ' status and card type are reset this way in every handler. The location, part, brand and
        ' province combos are never reset and keep their current selection across switches.
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = True
        ComboLocation.Location = New Point(663, 81)
        ComboVehicle_status.Visible = True
        ComboVehicle_status.SelectedIndex = 0
        ComboVehicle_status.Location = New Point(663, 107)
        ComboStatus.Visible = True
        ComboStatus.SelectedIndex = 0
        ComboStatus.Location = New Point(663, 133)
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        ' Wherever the seek buttons are shown, they sit on the same rows as TxtMultibegin and
        ' TxtTxtMultiend. Here that is rows one and two; in the layouts with dates on top, it is
        ' rows three and four.
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 28)

        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 54)
        ' The refresh button goes to y=80, beside ComboLocation at 81 on row three.
        BtnRefreshlocation.Visible = True
        BtnRefreshlocation.Location = New Point(849, 80)
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False

    End Sub
    ''' <summary>
    ''' Places dates on rows one and two and the text range on rows three and four. LbRegno labels
    ''' the first text box at y=84 and LbVehicle_machinenoend, moved to y=110, labels the second,
    ''' while LbVehicle_machineno stays hidden. No combos or refresh buttons are shown in this
    ''' layout.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        LbBeginday.Visible = True
        LbBeginday.Location = New Point(559, 32)
        LbEndday.Visible = True
        LbEndday.Location = New Point(559, 58)
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = False
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 110)
        LbLocation.Visible = False
        LbVehicle_status.Visible = False
        LbStatus.Visible = False
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = True
        LbRegno.Location = New Point(559, 84)
        TxtDaybegin.Visible = True
        TxtDaybegin.DateTime = Date.Now
        TxtDaybegin.Location = New Point(663, 29)
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        TxtDayend.Location = New Point(663, 55)
        TxtMultibegin.Visible = True
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 81)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 107)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = False
        ComboVehicle_status.Visible = False
        ComboVehicle_status.SelectedIndex = 0
        ComboStatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = True
        ' The seek buttons drop to 80 and 106 so they stay beside the text boxes, which were moved
        ' below the dates.
        BtnSeekBegin.Location = New Point(849, 80)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 106)
        BtnRefreshlocation.Visible = False
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False

    End Sub
    ''' <summary>
    ''' Uses only two rows: ComboVehicle_expmonth under LbExpmount on row one, and ComboLocation on
    ''' row two with its refresh button. Both text boxes and both seek buttons are hidden, but the
    ''' text boxes are still emptied.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = True
        LbExpmount.Location = New Point(559, 32)
        LbVehicle_machineno.Visible = False
        LbVehicle_machinenoend.Visible = False
        LbLocation.Visible = True
        LbLocation.Location = New Point(559, 58)
        LbVehicle_status.Visible = False
        LbStatus.Visible = False
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        TxtDaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        TxtMultibegin.Visible = False
        TxtMultibegin.Text = ""

        TxtTxtMultiend.Visible = False
        TxtTxtMultiend.Text = ""

        TxtVehicle_regis.Visible = False
        ' In this layout the expiry-month combo is the only editor on row one, and it starts at
        ' its first item each time.
        ComboVehicle_expmonth.Visible = True
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboVehicle_expmonth.Location = New Point(663, 29)
        ComboLocation.Visible = True
        ComboLocation.Location = New Point(663, 55)
        ComboVehicle_status.Visible = False
        ComboVehicle_status.SelectedIndex = 0
        ComboStatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnRefreshlocation.Visible = True
        ' The refresh button rises to y=54 to match ComboLocation, which is on row two here rather
        ' than row three.
        BtnRefreshlocation.Location = New Point(849, 54)
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False


    End Sub
    ''' <summary>
    ''' Produces the same visible layout as RadioButton3_CheckedChanged. The only difference is that
    ''' the hidden ComboStatus is also moved to y=162, so a change to one of these two handlers does
    ''' not affect the other.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = True
        LbExpmount.Location = New Point(559, 32)
        LbVehicle_machineno.Visible = False
        LbVehicle_machinenoend.Visible = False
        LbLocation.Visible = True
        LbLocation.Location = New Point(559, 58)
        LbVehicle_status.Visible = False
        LbStatus.Visible = False
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        TxtDaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        TxtMultibegin.Visible = False
        TxtMultibegin.Text = ""

        TxtTxtMultiend.Visible = False
        TxtTxtMultiend.Text = ""

        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = True
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboVehicle_expmonth.Location = New Point(663, 29)
        ComboLocation.Visible = True
        ComboLocation.Location = New Point(663, 55)
        ComboVehicle_status.Visible = False
        ComboVehicle_status.SelectedIndex = 0
        ComboStatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ' This position has no visible effect, because each handler that shows ComboStatus sets
        ' its location before showing it.
        ComboStatus.Location = New Point(663, 162)
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = False
        BtnSeekEnd.Visible = False
        BtnRefreshlocation.Visible = True
        BtnRefreshlocation.Location = New Point(849, 54)
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False

    End Sub
    ''' <summary>
    ''' Places dates on rows one and two and the text range on rows three and four under the
    ''' LbVehicle_machineno pair, with seek buttons beside the range. The status labels and combos
    ''' are positioned for rows five and six but stay hidden.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        LbBeginday.Visible = True
        LbBeginday.Location = New Point(559, 32)
        LbEndday.Visible = True
        LbEndday.Location = New Point(559, 58)
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        LbVehicle_machineno.Location = New Point(559, 84)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 110)
        LbLocation.Visible = False
        LbVehicle_status.Visible = False
        ' Setting the position of a hidden control has no visible effect here. Every handler that
        ' shows LbVehicle_status and LbStatus assigns their location itself, for example 136 and
        ' 162 in RadioButton8_CheckedChanged.
        LbVehicle_status.Location = New Point(559, 135)
        LbStatus.Visible = False
        LbStatus.Location = New Point(559, 161)
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = True
        TxtDaybegin.DateTime = Date.Now
        TxtDaybegin.Location = New Point(663, 29)
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        TxtDayend.Location = New Point(663, 55)
        TxtMultibegin.Visible = True
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 81)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 107)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = False
        ComboVehicle_status.Visible = False
        ComboVehicle_status.SelectedIndex = 0
        ' Same as the labels above: these combo positions are overwritten by any handler that
        ' later shows the status combos.
        ComboVehicle_status.Location = New Point(663, 133)
        ComboStatus.Visible = False
        ComboStatus.SelectedIndex = 0
        ComboStatus.Location = New Point(663, 159)
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 80)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 106)
        BtnRefreshlocation.Visible = False
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False
    End Sub
    ''' <summary>
    ''' Uses the same rows as RadioButton1_CheckedChanged except row three. There, ComboVehicle_part
    ''' and BtnRefreshvehicle_part replace the location combo and its refresh button, and LbLocation
    ''' stays hidden.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        LbBeginday.Visible = False
        ' A parameterless Point is (0,0), so the hidden date labels and editors are parked at
        ' their parent's top-left corner. Each handler that shows them sets their location again,
        ' so the parking has no visible effect.
        LbBeginday.Location = New Point
        LbEndday.Visible = False
        LbEndday.Location = New Point
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 58)
        LbLocation.Visible = False
        LbVehicle_status.Visible = True
        LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 135)
        LbCardtype.Visible = False
        LbVehicle_part.Visible = True
        ' LbVehicle_part takes row three at y=84 to line up with ComboVehicle_part at 81 and its
        ' refresh button at 80.
        LbVehicle_part.Location = New Point(559, 84)
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        TxtDaybegin.DateTime = Date.Now
        TxtDaybegin.Location = New Point
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        TxtDayend.Location = New Point
        TxtMultibegin.Visible = True
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 29)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 55)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = False
        ComboVehicle_status.Visible = True
        ComboVehicle_status.SelectedIndex = 0
        ComboVehicle_status.Location = New Point(663, 107)
        ComboStatus.Visible = True
        ComboStatus.SelectedIndex = 0
        ComboStatus.Location = New Point(663, 133)
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = True
        ComboVehicle_part.Location = New Point(663, 81)
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 28)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 54)
        BtnRefreshlocation.Visible = False
        ' Only the refresh button that matches the combo on row three is shown. The location and
        ' brand refresh buttons stay hidden here.
        BtnRefreshvehicle_part.Visible = True
        BtnRefreshvehicle_part.Location = New Point(849, 80)
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False
    End Sub

    ''' <summary>
    ''' Identical to RadioButton6_CheckedChanged except that row three offers ComboVehicle_brand and
    ''' BtnRefreshvehicle_brand instead of the part controls, with LbVehicle_brand as its label.
    ''' </summary>
    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        LbBeginday.Visible = False
        ' The date labels and editors are parked at (0,0) while hidden, as in
        ' RadioButton6_CheckedChanged; the next handler that shows them moves them back into a
        ' row.
        LbBeginday.Location = New Point
        LbEndday.Visible = False
        LbEndday.Location = New Point
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 58)
        LbLocation.Visible = False
        LbVehicle_status.Visible = True
        LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 135)
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = True
        LbVehicle_brand.Location = New Point(559, 84)
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        TxtDaybegin.DateTime = Date.Now
        TxtDaybegin.Location = New Point
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        TxtDayend.Location = New Point
        TxtMultibegin.Visible = True
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 29)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 55)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = False
        ComboVehicle_status.Visible = True
        ComboVehicle_status.SelectedIndex = 0
        ComboVehicle_status.Location = New Point(663, 107)
        ComboStatus.Visible = True
        ComboStatus.SelectedIndex = 0
        ComboStatus.Location = New Point(663, 133)
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ' ComboVehicle_brand is shown without a SelectedIndex reset, so it keeps whatever item was
        ' chosen the last time this layout was used.
        ComboVehicle_brand.Visible = True
        ComboVehicle_brand.Location = New Point(663, 81)
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 28)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 54)
        BtnRefreshlocation.Visible = False
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = True
        BtnRefreshvehicle_brand.Location = New Point(849, 80)
        BtnRefreshVehicle_province.Visible = False
    End Sub

    ''' <summary>
    ''' Combines the dates and text range of RadioButton5_CheckedChanged with the status rows of
    ''' RadioButton1_CheckedChanged. Dates are on rows one and two, the text range and seek buttons
    ''' on rows three and four, and vehicle status and status on rows five and six. It is the only
    ''' layout here that shows a sixth row.
    ''' </summary>
    Private Sub RadioButton8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.CheckedChanged
        LbBeginday.Visible = True
        LbBeginday.Location = New Point(559, 32)
        LbEndday.Visible = True
        LbEndday.Location = New Point(559, 58)
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        LbVehicle_machineno.Location = New Point(559, 84)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 110)
        LbLocation.Visible = False
        LbVehicle_status.Visible = True
        ' The labels step by 26 (136, 162), one pixel lower than the 110/135 spacing used in the
        ' five-row layouts.
        LbVehicle_status.Location = New Point(559, 136)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 162)
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = True
        TxtDaybegin.DateTime = Date.Now
        TxtDaybegin.Location = New Point(663, 29)
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        TxtDayend.Location = New Point(663, 55)
        TxtMultibegin.Visible = True
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 81)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 107)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = False
        ComboVehicle_status.Visible = True
        ComboVehicle_status.SelectedIndex = 0
        ' ComboVehicle_status at 133 keeps the usual three-pixel offset from its label at 136.
        ' ComboStatus is placed at 162, level with LbStatus.
        ComboVehicle_status.Location = New Point(663, 133)
        ComboStatus.Visible = True
        ComboStatus.SelectedIndex = 0
        ComboStatus.Location = New Point(663, 162)
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        ' The seek buttons go to 80 and 106, beside the text range that sits below the two date
        ' rows.
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 80)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 106)
        BtnRefreshlocation.Visible = False
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False

    End Sub

End Class
