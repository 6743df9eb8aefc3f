' Localizes the main form and handles its keyboard shortcuts. SetLanguage maps the code in
' myLanguage to a report folder (myReportPath) and a flag image on the language button, then
' ReadLanguageFile applies the matching captions. ReadLanguageFile reads a comma-separated file
' named after this form and sets the captions of menu items, buttons, ribbon tabs and tool
' buttons, plus two message strings. ShowLang is polled by a timer and calls SetLanguage only when
' myLanguage has changed since the last call. The KeyDown handler opens the language, activation,
' CPU-id and unregister dialogs through key combinations, some of them gated by myVersion or
' myUserCode.
Imports System.IO
Imports System.Data.Odbc
Imports DevExpress.XtraCharts
Imports System.Drawing
Imports System.Management
Imports DevComponents.DotNetBar

Partial Public Class Frm_main
    Inherits Form

    ''' <summary>
    ''' Maps the language code to a report folder and a flag image, then reloads captions. Only
    ''' "TH", "EN" and "OT" are matched. For any other value, myReportPath and the image keep their
    ''' previous values, yet ReadLanguageFile still runs and, as its own comment notes, blanks the
    ''' listed captions.
    ''' </summary>
    Private Sub SetLanguage()
        If myLanguage = "TH" Then
            myReportPath = Application.StartupPath & "\ReportsTH"
            ' Image.FromFile throws if the png is missing from the Language folder under the
            ' startup path, and ReadLanguageFile is then never reached for that call.
            ControlBtnLang.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Language", "th.png"))
        End If
        If myLanguage = "EN" Then
            myReportPath = Application.StartupPath & "\ReportsEN"
            ControlBtnLang.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Language", "us.png"))
        End If
        If myLanguage = "OT" Then
            myReportPath = Application.StartupPath & "\ReportsOT"
            ControlBtnLang.Image = Image.FromFile(IO.Path.Combine(Application.StartupPath, "Language", "ot.png"))

        End If
        ' This runs after the path and image are set, so the captions follow the same language
        ' code that chose them.
        Call ReadLanguageFile()
    End Sub
    ''' <summary>
    ''' TimerShowLang calls this every 1.5 s: the status bar shows myLanguage, and when
    ''' Frm_setlanguage has changed it the captions are read again.
    ''' </summary>
    Public Sub ShowLang()
        ' The status label doubles as the record of the last language applied. Repeated timer
        ' ticks with an unchanged myLanguage leave here without touching files or images.
        If LangStatus.Text = myLanguage Then Exit Sub
        ' The label is updated before SetLanguage runs. If SetLanguage throws, the next tick sees
        ' the label equal to myLanguage and does not retry the same language.
        LangStatus.Text = myLanguage
        Call SetLanguage()
    End Sub
    ''' <summary>
    ''' Reads Language\&lt;form name&gt;.ns under the startup path, one comma-separated record per
    ''' line. Field 0 is a kind (MNU, BTN, RTI, TBN or MSG), field 1 is a control or message name,
    ''' and fields 3 to 5 hold the TH, EN and OT captions; field 2 is not read here. A missing file
    ''' leaves every caption unchanged. Lines with an unknown kind or name are skipped, and if a
    ''' name appears twice the later line wins.
    ''' </summary>
    Private Sub ReadLanguageFile()
        Dim myfile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not System.IO.File.Exists(myfile) Then
            Exit Sub
        End If
        ' The reader is disposed in the Finally block, and there is no Catch. A parse error, such
        ' as a line too short for the current language, therefore propagates to SetLanguage and
        ' ShowLang. Captions already set by earlier lines stay in place.
        Dim sr As StreamReader = File.OpenText(myfile)
        Dim sLine As String
        Dim myArr() As String
        Dim mStr As String
        Dim mCaption As String
        Try
            sLine = (sr.ReadLine)
            Do While Not (sLine Is Nothing)
                ' Split has no quoting, so a caption cannot contain a comma. Fields after index 5
                ' are ignored.
                myArr = Split(sLine, ",")
                ' Example: "BTN, BtnQ1, x, Start, Begin, Go" with myLanguage "EN" gives mStr "BTN"
                ' and mCaption "Begin", so BtnQ1.Text becomes "Begin". Trim strips the space after
                ' each comma.
                mStr = Trim(myArr(0))
                ' If myLanguage is not TH, EN or OT, mCaption stays empty and every listed control gets a
                ' blank caption.
                mCaption = ""
                ' The line must have enough fields for the current language. TH needs 4 and OT
                ' needs 6, otherwise indexing myArr throws and the whole load stops. For "MNU, mnuCar,
                ' x, A, B, C" with OT, mCaption is "C".
                If myLanguage = "TH" Then
                    mCaption = Trim(myArr(3))
                End If
                If myLanguage = "EN" Then
                    mCaption = Trim(myArr(4))
                End If
                If myLanguage = "OT" Then
                    mCaption = Trim(myArr(5))
                End If

                ' Within each kind the name tests are independent Ifs, so a line is compared with
                ' every name of its kind. A name placed under the wrong kind, such as a menu name
                ' in a BTN line, matches nothing and is ignored.
                If mStr = "MNU" Then
                    If Trim(myArr(1)) = "mnuCardtype" Then
                        mnuCardtype.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuZonecode" Then
                        mnuZonecode.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuLocationcode" Then
                        mnuLocationcode.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuServicecode" Then
                        mnuServicecode.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuAppointcode" Then
                        mnuAppointcode.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuPromotioncode" Then
                        mnuPromotioncode.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuCarpart" Then
                        mnuCarpart.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuCarbrand" Then
                        mnuCarbrand.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuAccessorycode" Then
                        mnuAccessorycode.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuCar" Then
                        mnuCar.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuElectronicpart" Then
                        mnuElectronicpart.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuElectronicbrand" Then
                        mnuElectronicbrand.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuElectronic" Then
                        mnuElectronic.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuPropertypart" Then
                        mnuPropertypart.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuLandzone" Then
                        mnuLandzone.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuProperty" Then
                        mnuProperty.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuOtherpart" Then
                        mnuOtherpart.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuOtherbrand" Then
                        mnuOtherbrand.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuOther" Then
                        mnuOther.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuBilltax" Then
                        mnuBilltax.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuBilltaxcalc" Then
                        mnuBilltaxcalc.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepCarstock" Then
                        mnuRepCarstock.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepElectronicstock" Then
                        mnuRepElectronicstock.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuPropertystock" Then
                        mnuPropertystock.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepOtherstock" Then
                        mnuRepOtherstock.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepArcard" Then
                        mnuRepArcard.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepArcardremain" Then
                        mnuRepArcardremain.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepArcredit" Then
                        mnuRepArcredit.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuArcreditremain" Then
                        mnuArcreditremain.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepArcardhistory" Then
                        mnuRepArcardhistory.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepLoanCard" Then
                        mnuRepLoanCard.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepBill" Then
                        mnuRepBill.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepBilltax" Then
                        mnuRepBilltax.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepDeposit" Then
                        mnuRepDeposit.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepService" Then
                        mnuRepService.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRepAppoint" Then
                        mnuRepAppoint.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuPrintcontract" Then
                        mnuPrintcontract.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuPrintwaring" Then
                        mnuPrintwaring.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuDirectmail" Then
                        mnuDirectmail.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuVehiclereg" Then
                        mnuVehiclereg.Text = mCaption
                    End If

                    If Trim(myArr(1)) = "mnuOpen" Then
                        mnuOpen.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuRecv" Then
                        mnuRecv.Text = mCaption
                    End If

                    If Trim(myArr(1)) = "mnuRepvehiclereg" Then
                        mnuRepvehiclereg.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "mnuReprecvopen" Then
                        mnuReprecvopen.Text = mCaption
                    End If

                End If

                ' Only BtnQ1 to BtnQ5 are recognised for the BTN kind.
                If mStr = "BTN" Then
                    If Trim(myArr(1)) = "BtnQ1" Then
                        BtnQ1.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "BtnQ2" Then
                        BtnQ2.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "BtnQ3" Then
                        BtnQ3.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "BtnQ4" Then
                        BtnQ4.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "BtnQ5" Then
                        BtnQ5.Text = mCaption
                    End If
                End If
                ' RTI lines set ribbon tab captions, and only RibbonTabItem1 to RibbonTabItem5 are
                ' recognised.
                If mStr = "RTI" Then
                    If Trim(myArr(1)) = "RibbonTabItem1" Then
                        RibbonTabItem1.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "RibbonTabItem2" Then
                        RibbonTabItem2.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "RibbonTabItem3" Then
                        RibbonTabItem3.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "RibbonTabItem4" Then
                        RibbonTabItem4.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "RibbonTabItem5" Then
                        RibbonTabItem5.Text = mCaption
                    End If
                End If
                ' TBN lines set the tool button captions. A tool button missing from the file
                ' keeps its designer text, not a blank one.
                If mStr = "TBN" Then
                    If Trim(myArr(1)) = "ToolsBtnCodeGen" Then
                        ToolsBtnCodeGen.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnPermit" Then
                        ToolsBtnPermit.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnCompany" Then
                        ToolsBtnCompany.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnDocno" Then
                        ToolsBtnDocno.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnCar" Then
                        ToolsBtnCar.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnElectronic" Then
                        ToolsBtnElectronic.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnLand" Then
                        ToolsBtnLand.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnOther" Then
                        ToolsBtnOther.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnArhistory" Then
                        ToolsBtnArhistory.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnArcard" Then
                        ToolsBtnArcard.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnArcredit" Then
                        ToolsBtnArcredit.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnLoancard" Then
                        ToolsBtnLoancard.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnAppoint" Then
                        ToolsBtnAppoint.Text = mCaption
                    End If

                    If Trim(myArr(1)) = "ToolsBtnBill" Then
                        ToolsBtnBill.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnTax" Then
                        ToolsBtnTax.Text = mCaption

                    End If
                    If Trim(myArr(1)) = "ToolsBtnDeposit" Then
                        ToolsBtnDeposit.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnService" Then
                        ToolsBtnService.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnReduce" Then
                        ToolsBtnReduce.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnRepStock" Then
                        ToolsBtnRepStock.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnRepCard" Then
                        ToolsBtnRepCard.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnRepBills" Then
                        ToolsBtnRepBills.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnRepBills" Then
                        ToolsBtnRepBills.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnRepOther" Then
                        ToolsBtnRepOther.Text = mCaption
                    End If
                    If Trim(myArr(1)) = "ToolsBtnUsercode" Then
                        ToolsBtnUsercode.Text = mCaption
                    End If

                    If Trim(myArr(1)) = "ToolsBtnVehiclereg" Then
                        ToolsBtnVehiclereg.Text = mCaption
                    End If
                End If
                ' Here myArr(1) is trimmed before it is compared, as for the other kinds.
                ' The whole field array is passed to ShowLangMSG.
                If mStr = "MSG" Then
                    ' mConnectMsg and mErrorMsg keep their earlier values when the file has no NDB
                    ' or ERR line, or when reading stops before reaching it.
                    If Trim(myArr(1)) = "NDB" Then
                        mConnectMsg = myModule.ShowLangMSG(Trim(myArr(1)), myArr)
                    End If
                    If Trim(myArr(1)) = "ERR" Then
                        mErrorMsg = myModule.ShowLangMSG(Trim(myArr(1)), myArr)
                    End If
                End If

                ' At end of file ReadLine returns Nothing, and VB's Trim turns Nothing into an
                ' empty string, so this test ends the loop there as well. It also stops at the
                ' first blank or whitespace-only line, so records after a blank line are never
                ' read. The first line of the file is not checked this way.
                sLine = (sr.ReadLine)
                If Trim(sLine).Length = 0 Then
                    Exit Do
                End If
            Loop

            ' Close here and Dispose in the Finally block release the same reader; the second call
            ' has no further effect on a reader that is already closed.
            sr.Close()
        Finally
            If Not (sr Is Nothing) Then
                sr.Dispose()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts on the main form. Each test needs a different key code, so one key press
    ''' opens at most one dialog.
    ''' </summary>
    Private Sub Frm_main_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt is not tested here, so Ctrl+Alt+L also opens Frm_language. The shortcut does nothing
        ' when myVersion is "SS".
        If e.Control = True And e.KeyCode = Keys.L Then
            If Not myVersion = "SS" Then
                ' The form's name is handed over in myFormParameterStrA before the dialog opens.
                ' It is the same name ReadLanguageFile uses to pick its file.
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                ' The dialog is modal, so this handler waits until it closes. Any change it makes
                ' to myLanguage is picked up by the next ShowLang tick, not here.
                frm.ShowDialog()
            End If
        End If
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.N Then
            ' Ctrl+Alt+N calls ActivateNow with myXFile only after the user answers Yes; No does
            ' nothing.
            If MessageBox.Show("Activate Software Now ! ", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ActivateNow(myXFile)
            End If
        End If
        ' Ctrl+Alt+R opens Frm_readcpuid modally, without an owner and without any user or version
        ' check.
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.R Then
            Dim f3 As New Frm_readcpuid
            f3.ShowDialog()
        End If
        If e.Control = True And e.Alt = True And e.KeyCode = Keys.U Then
            ' Ctrl+Alt+U works only when myUserCode is "NS". The dialog is shown with this form as
            ' its owner.
            If myUserCode = "NS" Then
                Dim f3 As New Frm_unregister
                f3.ShowDialog(Me)
            End If
        End If
    End Sub
End Class
