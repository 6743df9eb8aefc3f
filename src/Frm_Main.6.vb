Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every module handler below follows the same steps in the same order: connection check,
    ''' permission, then the single-instance check. Only the form class and its name string differ.
    ''' </summary>
    Private Sub ToolsBtnRepDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepDeposit.Click
        ' n is assigned only after both the permission and single-instance checks succeed. On
        ' every early return it stays Nothing, so no form object is built for a refused or
        ' duplicate request.
        Dim n As Frm_repdeposit

        ' The connection is tested first, so a disconnected session never reaches OpenPermission,
        ' CheckForm or form creation. The user gets the warning instead.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            ' mConnectMsg is used by every handler here instead of a literal, so editing it
            ' changes all the warnings at once. The box is modal, so Exit Sub runs only after the
            ' user dismisses it.
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Any result other than "Y" ends the handler with no message, so a refused user sees
        ' nothing happen.
        If OpenPermission("Frm_repdeposit") = "Y" Then
            ' The string must match both the name given to OpenPermission and the form class. If
            ' it differs, the single-instance check looks for a different form, and each click
            ' could open another copy.
            If CheckForm("Frm_repdeposit") = False Then
                ' This is the only place the form is constructed, so its constructor never runs
                ' when permission is refused or CheckForm reports a copy already open.
                n = New Frm_repdeposit
                ' MdiParent is set before Show so the module opens as a child inside this window,
                ' not as a separate top-level window.
                n.MdiParent = Me
                ' Show is modeless, so the handler returns at once and the main window stays
                ' usable. The local n then goes out of scope, but the open child is still
                ' reachable through this window's MdiChildren.
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the Handles clause binds this handler to mnuRepService. Renaming that menu item, or
    ''' adding another control that should open the same form, means changing this clause.
    ''' </summary>
    Private Sub ToolsBtnRepService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepService.Click
        Dim n As Frm_repservice

        ' Mid takes only the first character of the status text, so "N..." blocks the module and
        ' "Y..." passes. An empty status text gives an empty string, which is not "N", so it is
        ' treated as connected and the handler goes on to OpenPermission.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The comparison is an exact string match. A result of "N", an empty string or any other
        ' value falls through to End Sub with no feedback.
        If OpenPermission("Frm_repservice") = "Y" Then
            ' Only a False result creates a form. When CheckForm returns True, this handler takes
            ' no further action itself.
            If CheckForm("Frm_repservice") = False Then
                n = New Frm_repservice
                ' Assigning MdiParent requires this form to be an MDI container; otherwise
                ' WinForms throws ArgumentException here, after the child object has already been
                ' constructed.
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnRepAppoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepAppoint.Click
        Dim n As Frm_repappoint

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' "Frm_repappoint" appears twice as a literal and once as a type name. A rename of the
        ' form class must update all three together.
        If OpenPermission("Frm_repappoint") = "Y" Then
            If CheckForm("Frm_repappoint") = False Then
                n = New Frm_repappoint
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one first checks the user code. Any code other than "NS"
    ''' returns with no feedback, not even the connection warning.
    ''' </summary>
    Private Sub ButtonItemUnregis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemUnregis.Click
        ' VB string equality treats Nothing as an empty string, so an unset myUserCode fails this
        ' test quietly instead of throwing.
        If myModule.myUserCode = "NS" Then
            ' n is declared inside the If block, so it exists only on the path where the user code
            ' matched.
            Dim n As Frm_unregister

            If Mid(DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If OpenPermission("Frm_unregister") = "Y" Then
                If CheckForm("Frm_unregister") = False Then
                    n = New Frm_unregister
                    n.MdiParent = Me
                    n.Show()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reached only through mnuPrintcontract.Click. A change to the shared check sequence must be
    ''' repeated here by hand, because no helper holds it.
    ''' </summary>
    Private Sub ToolsBtnPrintcontract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintcontract.Click
        Dim n As Frm_printcontract

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_printcontract") = "Y" Then
            If CheckForm("Frm_printcontract") = False Then
                n = New Frm_printcontract
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnPrintwaring_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintwaring.Click
        Dim n As Frm_printwaring

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The spelling "waring" is used the same way in the menu item, the class and both name
        ' strings. The strings must match the class exactly as spelled, or the permission and
        ' instance checks look up a different name.
        If OpenPermission("Frm_printwaring") = "Y" Then
            If CheckForm("Frm_printwaring") = False Then
                n = New Frm_printwaring
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnDirectmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDirectmail.Click
        Dim n As Frm_directmail

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_directmail") = "Y" Then
            If CheckForm("Frm_directmail") = False Then
                n = New Frm_directmail
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bound to ToolsBtnArcredit, not to an item with the mnu prefix. The handler's name has no
    ''' effect on wiring; only the Handles clause does.
    ''' </summary>
    Private Sub ToolsBtnArcredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArcredit.Click
        Dim n As Frm_arcredit

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_arcredit") = "Y" Then
            If CheckForm("Frm_arcredit") = False Then
                n = New Frm_arcredit
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Frm_arcredit and Frm_reparcredit are checked under different name strings, so permission and
    ''' the single-instance test are evaluated separately for each.
    ''' </summary>
    Private Sub ToolsBtnRepArcredit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepArcredit.Click
        Dim n As Frm_reparcredit

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_reparcredit") = "Y" Then
            If CheckForm("Frm_reparcredit") = False Then
                n = New Frm_reparcredit
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler is named ToolsBtnRepArcreditremain but handles mnuArcreditremain. When tracing a
    ''' menu click to its code, search by the Handles clause, not by the method name.
    ''' </summary>
    Private Sub ToolsBtnRepArcreditremain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArcreditremain.Click
        Dim n As Frm_reparcreditremain

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_reparcreditremain") = "Y" Then
            If CheckForm("Frm_reparcreditremain") = False Then
                n = New Frm_reparcreditremain
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnBilltax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBilltax.Click
        Dim n As Frm_billtax

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_billtax and Frm_billtaxcalc pass distinct strings, so a permission result for one is
        ' never reused for the other.
        If OpenPermission("Frm_billtax") = "Y" Then
            If CheckForm("Frm_billtax") = False Then
                n = New Frm_billtax
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnBilltaxcalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBilltaxcalc.Click
        Dim n As Frm_billtaxcalc

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' As in every handler here, the string passed to OpenPermission and to CheckForm is the
        ' same literal. Keep them identical when editing only one of the two calls.
        If OpenPermission("Frm_billtaxcalc") = "Y" Then
            If CheckForm("Frm_billtaxcalc") = False Then
                n = New Frm_billtaxcalc
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnPermit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnPermit.Click
        Dim n As Frm_permission

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_permission goes through OpenPermission under its own name, exactly like any other
        ' module, so it gets no special-case bypass in this handler.
        If OpenPermission("Frm_permission") = "Y" Then
            If CheckForm("Frm_permission") = False Then
                n = New Frm_permission
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnProgramlog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnProgramlog.Click
        Dim n As Frm_programlog

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_programlog follows the same gate order. A disconnected session is warned before any
        ' permission lookup is attempted.
        If OpenPermission("Frm_programlog") = "Y" Then
            If CheckForm("Frm_programlog") = False Then
                n = New Frm_programlog
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the ToolsBtn handlers, this one is named after the menu item it handles. Both naming
    ''' styles work, because only the Handles clause connects the event.
    ''' </summary>
    Private Sub mnuAssetcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAssetcode.Click
        Dim n As Frm_assetcode

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_assetcode") = "Y" Then
            If CheckForm("Frm_assetcode") = False Then
                n = New Frm_assetcode
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' mnuVehiclereg opens Frm_vehiclereg, and mnuRepvehiclereg further down opens
    ''' Frm_repvehiclereg. Each is checked under its own name, so each can be granted separately.
    ''' </summary>
    Private Sub mnuVehiclereg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVehiclereg.Click
        Dim n As Frm_vehiclereg

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_vehiclereg") = "Y" Then
            If CheckForm("Frm_vehiclereg") = False Then
                n = New Frm_vehiclereg
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub mnuRecv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRecv.Click
        Dim n As Frm_recv

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Frm_recv, Frm_open and Frm_reprecvopen each pass a different name string, so each is
        ' permission-checked and instance-checked on its own.
        If OpenPermission("Frm_recv") = "Y" Then
            If CheckForm("Frm_recv") = False Then
                n = New Frm_recv
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub mnuReasoncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReasoncode.Click
        Dim n As Frm_reasoncode

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_reasoncode") = "Y" Then
            If CheckForm("Frm_reasoncode") = False Then
                n = New Frm_reasoncode
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim n As Frm_open

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_open") = "Y" Then
            If CheckForm("Frm_open") = False Then
                n = New Frm_open
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles mnuReprecvopen differs in casing from the method name, but VB identifiers are
    ''' case-insensitive, so it binds to that field whatever the casing.
    ''' </summary>
    Private Sub mnuRepRecvopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReprecvopen.Click
        Dim n As Frm_reprecvopen

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_reprecvopen") = "Y" Then
            If CheckForm("Frm_reprecvopen") = False Then
                n = New Frm_reprecvopen
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    Private Sub mnuRepvehiclereg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepvehiclereg.Click
        Dim n As Frm_repvehiclereg

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If OpenPermission("Frm_repvehiclereg") = "Y" Then
            If CheckForm("Frm_repvehiclereg") = False Then
                n = New Frm_repvehiclereg
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A maximize request is never kept. The window is put back to Normal and the form's own sizing
    ''' is toggled instead, so successive maximize clicks alternate between SetFormMax and
    ''' SetFormMin.
    ''' </summary>
    Private Sub Frm_main_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Resize fires for every size change, including the one this handler causes by resetting
        ' WindowState. Only the Maximized state is acted on.
        If Me.WindowState = FormWindowState.Maximized Then
            ' Setting WindowState raises Resize again. That nested call sees Normal and falls
            ' through, so this does not loop.
            Me.WindowState = FormWindowState.Normal
            ' Because the flag starts False, the first maximize after start-up applies SetFormMax.
            If mFormSizeStatus Then
                ' The flag is updated only after the sizing call returns. If SetFormMin throws,
                ' mFormSizeStatus stays True, and the next maximize tries SetFormMin again.
                SetFormMin()
                mFormSizeStatus = False
            Else
                ' Trace from start-up: flag False, so the first maximize runs SetFormMax and sets
                ' True. The second runs SetFormMin and sets False. If SetFormMax throws, the flag
                ' stays False and the next maximize retries SetFormMax.
                SetFormMax()
                mFormSizeStatus = True
            End If
            ' Resizes that are not maximize requests, such as dragging an edge or minimizing,
            ' leave the flag and the sizing as they are.
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Wired to mnuPromotioncode. It passes the same three gates as the other module handlers, in
    ''' the same order.
    ''' </summary>
    Private Sub mnuPromotioncode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPromotioncode.Click
        Dim n As Frm_promotioncode

        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' A refusal here ends silently like the other handlers. Only the disconnected case above
        ' shows the user a message.
        If OpenPermission("Frm_promotioncode") = "Y" Then
            If CheckForm("Frm_promotioncode") = False Then
                n = New Frm_promotioncode
                n.MdiParent = Me
                n.Show()
            End If
        End If
    End Sub

End Class
