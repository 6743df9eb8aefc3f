' Resets a stock report's filter panel to its default state and drives the lookup buttons that
' pick codes for it. ClearText applies the same reset to two parallel control sets, the second
' named with a trailing 2, and then selects default radio buttons and the current year. Each seek
' button opens a modal search dialog chosen by the checked radio button. Once the dialog closes,
' it passes myFormParameterStrA to ShowData or ShowData1.
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the type and status labels, the begin code box and its seek button stay visible, pinned
    ''' at fixed coordinates. Every range, month, name and gear control is hidden, and its text or
    ''' selection is cleared.
    ''' </summary>
    Private Sub ClearText()

        Lbtype.Visible = True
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
        ' Setting SelectedIndex to 0 requires each combo to hold at least one item, or WinForms
        ' throws ArgumentOutOfRangeException.
        ComboCar_gear.SelectedIndex = 0
        TxtCodebegin.Text = ""
        TxtCodebegin.Visible = True
        BtnSeekBegin.Visible = True
        TxtCodeend.Text = ""
        TxtCodeend.Visible = False
        BtnSeekEnd.Visible = False
        ComboCar_stock.Visible = True
        ComboCar_stock.SelectedIndex = 0
        Txtcode3.Visible = False
        ComboCar_stockend.Visible = False
        ComboCar_stockend.SelectedIndex = 0
        BtnSeek3.Visible = False
        ComboMonth.Visible = False
        ComboMonth.SelectedIndex = 0
        Txtname.Visible = False
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0

        ' The second set repeats the first at the same positions (559,30 and 559,55).
        Lbtype2.Visible = True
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
        ComboCar_gear2.SelectedIndex = 0
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False
        ComboCar_stock2.Visible = True
        ComboCar_stock2.SelectedIndex = 0
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = False
        ComboCar_stockend2.SelectedIndex = 0
        BtnSeek32.Visible = False
        ComboMonth2.Visible = False
        ComboMonth2.SelectedIndex = 0
        Txtname2.Visible = False
        RadioButton13.Checked = True
        LbYear.Visible = True
        TxtYear.Visible = True
        ' Seeded from the system clock, so the default year is the current calendar year.
        TxtYear.Value = Year(Date.Now)
        RadioButton25.Checked = True

        ProgressBar.Value = 0

        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0

        ' With RadioButton1 checked, BtnSeekBegin opens the part lookup by default.
        RadioButton1.Checked = True

        TxtCodebegin.Focus()

    End Sub

    ''' <summary>
    ''' The tests are separate Ifs, not ElseIf, so every matching branch runs in turn. If none is
    ''' checked, the click does nothing.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click
        If RadioButton1.Checked = True Then
            Dim obj As New Frm_seekcarpart
            obj.Location = New Point(129, 101)
            ' ShowDialog blocks until the dialog closes, so ShowData reads myFormParameterStrA
            ' only afterwards.
            obj.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton2.Checked = True Then
            Dim obj As New Frm_seekcarbrand
            obj.Location = New Point(129, 101)
            obj.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        ' RadioButton4 and RadioButton27 share the location lookup for the begin code.
        If RadioButton4.Checked = True Or RadioButton27.Checked = True Then
            Dim obj As New Frm_seeklocationcode
            obj.Location = New Point(129, 101)
            obj.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
        If RadioButton8.Checked = True Then
            Dim obj As New Frm_seekarhistory
            obj.Location = New Point(129, 101)
            obj.ShowDialog(Me)
            Call ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when RadioButton4 is checked. It opens the part lookup and loads the result
    ''' through ShowData1 instead of ShowData, then focuses the end code box.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton4.Checked = True Then
            Dim obj As New Frm_seekcarpart
            obj.Location = New Point(129, 101)
            obj.ShowDialog(Me)
            Call ShowData1(myFormParameterStrA)
            TxtCodeend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when RadioButton5 is checked, reusing the part lookup and ShowData1 before
    ''' focusing Txtcode3.
    ''' </summary>
    Private Sub BtnSeek3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek3.Click
        If RadioButton5.Checked = True Then
            Dim obj As New Frm_seekcarpart
            obj.Location = New Point(129, 101)
            obj.ShowDialog(Me)
            Call ShowData1(myFormParameterStrA)
            Txtcode3.Focus()
        End If
    End Sub

End Class
