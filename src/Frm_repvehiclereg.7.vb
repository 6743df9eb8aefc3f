' Switches the report form's criteria panel between three machine-number range layouts, one for
' each radio button. Each handler hides the date, expiry-month, registration, part and brand
' inputs. It clears the begin and end machine-number boxes and resets the status combos to their
' first entry. It then puts one extra criterion in row three: card type, location or province.
' Labels sit at x 559, inputs at x 663 and seek or refresh buttons at x 849, with rows stepping 26
' pixels down from y 29.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repvehiclereg
    Inherits System.Windows.Forms.Form

#Region "RadioButton"
    ''' <summary>
    ''' Card-type layout: machine-number range in rows one and two, card type in row three, then
    ''' vehicle status and status. Checked is not tested, so this also runs when the button is
    ''' cleared. Each handler sets the visibility of every shared control, so the handler that runs
    ''' last decides what stays on screen.
    ''' </summary>
    Private Sub RadioButton9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        ' Labels sit 3 pixels below their matching inputs (32 against 29), and the same offset is
        ' kept on rows two to four.
        LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 58)
        LbLocation.Visible = False
        LbVehicle_status.Visible = True
        LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 135)
        LbCardtype.Visible = True
        LbCardtype.Location = New Point(559, 84)
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = False
        LbVehicle_regis.Visible = False
        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        ' The hidden date editors are reset to the current time, so a later date layout starts
        ' from now rather than from an earlier range.
        TxtDaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
        TxtMultibegin.Visible = True
        ' Emptying both range boxes keeps machine numbers from a previous search out of this
        ' report's criteria.
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 29)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 55)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
        ' Setting SelectedIndex to 0 requires the combo to hold at least one item; on an empty
        ' list the setter throws ArgumentOutOfRangeException.
        ComboVehicle_expmonth.SelectedIndex = 0
        ComboLocation.Visible = False
        ComboVehicle_status.Visible = True
        ComboVehicle_status.SelectedIndex = 0
        ComboVehicle_status.Location = New Point(663, 107)
        ComboStatus.Visible = True
        ComboStatus.SelectedIndex = 0
        ComboStatus.Location = New Point(663, 133)
        ComboCardtype.Visible = True
        ComboCardtype.SelectedIndex = 0
        ' Card type fills row three at y 81, the slot the other two handlers give to location or
        ' province.
        ComboCardtype.Location = New Point(663, 81)
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        ' The seek buttons line up one pixel above the begin and end boxes, at y 28 and 54.
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 28)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 54)
        BtnRefreshlocation.Visible = False
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False
    End Sub
    ''' <summary>
    ''' Location layout: same range and status rows as the card-type layout, with location and its
    ''' refresh button in row three in place of card type.
    ''' </summary>
    Private Sub RadioButton10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = False
        LbVehicle_machineno.Visible = True
        LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 58)
        LbLocation.Visible = True
        LbLocation.Location = New Point(559, 84)
        LbVehicle_status.Visible = True
        LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True
        LbStatus.Location = New Point(559, 135)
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
        TxtMultibegin.Visible = True
        TxtMultibegin.Text = ""
        TxtMultibegin.Location = New Point(663, 29)
        TxtTxtMultiend.Visible = True
        TxtTxtMultiend.Text = ""
        TxtTxtMultiend.Location = New Point(663, 55)
        TxtVehicle_regis.Visible = False
        ComboVehicle_expmonth.Visible = False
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
        ' The card-type combo is reset while hidden, so a choice made in the card-type layout is
        ' back at its first entry when that layout returns.
        ComboCardtype.SelectedIndex = 0
        ComboVehicle_part.Visible = False
        ComboVehicle_brand.Visible = False
        ComboVehicle_province.Visible = False
        BtnSeekBegin.Visible = True
        BtnSeekBegin.Location = New Point(849, 28)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 54)
        BtnRefreshlocation.Visible = True
        ' The refresh button is placed at y 80 to sit level with the location combo in row three.
        BtnRefreshlocation.Location = New Point(849, 80)
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        BtnRefreshVehicle_province.Visible = False
    End Sub
    ''' <summary>
    ''' Province layout: same range and status rows, with province and its refresh button in row
    ''' three.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.CheckedChanged
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbExpmount.Visible = False

        LbVehicle_machineno.Visible = True
        LbVehicle_machineno.Location = New Point(559, 32)
        LbVehicle_machinenoend.Visible = True
        LbVehicle_machinenoend.Location = New Point(559, 58)

        LbLocation.Visible = False
        LbVehicle_status.Visible = True
        LbVehicle_status.Location = New Point(559, 110)
        LbStatus.Visible = True
        ' The status label is offset 2 pixels from its combo (135 against 133) rather than the 3
        ' used on other rows.
        LbStatus.Location = New Point(559, 135)
        LbCardtype.Visible = False
        LbVehicle_part.Visible = False
        LbVehicle_brand.Visible = False
        LbVehicle_province.Visible = True
        LbVehicle_province.Location = New Point(559, 84)
        LbVehicle_regis.Visible = False

        LbDay.Visible = False
        LbRegno.Visible = False
        TxtDaybegin.Visible = False
        TxtDaybegin.DateTime = Date.Now
        TxtDayend.Visible = False
        TxtDayend.DateTime = Date.Now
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
        ComboVehicle_brand.Visible = False
        ' Province takes row three at y 81, the position location uses in the location layout.
        ComboVehicle_province.Visible = True
        ComboVehicle_province.Location = New Point(663, 81)
        BtnSeekBegin.Visible = True

        BtnSeekBegin.Location = New Point(849, 28)
        BtnSeekEnd.Visible = True
        BtnSeekEnd.Location = New Point(849, 54)
        BtnRefreshlocation.Visible = False
        BtnRefreshvehicle_part.Visible = False
        BtnRefreshvehicle_brand.Visible = False
        ' Only the province refresh button is shown here, and all other refresh buttons stay
        ' hidden.
        BtnRefreshVehicle_province.Visible = True
        BtnRefreshVehicle_province.Location = New Point(849, 80)
    End Sub
#End Region
End Class
