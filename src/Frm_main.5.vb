' Opens the main form's MDI child windows, one handler per menu item or toolbar button, plus a
' one-shot timer path that another part of the program drives through shared form-name parameters.
' Each click handler runs the same steps. It refuses with a message when the first character of
' DataStatus.Text is "N". It asks OpenPermission about the target form's name and goes on only on
' "Y". It then asks CheckForm with the same name and, only when that returns False, creates a new
' instance, makes this form its MdiParent and shows it. The name literal is the only link between
' those checks and the class that gets created, so each string must match its class.
' TimerShow_Tick reads myFormParameterStrA, myFormParameterStrB and myFormParameterStrC to decide
' which form to open and what to pass it.
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "Menu Click"

    Private Sub mnuElectronicpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElectronicpart.Click
        ' Mid takes only the first character of DataStatus.Text, so a status such as "N..." stops
        ' the handler with mConnectMsg. Any other first character lets it continue, and so does an
        ' empty text, which gives "". The same gate opens every handler in this file.
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Only the exact result "Y" opens the form. Any other value from OpenPermission ends the
        ' handler quietly, with no message from this code.
        If OpenPermission("Frm_electronicpart") = "Y" Then
            ' When CheckForm returns True for this name, this handler creates and shows nothing.
            If CheckForm("Frm_electronicpart") = False Then
                Dim frmNewInfo As New Frm_electronicpart
                ' Setting MdiParent before Show makes the new window open inside this form's MDI
                ' client area instead of as a separate top-level window.
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuElectronicbrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElectronicbrand.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The literal must stay equal to the class created below. Renaming Frm_electronicbrand
        ' means changing both strings along with the New expression.
        If OpenPermission("Frm_electronicbrand") = "Y" Then
            If CheckForm("Frm_electronicbrand") = False Then
                Dim frmNewInfo As New Frm_electronicbrand
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuElectronic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuElectronic.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Same three-step gate as the two handlers above: connection status, then permission, then
        ' the CheckForm test, in that order. A refused connection never reaches OpenPermission.
        If OpenPermission("Frm_electronic") = "Y" Then
            If CheckForm("Frm_electronic") = False Then
                Dim frmNewInfo As New Frm_electronic
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wired to a toolbar button rather than a menu item, but it runs exactly the same connection,
    ''' permission and CheckForm steps as the menu handlers.
    ''' </summary>
    Private Sub ToolsBtnArhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArhistory.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_arhistory") = "Y" Then
            If CheckForm("Frm_arhistory") = False Then
                Dim frmNewInfo As New Frm_arhistory
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuOtherpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherpart.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The permission name and the CheckForm name are the same literal. If they differed,
        ' permission would be judged for one form while duplicates were tested for another.
        If OpenPermission("Frm_otherpart") = "Y" Then
            If CheckForm("Frm_otherpart") = False Then
                Dim frmNewInfo As New Frm_otherpart
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuOtherbrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOtherbrand.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_otherbrand") = "Y" Then
            If CheckForm("Frm_otherbrand") = False Then
                Dim frmNewInfo As New Frm_otherbrand
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOther.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Nothing in this handler passes data to the new Frm_other. It opens in whatever state its
        ' own constructor and Load give it.
        If OpenPermission("Frm_other") = "Y" Then
            If CheckForm("Frm_other") = False Then
                Dim frmNewInfo As New Frm_other
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuPropertypart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPropertypart.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Same pattern as the other menu handlers. Only the literal and the class change.
        If OpenPermission("Frm_propertypart") = "Y" Then
            If CheckForm("Frm_propertypart") = False Then
                Dim frmNewInfo As New Frm_propertypart
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuLandzone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLandzone.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' If the connection gate or the permission check fails, no Frm_landzone instance is ever
        ' constructed.
        If OpenPermission("Frm_landzone") = "Y" Then
            If CheckForm("Frm_landzone") = False Then
                Dim frmNewInfo As New Frm_landzone
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub mnuProperty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProperty.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' frmNewInfo is a local. After Show, the only reference this form keeps is through the MDI
        ' parent relationship set just before.
        If OpenPermission("Frm_property") = "Y" Then
            If CheckForm("Frm_property") = False Then
                Dim frmNewInfo As New Frm_property
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnLoancard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnLoancard.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Toolbar entry point for Frm_loancard. It uses the same checks, with the name literal
        ' matching the class.
        If OpenPermission("Frm_loancard") = "Y" Then
            If CheckForm("Frm_loancard") = False Then
                Dim frmNewInfo As New Frm_loancard
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnAppoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnAppoint.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A failed OpenPermission gives no feedback here, unlike a failed connection check, which
        ' shows mConnectMsg.
        If OpenPermission("Frm_appoint") = "Y" Then
            If CheckForm("Frm_appoint") = False Then
                Dim frmNewInfo As New Frm_appoint
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnService.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Same gate order as elsewhere. Keep the connection test first so that OpenPermission is
        ' not called while the status starts with "N".
        If OpenPermission("Frm_service") = "Y" Then
            If CheckForm("Frm_service") = False Then
                Dim frmNewInfo As New Frm_service
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    Private Sub ToolsBtnReduce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnReduce.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The literal "Frm_reduce" is the key for both the permission lookup and the CheckForm
        ' test.
        If OpenPermission("Frm_reduce") = "Y" Then
            If CheckForm("Frm_reduce") = False Then
                Dim frmNewInfo As New Frm_reduce
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Runs the deferred open requested through the shared parameter fields. The target form name
    ''' comes from myFormParameterStrA; a record value for Frm_arcard and Frm_arcredit comes from
    ''' myFormParameterStrB; a link name for Frm_arcardcalulate comes from myFormParameterStrC.
    ''' </summary>
    Private Sub TimerShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShow.Tick
        ' Disabling the timer first makes each tick one-shot. Any early Exit Sub below leaves it
        ' off until something enables it again, so there is no automatic retry.
        TimerShow.Enabled = False

        ' The four branches are separate If blocks, not ElseIf. Each compares the same field to a
        ' different name, so at most one matches on a tick.
        If myFormParameterStrA = "Frm_arcardcalulate" Then
            If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
                ' This branch uses a fixed message instead of mConnectMsg. Exit Sub leaves the
                ' whole tick, not just this branch.
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' This branch goes straight to CheckForm with no OpenPermission call, unlike the other
            ' three branches in this method.
            If CheckForm("Frm_arcardcalulate") = False Then
                Dim FrmNewInfo As New Frm_arcardcalulate
                ' Only when myFormParameterStrC is "Frm_arcredit" does the new form get that name
                ' in TxtFrmlink. This happens before Show, so the value is already there when the
                ' form loads. The field is emptied only on this path; if CheckForm returned True,
                ' myFormParameterStrC keeps its value.
                If myFormParameterStrC = "Frm_arcredit" Then
                    FrmNewInfo.TxtFrmlink.Text = "Frm_arcredit"
                    myFormParameterStrC = ""
                End If
                FrmNewInfo.MdiParent = Me
                FrmNewInfo.Show()
            End If
        End If

        ' This method reads myFormParameterStrA but never changes it.
        If myFormParameterStrA = "Frm_arcard" Then
            If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Unlike the Frm_arcardcalulate branch above, this path also requires OpenPermission
            ' to return "Y".
            If OpenPermission("Frm_arcard") = "Y" Then
                If CheckForm("Frm_arcard") = False Then
                    Dim FrmNewInfo As New Frm_arcard
                    FrmNewInfo.MdiParent = Me
                    FrmNewInfo.Show()
                    ' Show comes before ShowArcard, so the form's Load has already run when
                    ' myFormParameterStrB is handed over. If CheckForm reports the form as already
                    ' open, ShowArcard is not called, and the value in myFormParameterStrB is not
                    ' applied to any window.
                    FrmNewInfo.ShowArcard(myFormParameterStrB)
                End If
            End If
        End If

        If myFormParameterStrA = "Frm_arcredit" Then
            If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            ' Mirrors the Frm_arcard branch: connection, permission, CheckForm, then create, show
            ' and pass myFormParameterStrB.
            If OpenPermission("Frm_arcredit") = "Y" Then
                If CheckForm("Frm_arcredit") = False Then
                    Dim FrmNewInfo As New Frm_arcredit
                    FrmNewInfo.MdiParent = Me
                    FrmNewInfo.Show()
                    ' As with ShowArcard, this runs after Show, so the form is loaded before it
                    ' receives the value.
                    FrmNewInfo.ShowArcredit(myFormParameterStrB)
                End If
            End If
        End If

        ' Frm_bill gets nothing from myFormParameterStrB or myFormParameterStrC. Only the name in
        ' myFormParameterStrA selects it.
        If myFormParameterStrA = "Frm_bill" Then
            If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
                MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If OpenPermission("Frm_bill") = "Y" Then
                If CheckForm("Frm_bill") = False Then
                    Dim FrmNewInfo As New Frm_bill
                    FrmNewInfo.MdiParent = Me
                    FrmNewInfo.Show()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the same class as the timer's Frm_arcard branch, but without calling ShowArcard. A
    ''' toolbar open therefore starts with no record value passed in.
    ''' </summary>
    Private Sub ToolsBtnArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnArcard.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_arcard") = "Y" Then
            If CheckForm("Frm_arcard") = False Then
                Dim frmNewInfo As New Frm_arcard
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same form as the timer's Frm_bill branch, with identical checks. The only difference is that
    ''' this one shows mConnectMsg instead of the fixed message.
    ''' </summary>
    Private Sub ToolsBtnBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnBill.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_bill") = "Y" Then
            If CheckForm("Frm_bill") = False Then
                Dim frmNewInfo As New Frm_bill
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toolbar entry for Frm_deposit, using the standard gate and the CheckForm test.
    ''' </summary>
    Private Sub ToolsBtnDeposit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDeposit.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_deposit") = "Y" Then
            If CheckForm("Frm_deposit") = False Then
                Dim frmNewInfo As New Frm_deposit
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The literal and the class are both Frm_company; keep them equal when editing.
    ''' </summary>
    Private Sub ToolsBtnCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnCompany.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_company") = "Y" Then
            If CheckForm("Frm_company") = False Then
                Dim frmNewInfo As New Frm_company
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern. Frm_docno receives no parameters from this form.
    ''' </summary>
    Private Sub ToolsBtnDocno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnDocno.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_docno") = "Y" Then
            If CheckForm("Frm_docno") = False Then
                Dim frmNewInfo As New Frm_docno
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The button name says user code, but both the checked name and the created class are
    ''' Frm_personcode. Permission is looked up under "Frm_personcode".
    ''' </summary>
    Private Sub ToolsBtnUsercode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnUsercode.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_personcode") = "Y" Then
            If CheckForm("Frm_personcode") = False Then
                Dim frmNewInfo As New Frm_personcode
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Bound by Handles to the menu item mnuRepCarstock despite the ToolsBtn prefix in its name.
    ''' The Handles clause, not the method name, decides which click runs it.
    ''' </summary>
    Private Sub ToolsBtnRepCarstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepCarstock.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_repcarstock") = "Y" Then
            If CheckForm("Frm_repcarstock") = False Then
                Dim frmNewInfo As New Frm_repcarstock
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles mnuRepElectronicstock and opens the report form Frm_repelectronicstock behind the
    ''' usual three checks.
    ''' </summary>
    Private Sub ToolsBtnRepElectronicstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepElectronicstock.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_repelectronicstock") = "Y" Then
            If CheckForm("Frm_repelectronicstock") = False Then
                Dim frmNewInfo As New Frm_repelectronicstock
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles mnuPropertystock, which lacks the Rep prefix the other report menu items use. The
    ''' form opened is Frm_reppropertystock.
    ''' </summary>
    Private Sub ToolsBtnRepPropertystock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPropertystock.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_reppropertystock") = "Y" Then
            If CheckForm("Frm_reppropertystock") = False Then
                Dim frmNewInfo As New Frm_reppropertystock
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same report pattern. The permission name and the class are both Frm_repotherstock.
    ''' </summary>
    Private Sub ToolsBtnRepOtherstock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepOtherstock.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_repotherstock") = "Y" Then
            If CheckForm("Frm_repotherstock") = False Then
                Dim frmNewInfo As New Frm_repotherstock
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The method name mentions Arcardhistory, but the literal and the class are Frm_reparhistory,
    ''' and that literal is what the permission and CheckForm steps see.
    ''' </summary>
    Private Sub ToolsBtnRepArcardhistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepArcardhistory.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_reparhistory") = "Y" Then
            If CheckForm("Frm_reparhistory") = False Then
                Dim frmNewInfo As New Frm_reparhistory
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Report entry for Frm_reploancard, wired to mnuRepLoanCard.
    ''' </summary>
    Private Sub ToolsBtnRepLoanCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepLoanCard.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_reploancard") = "Y" Then
            If CheckForm("Frm_reploancard") = False Then
                Dim frmNewInfo As New Frm_reploancard
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens Frm_reparcard. It is distinct from Frm_arcard, so a CheckForm result for one does not
    ''' block the other.
    ''' </summary>
    Private Sub ToolsBtnRepArcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepArcard.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_reparcard") = "Y" Then
            If CheckForm("Frm_reparcard") = False Then
                Dim frmNewInfo As New Frm_reparcard
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same report pattern. Frm_reparcardremain gets no parameters from this form.
    ''' </summary>
    Private Sub ToolsBtnRepArcardremain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepArcardremain.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_reparcardremain") = "Y" Then
            If CheckForm("Frm_reparcardremain") = False Then
                Dim frmNewInfo As New Frm_reparcardremain
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Report form for bills. It is separate from Frm_bill, which the toolbar and the timer open.
    ''' </summary>
    Private Sub ToolsBtnRepBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepBill.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_repbill") = "Y" Then
            If CheckForm("Frm_repbill") = False Then
                Dim frmNewInfo As New Frm_repbill
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The last report handler follows the same pattern: connection gate, then
    ''' OpenPermission("Frm_repbilltax") = "Y", then CheckForm False before creating and showing the
    ''' child.
    ''' </summary>
    Private Sub ToolsBtnRepBilltax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepBilltax.Click
        If Mid(Me.DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If OpenPermission("Frm_repbilltax") = "Y" Then
            If CheckForm("Frm_repbilltax") = False Then
                Dim frmNewInfo As New Frm_repbilltax
                frmNewInfo.MdiParent = Me
                frmNewInfo.Show()
            End If
        End If
    End Sub


End Class
