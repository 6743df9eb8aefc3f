' Reconfigures the filter area of this form when the user picks a report option, and turns a month
' number into a month name. Each radio button's Click handler shows, hides, clears and repositions
' a fixed set of labels, text boxes, seek buttons and combo boxes, so that only the inputs for the
' chosen option are visible. The handlers form three independent groups. RadioButton1 to 9 drive
' the unsuffixed controls, RadioButton10 to 18 drive a matching set whose names end in 2, and
' RadioButton19 to 25 drive the year, day and third status controls. CheckMonth hands its result
' back through the form-level mDes field rather than a return value, so it must run before mDes is
' read.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Export
Imports System.Management
Imports MySql.Data.MySqlClient
Partial Public Class Frm_reparcard
    Inherits System.Windows.Forms.Form

#Region "GoFoward"
    ''' <summary>
    ''' Writes the month name for SeekMonth into mDes. It uses the Thai names only when
    ''' myModule.myLanguage equals "TH", and the English names for any other value. The checks are
    ''' separate If blocks, so all twelve are tested on every call, but at most one can match
    ''' because each compares against a different constant. For example, SeekMonth = 3 with a
    ''' language other than TH sets mDes to March. A SeekMonth outside 1 to 12 matches nothing and
    ''' leaves mDes holding its previous value, so a bad month cannot be told apart from an earlier
    ''' result.
    ''' </summary>
    Private Sub CheckMonth(ByVal SeekMonth As Integer)
        If myModule.myLanguage = "TH" Then
            If SeekMonth = 1 Then
                mDes = "มกราคม"
            End If
            If SeekMonth = 2 Then
                mDes = "กุมภาพันธ์"
            End If
            If SeekMonth = 3 Then
                mDes = "มีนาคม"
            End If
            If SeekMonth = 4 Then
                mDes = "เมษายน"
            End If
            If SeekMonth = 5 Then
                mDes = "พฤษภาคม"
            End If
            If SeekMonth = 6 Then
                mDes = "มิถุนายน"
            End If
            If SeekMonth = 7 Then
                mDes = "กรกฎาคม"
            End If
            If SeekMonth = 8 Then
                mDes = "สิงหาคม"
            End If
            If SeekMonth = 9 Then
                mDes = "กันยายน"
            End If
            If SeekMonth = 10 Then
                mDes = "ตุลาคม"
            End If
            If SeekMonth = 11 Then
                mDes = "พฤศจิกายน"
            End If
            If SeekMonth = 12 Then
                mDes = "ธันวาคม"
            End If
        Else
            If SeekMonth = 1 Then
                mDes = "January"
            End If
            If SeekMonth = 2 Then
                mDes = "February"
            End If
            If SeekMonth = 3 Then
                mDes = "March"
            End If
            If SeekMonth = 4 Then
                mDes = "April"
            End If
            If SeekMonth = 5 Then
                mDes = "May"
            End If
            If SeekMonth = 6 Then
                mDes = "June"
            End If
            If SeekMonth = 7 Then
                mDes = "July"
            End If
            If SeekMonth = 8 Then
                mDes = "August"
            End If
            If SeekMonth = 9 Then
                mDes = "September"
            End If
            If SeekMonth = 10 Then
                mDes = "October"
            End If
            If SeekMonth = 11 Then
                mDes = "November"
            End If
            If SeekMonth = 12 Then
                mDes = "December"
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' These handlers are wired to Click, not CheckedChanged. The layout therefore changes only
    ''' when the button is clicked by the user or through PerformClick; setting Checked from code
    ''' leaves the controls as they were. Click also fires when the user clicks a button that is
    ''' already checked, so the whole layout, including the clearing below, is re-applied.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' Date-range layout: the begin and end day inputs are shown together with the two combos,
        ' and the code range inputs are hidden. RadioButton6 applies exactly the same settings, so
        ' any layout change made here must be repeated there.
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbTranstax.Visible = True
        LbStatus.Visible = True
        ' Both code boxes are emptied on every click, so switching options always discards codes
        ' typed earlier, even for options that show the boxes again.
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
        ' The two day rows occupy the top of the area, so the tax and status rows are pushed down
        ' to label y 85 and 112. The combos sit 3 pixels higher, at 82 and 109, so that their text
        ' lines up with the labels. In every handler of the first two groups the labels stay at x
        ' 559 and the combos at x 663; only the y values change.
        LbTranstax.Location = New System.Drawing.Point(559, 85)
        LbStatus.Location = New System.Drawing.Point(559, 112)

        ComboArtype.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus.Location = New System.Drawing.Point(663, 109)

        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = False
        LbContractno.Visible = False
        ' Every handler in this group and in the next hides ComboTaxcalctype and its label, so
        ' none of these options ever shows them.
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' No day or code inputs are shown, so the tax and status rows move to the top of the area,
    ''' with labels at y 33 and 59 and combos at y 30 and 55.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        LbTranstax.Location = New System.Drawing.Point(559, 33)
        LbStatus.Location = New System.Drawing.Point(559, 59)

        ComboArtype.Location = New System.Drawing.Point(663, 30)
        ComboCardstatus.Location = New System.Drawing.Point(663, 55)

        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' Code-range layout: only the two code boxes, their seek buttons and the begin and end code
    ''' labels are visible. The tax and status combos are hidden, so this handler does not move
    ''' them. Every handler that shows them again sets their Location itself, which keeps their
    ''' position independent of whichever option was clicked before.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = False
        LbStatus.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = False
        ComboCardstatus.Visible = False
        ComboStgroup.Visible = False
        LbBegincode.Visible = True
        LbEndcode.Visible = True
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' ComboStgroup and the LbType label form a single row at the top. That is why the tax and
    ''' status rows start one row lower than in the RadioButton2 layout, at label y 59 and 85 and
    ''' combo y 56 and 82. This handler never moves ComboStgroup itself.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = False
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = True
        LbTranstax.Location = New System.Drawing.Point(559, 59)
        LbStatus.Location = New System.Drawing.Point(559, 85)

        ComboArtype.Location = New System.Drawing.Point(663, 56)
        ComboCardstatus.Location = New System.Drawing.Point(663, 82)
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = True
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' Single-code layout: only the first code box and its seek button are shown, labelled by
    ''' LbContractno instead of the begin and end code labels. One input row sits above the tax and
    ''' status rows, so they take the same one-row-down positions as in RadioButton4.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = False
        BtnSeek1.Visible = True
        BtnSeek2.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        LbTranstax.Location = New System.Drawing.Point(559, 59)
        LbStatus.Location = New System.Drawing.Point(559, 85)

        ComboArtype.Location = New System.Drawing.Point(663, 56)
        ComboCardstatus.Location = New System.Drawing.Point(663, 82)
        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = False
        LbContractno.Visible = True
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' Same settings as RadioButton1, value for value, including the lower tax and status positions
    ''' used when the day rows are visible.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbTranstax.Visible = True
        LbStatus.Visible = True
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
        LbTranstax.Location = New System.Drawing.Point(559, 85)
        LbStatus.Location = New System.Drawing.Point(559, 112)

        ComboArtype.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus.Location = New System.Drawing.Point(663, 109)

        LbBegincode.Visible = False
        LbEndcode.Visible = False
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' Code range combined with the tax and status filters. The code row takes the place of the
    ''' date rows, so the tax and status rows use the same lower positions as RadioButton1 (labels
    ''' at 85 and 112). RadioButton8 and RadioButton9 repeat this handler exactly, so all three must
    ''' be kept in step.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        LbTranstax.Location = New System.Drawing.Point(559, 85)
        LbStatus.Location = New System.Drawing.Point(559, 112)

        ComboArtype.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus.Location = New System.Drawing.Point(663, 109)
        LbBegincode.Visible = True
        LbEndcode.Visible = True
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' Identical to RadioButton7: both code boxes and seek buttons, plus the tax and status filters
    ''' at the lower positions.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        LbTranstax.Location = New System.Drawing.Point(559, 85)
        LbStatus.Location = New System.Drawing.Point(559, 112)

        ComboArtype.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus.Location = New System.Drawing.Point(663, 109)
        LbBegincode.Visible = True
        LbEndcode.Visible = True
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' Identical to RadioButton7 and RadioButton8, so a change to any one of the three layouts
    ''' needs the same change in the others.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbTranstax.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        TxtCode2.Text = ""
        TxtCode2.Visible = True
        BtnSeek1.Visible = True
        BtnSeek2.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboStgroup.Visible = False
        LbTranstax.Location = New System.Drawing.Point(559, 85)
        LbStatus.Location = New System.Drawing.Point(559, 112)

        ComboArtype.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus.Location = New System.Drawing.Point(663, 109)
        LbBegincode.Visible = True
        LbEndcode.Visible = True
        LbType.Visible = False
        LbContractno.Visible = False
        ComboTaxcalctype.Visible = False
        LbTaxcalctype.Visible = False
    End Sub
    ''' <summary>
    ''' The second group mirrors the first. RadioButton10 to 18 apply the layouts of RadioButton1 to
    ''' 9, in the same order and with the same coordinates, to the controls whose names end in 2.
    ''' The two groups share no controls, so a click in one never disturbs the other. This handler
    ''' is the date-range layout, matching RadioButton1 and RadioButton15.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        LbBeginday2.Visible = True
        LbEndday2.Visible = True
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        ' As in the first group, both code boxes are cleared on each click, including a repeat
        ' click on the checked button.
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
        LbTranstax2.Location = New System.Drawing.Point(559, 85)
        LbStatus2.Location = New System.Drawing.Point(559, 112)

        ComboArtype2.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 109)

        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton2: with no day or code rows, the tax and status rows move to the top
    ''' (labels at y 33 and 59, combos at y 30 and 55).
    ''' </summary>
    Private Sub RadioButton11__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = False
        TxtCode22.Text = ""
        TxtCode22.Visible = False
        BtnSeek12.Visible = False
        BtnSeek22.Visible = False
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        LbTranstax2.Location = New System.Drawing.Point(559, 33)
        LbStatus2.Location = New System.Drawing.Point(559, 59)

        ComboArtype2.Location = New System.Drawing.Point(663, 30)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 55)

        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton3: only the code range inputs are shown. The hidden combos are left where
    ''' they are, because every handler that shows them sets their position again.
    ''' </summary>
    Private Sub RadioButton12__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = False
        LbStatus2.Visible = False
        TxtCode12.Text = ""
        TxtCode12.Visible = True
        TxtCode22.Text = ""
        TxtCode22.Visible = True
        BtnSeek12.Visible = True
        BtnSeek22.Visible = True
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = False
        ComboCardstatus2.Visible = False
        ComboStgroup2.Visible = False
        LbBegincode2.Visible = True
        LbEndcode2.Visible = True
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton4: ComboStgroup2 with LbType2 takes the top row, which pushes the tax and
    ''' status rows down one row to label y 59 and 85.
    ''' </summary>
    Private Sub RadioButton13__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = False
        TxtCode22.Text = ""
        TxtCode22.Visible = False
        BtnSeek12.Visible = False
        BtnSeek22.Visible = False
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = True
        LbTranstax2.Location = New System.Drawing.Point(559, 59)
        LbStatus2.Location = New System.Drawing.Point(559, 85)

        ComboArtype2.Location = New System.Drawing.Point(663, 56)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 82)
        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = True
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton5: only the first code box and its seek button are shown, labelled by
    ''' LbContractno2, with the tax and status rows one row down.
    ''' </summary>
    Private Sub RadioButton14__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = True
        TxtCode22.Text = ""
        TxtCode22.Visible = False
        BtnSeek12.Visible = True
        BtnSeek22.Visible = False
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        LbTranstax2.Location = New System.Drawing.Point(559, 59)
        LbStatus2.Location = New System.Drawing.Point(559, 85)

        ComboArtype2.Location = New System.Drawing.Point(663, 56)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 82)
        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = False
        LbContractno2.Visible = True
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Same settings as RadioButton10, matching the first group's RadioButton6.
    ''' </summary>
    Private Sub RadioButton15__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton15.Click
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
        LbTranstax2.Location = New System.Drawing.Point(559, 85)
        LbStatus2.Location = New System.Drawing.Point(559, 112)

        ComboArtype2.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 109)

        LbBegincode2.Visible = False
        LbEndcode2.Visible = False
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Mirrors RadioButton7: the code range plus the tax and status filters, at the lower positions
    ''' used when an input row sits above them. RadioButton17 and RadioButton18 are identical to
    ''' this handler.
    ''' </summary>
    Private Sub RadioButton16__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = True
        TxtCode22.Text = ""
        TxtCode22.Visible = True
        BtnSeek12.Visible = True
        BtnSeek22.Visible = True
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        LbTranstax2.Location = New System.Drawing.Point(559, 85)
        LbStatus2.Location = New System.Drawing.Point(559, 112)

        ComboArtype2.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 109)
        LbBegincode2.Visible = True
        LbEndcode2.Visible = True
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Identical to RadioButton16; keep these handlers in step when changing the layout.
    ''' </summary>
    Private Sub RadioButton17__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton17.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = True
        TxtCode22.Text = ""
        TxtCode22.Visible = True
        BtnSeek12.Visible = True
        BtnSeek22.Visible = True
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        LbTranstax2.Location = New System.Drawing.Point(559, 85)
        LbStatus2.Location = New System.Drawing.Point(559, 112)

        ComboArtype2.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 109)
        LbBegincode2.Visible = True
        LbEndcode2.Visible = True
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub
    ''' <summary>
    ''' Identical to RadioButton16 and RadioButton17.
    ''' </summary>
    Private Sub RadioButton18__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton18.Click
        LbBeginday2.Visible = False
        LbEndday2.Visible = False
        LbTranstax2.Visible = True
        LbStatus2.Visible = True
        TxtCode12.Text = ""
        TxtCode12.Visible = True
        TxtCode22.Text = ""
        TxtCode22.Visible = True
        BtnSeek12.Visible = True
        BtnSeek22.Visible = True
        Txtdaybegin2.Visible = False
        Txtdayend2.Visible = False
        ComboArtype2.Visible = True
        ComboCardstatus2.Visible = True
        ComboStgroup2.Visible = False
        LbTranstax2.Location = New System.Drawing.Point(559, 85)
        LbStatus2.Location = New System.Drawing.Point(559, 112)

        ComboArtype2.Location = New System.Drawing.Point(663, 82)
        ComboCardstatus2.Location = New System.Drawing.Point(663, 109)
        LbBegincode2.Visible = True
        LbEndcode2.Visible = True
        LbType2.Visible = False
        LbContractno2.Visible = False
        ComboTaxcalctype2.Visible = False
        LbTaxcalctype2.Visible = False
    End Sub

    ''' <summary>
    ''' The third group only toggles visibility of the year, day and status inputs, and moves
    ''' nothing except the status pair. This option shows just the year box and its label.
    ''' RadioButton21 ends in the same state, setting the same properties in a different order.
    ''' </summary>
    Private Sub RadioButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.Click
        LbYear.Visible = True
        LbDay.Visible = False
        TxtYear.Visible = True
        TxtDay.Visible = False
        LbStatus3.Visible = False
        ComboCardstatus3.Visible = False
    End Sub

    ''' <summary>
    ''' Day box only: the year box and the status combo are hidden.
    ''' </summary>
    Private Sub RadioButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton20.Click
        LbYear.Visible = False
        LbDay.Visible = True
        LbStatus3.Visible = False
        TxtYear.Visible = False
        TxtDay.Visible = True
        ComboCardstatus3.Visible = False
    End Sub

    ''' <summary>
    ''' Same final state as RadioButton19: the year box is shown and the day and status inputs are
    ''' hidden.
    ''' </summary>
    Private Sub RadioButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton21.Click
        LbYear.Visible = True
        LbDay.Visible = False
        LbStatus3.Visible = False
        TxtYear.Visible = True
        TxtDay.Visible = False
        ComboCardstatus3.Visible = False
    End Sub

    ''' <summary>
    ''' Hides every input of the third group, so this option takes no extra filter values.
    ''' </summary>
    Private Sub RadioButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton22.Click
        LbYear.Visible = False
        LbStatus3.Visible = False
        LbDay.Visible = False
        TxtYear.Visible = False
        TxtDay.Visible = False
        LbStatus3.Visible = False
        ComboCardstatus3.Visible = False
    End Sub

    ''' <summary>
    ''' Status only. No year row is shown above it, so the status combo goes in the top row at y 29,
    ''' with its label at y 32, 3 pixels lower so that the texts line up.
    ''' </summary>
    Private Sub RadioButton23__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton23.Click
        LbYear.Visible = False
        LbStatus3.Visible = True
        LbDay.Visible = False
        TxtYear.Visible = False
        TxtDay.Visible = False
        ComboCardstatus3.Visible = True
        ' Resets the status choice to the first item on every click, discarding any earlier
        ' selection. The combo must already hold at least one item, because setting index 0 on an
        ' empty ComboBox throws ArgumentOutOfRangeException.
        ComboCardstatus3.SelectedIndex = 0
        ComboCardstatus3.Location = New System.Drawing.Point(663, 29)
        LbStatus3.Location = New System.Drawing.Point(559, 32)
    End Sub

    ''' <summary>
    ''' Year plus status. The year row is shown above, so the status pair drops one row to combo y
    ''' 55 and label y 58, which is 26 pixels below the RadioButton23 position.
    ''' </summary>
    Private Sub RadioButton24__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.Click
        LbYear.Visible = True
        LbStatus3.Visible = True
        LbDay.Visible = False
        TxtYear.Visible = True
        TxtDay.Visible = False
        ComboCardstatus3.Visible = True
        ' Same reset to the first status item as RadioButton23, with the same requirement that the
        ' combo is not empty.
        ComboCardstatus3.SelectedIndex = 0
        ComboCardstatus3.Location = New System.Drawing.Point(663, 55)
        LbStatus3.Location = New System.Drawing.Point(559, 58)
    End Sub

    ''' <summary>
    ''' Repeats RadioButton23 exactly: status only, in the top row, with the selection reset to the
    ''' first item.
    ''' </summary>
    Private Sub RadioButton25__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton25.Click
        LbYear.Visible = False
        LbStatus3.Visible = True
        LbDay.Visible = False
        TxtYear.Visible = False
        TxtDay.Visible = False
        ComboCardstatus3.Visible = True
        ComboCardstatus3.SelectedIndex = 0
        ComboCardstatus3.Location = New System.Drawing.Point(663, 29)
        LbStatus3.Location = New System.Drawing.Point(559, 32)
    End Sub

End Class
