' Event handlers for a stock report form that change which filter labels, inputs and seek buttons
' are visible for the chosen radio button, and that open lookup dialogs. Each seek button opens a
' modal lookup form. After the dialog closes it passes myFormParameterStrA to ShowData or
' ShowData1, so that call runs only once the user has finished with the lookup. Other radio
' buttons show or hide the card status filter, and one combo selection resets the card type combo.
Partial Public Class Frm_repcarstock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the second filter panel so that the status label, the gear selector and the end
    ''' stock combo are shown and the code, brand, month and name inputs are hidden.
    ''' </summary>
    Private Sub RadioButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton24.Click
        Lbtype2.Visible = False
        Lbtype2.Location = New System.Drawing.Point(559, 30)

        LbStatus2.Visible = True
        LbStatus2.Location = New System.Drawing.Point(559, 30)


        LbBegin2.Visible = False
        LbEnd2.Visible = False
        LbBrand2.Visible = False
        LbClass2.Visible = False
        LbLocation2.Visible = False
        LbMonth2.Visible = False
        LbOwner2.Visible = False
        LbName2.Visible = False

        LbCar_gear2.Visible = True
        ComboCar_gear2.Visible = True

        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False

        ComboCar_stock2.Visible = False
        Txtcode32.Visible = False
        ComboCar_stockend2.Visible = True
        ' Puts the end stock combo at x=663 on the row where LbStatus2 sits at x=559, so the label
        ' and the combo line up.
        ComboCar_stockend2.Location = New System.Drawing.Point(663, 27)

        BtnSeek32.Visible = False
        ComboMonth2.Visible = False
        ' The name box is cleared before it is hidden, so it keeps no text typed under an earlier
        ' layout.
        Txtname2.Text = ""
        Txtname2.Visible = False

    End Sub
    ''' <summary>
    ''' Sets up the first filter panel for a search by location and status: a start code box with
    ''' its seek button, the stock combo and the card type selector are shown, and the gear and end
    ''' code inputs are hidden.
    ''' </summary>
    Private Sub RadioButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton27.Click
        Lbtype.Visible = False

        LbStatus.Visible = True
        LbStatus.Location = New System.Drawing.Point(559, 55)


        LbBegin.Visible = False
        LbEnd.Visible = False
        LbBrand.Visible = False
        LbClass.Visible = False


        LbLocation.Visible = True
        LbLocation.Location = New System.Drawing.Point(559, 30)

        LbMonth.Visible = False
        LbOwner.Visible = False
        LbName.Visible = False


        LbCar_gear.Visible = False
        ComboCar_gear.Visible = False

        ' Both code boxes are emptied, including the end box that is hidden here, so no earlier
        ' value is left behind.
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
        LbCardtype.Visible = True
        ComboCardtype.Visible = True

    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Each checked radio button among 13, 14, 16 and 20 opens its own lookup form at screen point
    ''' (129, 101); if none of them is checked, nothing opens.
    ''' </summary>
    Private Sub BtnSeekBegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin2.Click
        If RadioButton13.Checked = True Then
            Dim FRM As New Frm_seekcarpart
            FRM.Location = New System.Drawing.Point(129, 101)
            ' ShowDialog blocks until the lookup closes, so ShowData reads the parameter only
            ' after the user's choice.
            FRM.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If

        If RadioButton14.Checked = True Then
            Dim FRM As New Frm_seekcarbrand
            FRM.Location = New System.Drawing.Point(129, 101)
            FRM.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If


        If RadioButton16.Checked = True Then
            Dim FRM As New Frm_seeklocationcode
            FRM.Location = New System.Drawing.Point(129, 101)
            FRM.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If

        If RadioButton20.Checked = True Then
            Dim FRM As New Frm_seekarhistory
            FRM.Location = New System.Drawing.Point(129, 101)
            FRM.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin.Focus()
        End If

    End Sub

    ''' <summary>
    ''' A lookup opens only when RadioButton16 is checked, and the parameter then goes to ShowData1
    ''' rather than ShowData.
    ''' </summary>
    Private Sub BtnSeekEnd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd2.Click
        If RadioButton16.Checked = True Then
            Dim FRM As New Frm_seekcarpart
            FRM.Location = New System.Drawing.Point(129, 101)
            FRM.ShowDialog(Me)
            ShowData1(myFormParameterStrA)
            TxtCodeend.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works like the end-code seek, but it is gated on RadioButton17 and puts focus on Txtcode3
    ''' afterwards.
    ''' </summary>
    Private Sub BtnSeek32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek32.Click
        If RadioButton17.Checked = True Then
            Dim FRM As New Frm_seekcarpart
            FRM.Location = New System.Drawing.Point(129, 101)
            FRM.ShowDialog(Me)
            ShowData1(myFormParameterStrA)
            Txtcode3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Radio buttons 25 and 26 hide the card status filter, and 28 and 29 show it again.
    ''' </summary>
    Private Sub RadioButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton25.Click
        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    Private Sub RadioButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton26.Click
        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    Private Sub RadioButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton28.Click
        LbCardstatus.Visible = True
        ComboCardstatus.Visible = True
    End Sub

    Private Sub RadioButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton29.Click
        LbCardstatus.Visible = True
        ComboCardstatus.Visible = True
    End Sub


    ''' <summary>
    ''' Only index 1, the second entry, resets the card type to its first entry; for example,
    ''' choosing index 0 or 2 leaves ComboCardtype as it was.
    ''' </summary>
    Private Sub ComboCar_stock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCar_stock.SelectedIndexChanged
        If ComboCar_stock.SelectedIndex = 1 Then
            ComboCardtype.SelectedIndex = 0

        End If
    End Sub


End Class
