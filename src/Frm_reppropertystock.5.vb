' Switches the layout of a stock report form's selection panels when radio buttons are clicked.
' RadioButton1 to 5 and 13 set up the first frame, and RadioButton6 to 10 set up the second. Each
' of these handlers resets its frame's code boxes, stock combo and captions to one layout: a
' single code with its search button, a begin/end range, or nothing shown. The stock row moves
' down when the range row is visible. RadioButton11, 12 and 14 only toggle the card status
' controls, and picking stock entry 1 in the first frame resets the card type combo.
Partial Public Class Frm_reppropertystock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single-code layout for frame 1 with the product-type caption: only the begin box and its
    ''' search button show, so the stock row sits at y 55, one row higher than in the range layouts
    ''' at y 81.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        'Frame 1
        'Codification
        LbBegin1.Visible = False
        ' Clearing both boxes, including the hidden end box, stops a code typed under an earlier
        ' layout from carrying over into this one.
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True
        LbEnd1.Visible = False
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        'Stock
        ComboStock1.Visible = True
        ' ComboStock1 must hold at least one item, because setting SelectedIndex to 0 on an empty
        ' combo throws ArgumentOutOfRangeException. If the index changes here,
        ' ComboStock1_SelectedIndexChanged runs but leaves the card type alone, since 0 is not 1.
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 58)
        'Pdtype
        LbPdtype1.Visible = True
        ' The product-type and land captions share the point (559, 31), and each frame 1 layout
        ' shows at most one of them.
        LbPdtype1.Location = New Point(559, 31)
        'Stateland
        LbLand1.Visible = False
        'Focus
        TxtCodebegin1.Focus()
        ' Only the RadioButton13 layout shows the card type controls, so every other frame 1
        ' layout hides them.
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Same as RadioButton1, except that the land caption takes the product-type caption's place at
    ''' (559, 31).
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        'Frame 1
        'Codification
        LbBegin1.Visible = False
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True
        LbEnd1.Visible = False
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        'Stock
        ComboStock1.Visible = True
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 58)
        'Pdtype
        LbPdtype1.Visible = False
        'Stateland
        LbLand1.Visible = True
        LbLand1.Location = New Point(559, 31)
        'Focus
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Range layout for frame 1: the begin and end boxes show with their captions and search
    ''' buttons. The stock combo and caption move to y 81 and 84 so they sit below the end row.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        'Frame 1
        'Codification
        LbBegin1.Visible = True
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True
        LbEnd1.Visible = True
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = True
        BtnSeekEnd1.Visible = True
        'Stock
        ComboStock1.Visible = True
        ComboStock1.SelectedIndex = 0
        ' The combo stays 104 pixels right of its caption and 3 pixels above it, the same offset
        ' as the single-code layout (663 against 559, 81 against 84).
        ComboStock1.Location = New Point(663, 81)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 84)
        'Pdtype
        LbPdtype1.Visible = False
        'Stateland
        LbLand1.Visible = False
        'Focus
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Hides every frame 1 selection control. No locations are set because nothing is visible, and
    ''' every layout that shows the stock row places it again.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        'Frame 1
        'Codification
        LbBegin1.Visible = False
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = False
        BtnSeekBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        'Stock
        ComboStock1.Visible = False
        ComboStock1.SelectedIndex = 0
        LbStock1.Visible = False
        'Pdtype
        LbPdtype1.Visible = False
        'Stateland
        LbLand1.Visible = False
        'Focus
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Same as RadioButton3: a range layout with neither caption at (559, 31).
    ''' </summary>
    Private Sub RadioButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        'Frame 1
        'Codification
        LbBegin1.Visible = True
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True
        LbEnd1.Visible = True
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = True
        BtnSeekEnd1.Visible = True
        'Stock
        ComboStock1.Visible = True
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 81)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 84)
        'Pdtype
        LbPdtype1.Visible = False
        'Stateland
        LbLand1.Visible = False
        'Focus
        TxtCodebegin1.Focus()
        LbCardtype.Visible = False
        ComboCardtype.Visible = False

    End Sub

    ''' <summary>
    ''' Frame 2 counterpart of RadioButton1, working on the controls ending in 2. The frame 2
    ''' handlers never touch the card type controls.
    ''' </summary>
    Private Sub RadioButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        'Frame 2
        'Codification
        LbBegin2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        LbEnd2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False
        'Stock
        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55)
        LbStock2.Visible = True
        LbStock2.Location = New Point(559, 58)
        'Pdtype
        LbPdtype2.Visible = True
        LbPdtype2.Location = New Point(559, 31)
        'Stateland
        LbLand2.Visible = False
        'Focus
        TxtCodebegin2.Focus()

    End Sub

    ''' <summary>
    ''' Frame 2 counterpart of RadioButton2, showing the land caption instead of the product-type
    ''' caption.
    ''' </summary>
    Private Sub RadioButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        'Frame 2
        'Codification
        LbBegin2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        LbEnd2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False
        'Stock
        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55)
        LbStock2.Visible = True
        LbStock2.Location = New Point(559, 58)
        'Pdtype
        LbPdtype2.Visible = False
        'Stateland
        LbLand2.Visible = True
        LbLand2.Location = New Point(559, 31)
        'Focus
        TxtCodebegin2.Focus()

    End Sub

    ''' <summary>
    ''' Frame 2 range layout, using the same coordinates as RadioButton3 so both frames line up.
    ''' </summary>
    Private Sub RadioButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        'Frame 2
        'Codification
        LbBegin2.Visible = True
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        LbEnd2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = True
        BtnSeekEnd2.Visible = True
        'Stock
        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 81)
        LbStock2.Visible = True
        LbStock2.Location = New Point(559, 84)
        'Pdtype
        LbPdtype2.Visible = False
        'Stateland
        LbLand2.Visible = False
        'Focus
        TxtCodebegin2.Focus()

    End Sub

    ''' <summary>
    ''' Hides all frame 2 selection controls, as RadioButton4 does for frame 1.
    ''' </summary>
    Private Sub RadioButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
        'Frame 2
        'Codification
        LbBegin2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = False
        BtnSeekBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False
        'Stock
        ComboStock2.Visible = False
        ComboStock2.SelectedIndex = 0
        LbStock2.Visible = False
        'Pdtype
        LbPdtype2.Visible = False
        'Stateland
        LbLand2.Visible = False
        'Focus
        TxtCodebegin2.Focus()

    End Sub

    ''' <summary>
    ''' Gives the same layout as RadioButton8.
    ''' </summary>
    Private Sub RadioButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton10.Click
        'Frame 2
        'Codification
        LbBegin2.Visible = True
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        LbEnd2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = True
        BtnSeekEnd2.Visible = True
        'Stock
        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 81)
        LbStock2.Visible = True
        LbStock2.Location = New Point(559, 84)
        'Pdtype
        LbPdtype2.Visible = False
        'Stateland
        LbLand2.Visible = False
        'Focus
        TxtCodebegin2.Focus()

    End Sub

    ''' <summary>
    ''' Closes the report form from the toolbar's exit item.
    ''' </summary>
    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    Private Sub LbYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbYear.Click

    End Sub

    ''' <summary>
    ''' Single-code layout with the land caption, like RadioButton2, plus the card type caption and
    ''' combo, which no other handler shows.
    ''' </summary>
    Private Sub RadioButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.Click
        'Frame 1
        'Codification
        LbBegin1.Visible = False
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True
        LbEnd1.Visible = False
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        'Stock
        ComboStock1.Visible = True
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 58)
        'Pdtype
        LbPdtype1.Visible = False
        LbPdtype1.Location = New Point(559, 31)
        'State land
        LbLand1.Visible = True
        LbLand1.Location = New Point(559, 31)
        'Focus
        TxtCodebegin1.Focus()
        ' ComboStock1 was just set to entry 0, so any card type chosen earlier is kept. Only
        ' selecting stock entry 1 resets it.
        LbCardtype.Visible = True
        ComboCardtype.Visible = True


    End Sub

    ''' <summary>
    ''' RadioButton11 and 12 hide the card status caption and combo, and RadioButton14 shows them.
    ''' None of the three changes either frame.
    ''' </summary>
    Private Sub RadioButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton11.Click
        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    Private Sub RadioButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton12.Click
        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
    End Sub

    Private Sub RadioButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton14.Click
        LbCardstatus.Visible = True
        ComboCardstatus.Visible = True
    End Sub

    ''' <summary>
    ''' Runs whenever ComboStock1's index changes, including when the layout handlers set it to 0.
    ''' Choosing entry 1 returns the card type combo to its first entry, and any other entry leaves
    ''' it unchanged. ComboCardtype must hold at least one item for this to work.
    ''' </summary>
    Private Sub ComboStock1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboStock1.SelectedIndexChanged

        If ComboStock1.SelectedIndex = 1 Then
            ComboCardtype.SelectedIndex = 0
        End If

    End Sub

End Class
