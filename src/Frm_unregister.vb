Imports System.IO
Imports System.Management
Imports System.Net.NetworkInformation


Public Class Frm_unregister
    Dim mClose As Boolean = False
    Dim mShowCPU As Boolean = False
    Private Sub Frm_unregister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelShowID.Text = ""
        LabelShowSN.Text = ""
        LabelShowKey.Text = ""

        LabelSN.Visible = False
        LabelID.Visible = False
        LabelKey.Visible = False
        LabelShowID.Visible = False
        LabelShowSN.Visible = False
        LabelShowKey.Visible = False
        Dim mCPU As String
        mCPU = GetCPU()
        LabelShowID.Text = ShowMacaddress(getMacAddress())
        ' The software ID joins mySID, the processor text and the MAC-derived text, in that order.
        LabelShowID.Text = "[ " & mySID & " : " & mCPU & " - " & LabelShowID.Text & " ]"

        LabelShowSN.Text = Trim(mySN)
        Dim d1, d2, d3, d4 As Integer
        ' The serial must carry digit groups at positions 1, 5, 9 and 13, three characters each;
        ' CInt throws on anything else. For "123-456-789-012" the key is 123 + 456 + 789 + 12 =
        ' 1380.
        d1 = CInt(Mid(LabelShowSN.Text, 1, 3))
        d2 = CInt(Mid(LabelShowSN.Text, 5, 3))
        d3 = CInt(Mid(LabelShowSN.Text, 9, 3))
        d4 = CInt(Mid(LabelShowSN.Text, 13, 3))

        LabelShowKey.Text = CStr(d1 + d2 + d3 + d4)

        SetLanguage()

    End Sub
    Private Sub SetLanguage()
        ' The designer text is Thai, so only non-Thai languages need replacements.
        If myLanguage <> "TH" Then
            Me.Text = "Unregister software"
            BtnCancel.Text = "Unregister"
        End If

    End Sub
    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        ' Set before writing so that closing the form still shuts the application down even when
        ' the write fails, since Unregister swallows its own errors.
        mClose = True
        Unregister(myXFile)
    End Sub
    Private Sub Unregister(ByVal xFile As String)

        Try
            ' The values are revealed here so the user can read them off once the licence is gone.
            LabelSN.Visible = True
            LabelID.Visible = True
            LabelKey.Visible = True
            LabelShowID.Visible = True
            LabelShowSN.Visible = True
            LabelShowKey.Visible = True
            Dim aFile As String
            Dim IntChar As Integer
            Dim mKey As String
            Dim mText As String
            Dim myText As String
            Dim mFile As String = ""

            aFile = myFilepath & xFile
            ' The serial's four digit groups without their separators, e.g. "123456789012".
            mKey = Mid(LabelShowSN.Text, 1, 3) & Mid(LabelShowSN.Text, 5, 3) & Mid(LabelShowSN.Text, 9, 3) & Mid(LabelShowSN.Text, 13, 3)
            myText = "ProgrambyPrisarix1999since99" & mKey & "-unactivate22062520160907"
            ' Each character is shifted up by 13 code points, so reading the record back means
            ' subtracting 13 from each one.
            For i As Integer = 1 To myText.Length
                mText = Mid(myText, i, 1)
                IntChar = AscW(mText) + 13
                mFile = mFile & Chr(IntChar)
            Next
            ' CreateText replaces any existing licence file; the first line written is the only
            ' one that depends on the serial.
            Using sw As StreamWriter = File.CreateText(aFile)

                sw.WriteLine(mFile)

                ' These fixed lines are written 20 times after the record and never change.
                For i As Integer = 0 To 19
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                Next

                sw.Close()
            End Using
        Catch
        End Try



    End Sub
    Private Sub Frm_unregister_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Only an unregister request shuts the application down; closing the form any other way
        ' leaves the main window running.
        If mClose Then
            ' The main window's timer closes the application about two seconds after this form
            ' goes away.
            Frm_main.TimerClose.Interval = 2000
            Frm_main.TimerClose.Enabled = True
        End If

    End Sub
    Function ShowMacaddress(ByVal mMac As String) As String
        Try
            Dim sencode As String
            Dim d1, d2, s23 As Integer
            Dim s1, s2, s3, s4, s5, s6 As String
            Dim s21, s26 As String
            Dim snCode As String

            ' An empty address, or any hex parse failure below, gives "NONE" instead of an ID.
            If Trim(mMac).Length = 0 Then
                Return "NONE"
            End If
            s1 = Mid(mMac, 1, 2)
            s2 = Mid(mMac, 3, 2)
            s3 = Mid(mMac, 5, 2)
            s4 = Mid(mMac, 7, 2)
            s5 = Mid(mMac, 9, 2)
            s6 = Mid(mMac, 12, 2)
            snCode = ""
            sencode = "9"
            d1 = 0
            d2 = Convert.ToInt32(sencode, 16)
            s23 = 0
            s21 = ""
            s26 = ""
            For i As Integer = 0 To 5
                If i = 0 Then d1 = Convert.ToInt32(s1, 16)
                If i = 1 Then d1 = Convert.ToInt32(s2, 16)
                If i = 2 Then d1 = Convert.ToInt32(s3, 16)
                If i = 3 Then d1 = Convert.ToInt32(s4, 16)
                If i = 4 Then d1 = Convert.ToInt32(s5, 16)
                If i = 5 Then d1 = Convert.ToInt32(s6, 16)
                ' Each address byte is offset by 9 before being written back as hex. A result of
                ' three digits keeps only its last two: 0x0A gives "13", 0xFA gives 0x103 and so
                ' "03". Bytes below 0x07 give one digit, so snCode can be shorter than 12
                ' characters.
                s23 = d1 + d2
                s21 = Convert.ToString(s23, 16)
                If Trim(s21).Length = 3 Then
                    s21 = Mid(s21, 2, 2)
                End If
                snCode = Trim(snCode) & s21.ToUpper

            Next
            ' Only the first seven characters of snCode are shown, split 5 and 2, with the version
            ' number appended.
            s26 = Mid(snCode, 1, 5) + " - " + Mid(snCode, 6, 2) & myVersionNo

            Return s26
        Catch
            Return "NONE"
        End Try
    End Function
    Function getMacAddress()

        Dim nics() As System.Net.NetworkInformation.NetworkInterface

        nics = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        ' Only the first interface GetAllNetworkInterfaces returns is used, so the ID follows that
        ' ordering.
        Return (nics(0).GetPhysicalAddress.ToString)


    End Function

    ''' <summary>
    ''' Double-clicking this picture shows the values without unregistering.
    ''' </summary>
    Private Sub PictureBoxShow_DoubleClick(sender As Object, e As EventArgs) Handles PictureBoxShow.DoubleClick
        LabelSN.Visible = True
        LabelID.Visible = True
        LabelKey.Visible = True
        LabelShowID.Visible = True
        LabelShowSN.Visible = True
        LabelShowKey.Visible = True
    End Sub

    Private Function GetCPU() As String
        Dim oMOS As ManagementObject

        Dim myID As String = ""
        Dim myspeed As String = ""
        Dim myCores As String = ""
        Dim mytext As String = ""

        Try
            Dim oMS As New ManagementObjectSearcher("Select * From Win32_Processor")
            Dim oMOC1 As ManagementObjectCollection = oMS.Get
            ' With several processors, the values of the last one returned are kept.
            For Each oMOS In oMOC1
                myID = (CStr(oMOS.Item("ProcessorID")))
                myspeed = CStr(oMOS.Item("MaxClockSpeed"))
                myCores = CStr(oMOS.Item("NumberOfCores"))
            Next

            oMOC1.Dispose()
            oMOC1 = Nothing
            oMS.Dispose()
            oMS = Nothing
            oMOS.Dispose()
            oMOS = Nothing

            If Trim(myID).Length > 0 And Trim(myspeed).Length > 0 And Trim(myCores).Length > 0 Then
                Dim i As Integer = Trim(myID).Length
                ' Takes the last five characters of the processor ID, then the clock speed and
                ' core count run together. "BFEBFBFF000306C3" at 3400 MHz with 4 cores gives
                ' "306C3 - 34004".
                mytext = Mid(myID, i - 4, i) & " - " & Trim(myspeed) & Trim(myCores)
                Return mytext
            Else
                Return "NONE"
            End If
        Catch ex As Exception
            ' Any WMI failure is reported to the user and the ID falls back to "NONE".
            MessageBox.Show("Error : " & ex.Message)
            myID = ""
            myspeed = ""
            myCores = ""
            Return "NONE"
        End Try
    End Function
End Class
