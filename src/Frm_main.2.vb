' Prepares the main window when it loads by sizing it to the primary screen, then filling shared
' company and option fields with fixed defaults, then running the option-reading and setup calls
' in a fixed order. ReadProgramOptionFile runs after ReadDatabaseOptionFile and before
' SetLanguage, so a Language value read from its file is already set when SetLanguage is called.
' Version "SS" forces myLanguage to "TH" both in the file reader and again in Load. SetFormMin and
' SetFormMax give a smaller placed size and the near-full-screen size using the same screen checks
' as SetForm.
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "Property"
#End Region

#Region "Private Function"
    ''' <summary>
    ''' SetForm runs first so the window is sized before the defaults and option calls; the literal
    ''' values below are set before the Read calls so those calls can replace them.
    ''' </summary>
    Private Sub Frm_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Call Company Information Function 
        SetForm()
        myCompanyName = "Prisarix & Solution Ltd."
        myCompanySName = "NS"
        myCompanyAddr1 = "เลขที่ 12/3 หมู่ 1 ตำบล ตัวอย่าง"
        myCompanyAddr2 = "อำเภอ เมือง จังหวัดตัวอย่าง 10000"
        myCompanyTel = "000-000000"
        myCompanyFax = "000-000001"
        myCompanyMail = "info@prisarix.example"
        myCompanyWeb = "http://www.prisarix.example"
        myCompanyTax = "0 00 0 00000 0"
        myCompanyReg = "0000000000000"

        ' Call functions and Options
        myTaxrate = 7
        myRunDoc = "Y"
        myRunDigit = "5"
        myDatebegin = #1/1/2020#
        myClearText = "Y"
        myFormcolor = "1"
        mySeekauto = "Y"
        myLogclear = 15
        myUserCode = "001"
        myUserName = "Admin"
        myMaincurrency = "BAHT"
        mySubcurrency = "SATANG"
        UserStatus.Text = ""

        ' Call program function 
        Call ReadDatabaseOptionFile()
        Call ReadProgramOptionFile()
        Call SetLanguage()
        Call SetFilepath()
        Call CreateFile(myXFile)
        Call ReadFile(myXFile)
        ' The "SS" check comes after the option files are read, so it overrides any language they
        ' set and hides the language button so it cannot be switched.
        If myVersion = "SS" Then
            myLanguage = "TH"
            ControlBtnLang.Visible = False
        Else
            ControlBtnLang.Visible = True
        End If
        ' Help controls appear only for Thai.
        If myLanguage = "TH" Then
            ControlBtnHelp.Visible = True
            ButtonItemHelp.Visible = True
        Else
            ControlBtnHelp.Visible = False
            ButtonItemHelp.Visible = False
        End If
        TimerShow.Enabled = False
        ButtonItemUnregis.Visible = False
        ' The login timer starts only when myUnregis is "N", first firing after 2000 ms.
        If myUnregis = "N" Then
            TimerLogin.Interval = 2000
            TimerLogin.Enabled = True
        End If
        MainRibbonControl.Focus()

        ' Call select first tab
        MainRibbonControl.SelectFirstVisibleRibbonTab()

        ' Show prisarix web site
        Try
            ' The empty Catch lets the form finish loading even if navigation throws.
            WebBrowser.ScriptErrorsSuppressed = True
            WebBrowser.Navigate("http://www.prisarix.example")
        Catch
        End Try

    End Sub

    Private Sub SetForm() 'Get the size of your screen 

        ' myWinVersion holds up to four characters taken from position 18 of the OS full name,
        ' trimmed, and is compared only against "11".
        Dim myWinVersion As String
        Dim eWidth As Integer
        Dim eHeight As Integer

        ' Check windows version
        myWinVersion = Trim(Mid(My.Computer.Info.OSFullName, 18, 4))

        eWidth = Screen.PrimaryScreen.Bounds.Width
        eHeight = Screen.PrimaryScreen.Bounds.Height
        Me.Width = eWidth

        ' Check window
        If eHeight > 768 Then
            ' Check if Windows 11
            If myWinVersion = "11" Then 'not visible icon
                ' Screens taller than 768 pixels lose 48 pixels on "11" and 38 otherwise, e.g. a
                ' 1080-high screen gives 1032 or 1042; 768 and below uses the full height.
                Me.Height = eHeight - 48
            Else 'visible icon
                Me.Height = eHeight - 38
            End If
        Else
            Me.Height = eHeight
        End If

        'Check screen resolution
        If eWidth < 1025 Then
            ' Widths of 1024 or less hide ExplorerBar and set myScreenX to 0.
            ExplorerBar.Visible = False
            myScreenX = 0
        End If
        Me.Location = New Point(0, 0)

    End Sub

    ''' <summary>
    ''' Screens taller than 768 get a fixed 1152 by 753 window offset by a quarter of the width and
    ''' an eighth of the height, e.g. 1920 by 1080 places it at (480, 135); smaller screens fill the
    ''' screen from the origin.
    ''' </summary>
    Private Sub SetFormMin() 'Get the size of your screen
        Dim iWidth As Integer
        Dim iHeight As Integer
        Dim X As Integer
        Dim Y As Integer
        iWidth = Screen.PrimaryScreen.Bounds.Width
        iHeight = Screen.PrimaryScreen.Bounds.Height

        If iHeight > 768 Then
            iWidth = 1152
            iHeight = 753
            Me.Width = iWidth
            Me.Height = iHeight

            'Display form to a center screen
            X = Screen.PrimaryScreen.Bounds.Width
            Y = Screen.PrimaryScreen.Bounds.Height
            Me.Location = New Point(X / 4, Y / 8)
        Else
            Me.Width = iWidth
            Me.Height = iHeight
            Me.Location = New Point(0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same height rules as SetForm, also sets StartPosition to Manual, and leaves
    ''' ExplorerBar and myScreenX unchanged.
    ''' </summary>
    Private Sub SetFormMax() 'Get the size of your screen
        Dim myWinVersion As String
        Dim iWidth As Integer
        Dim iHeight As Integer

        ' Check windows version
        myWinVersion = Trim(Mid(My.Computer.Info.OSFullName, 18, 4))

        iWidth = Screen.PrimaryScreen.Bounds.Width
        iHeight = Screen.PrimaryScreen.Bounds.Height
        Me.Width = iWidth

        ' Check window
        If iHeight > 768 Then
            ' Check if Windows 11
            If myWinVersion = "11" Then
                Me.Height = iHeight - 48
            Else 'visible icon
                Me.Height = iHeight - 38
            End If
        Else
            Me.Height = iHeight
        End If

        ' Set flag
        Me.StartPosition = FormStartPosition.Manual

        Me.Location = New Point(0, 0)

    End Sub

    Private Sub ReadProgramOptionFile()

        Try

            ' Set filename
            Dim myFilename As String, myLine As String
            ' A missing file in the startup folder leaves myLanguage as it was.
            myFilename = Application.StartupPath & "\ProgramOption.txt"

            ' Check if not found file
            If Not System.IO.File.Exists(myFilename) Then
                Exit Sub
            End If

            ' Open file for read
            Using sw As System.IO.StreamReader = System.IO.File.OpenText(myFilename)

                ' Read first line
                myLine = sw.ReadLine

                ' Loop until found endfile
                Dim myXstring(), myKeycode, mydata As String

                ' Loop until new line
                While Not IsNothing(myLine)

                    ' Each line is read as key=value with both sides trimmed; only the Language
                    ' key is used and any other key is ignored.
                    myXstring = Split((myLine), "=")
                    myKeycode = Trim(myXstring(0))
                    mydata = Trim(myXstring(1))

                    ' Language
                    If myKeycode = "Language" Then
                        myLanguage = mydata
                    End If

                    ' End file and close
                    myLine = sw.ReadLine
                    ' Trim turns the Nothing returned at end of file into an empty string, so the
                    ' loop ends at end of file or at the first blank line.
                    If Trim(myLine).Length = 0 Then Exit While

                End While

                ' Close file when process completed
                sw.Close()

                ' Set language ของ Start Nano
                If myVersion = "SS" Then myLanguage = "TH"

            End Using

        Catch

        End Try

    End Sub

#End Region

End Class
