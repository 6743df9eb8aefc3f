' Holds the event handlers of the main MDI window. On startup, a one-shot timer reads a line-based
' settings file that sits next to the executable. From it the handler builds a connection string
' for Access, SQL Server or MySQL, test-opens a connection, writes the result into the DataStatus
' label and then shows the login dialog. Most other handlers open child forms after passing three
' gates: the first character of DataStatus.Text must not be "N", OpenPermission must return "Y",
' and CheckForm must report no open instance. The shared fields myDatabasetype, myStrConn, myConn
' and myFormParameterStrA carry state between the startup check, the login dialog and the later
' handlers.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

#Region "Control MianForm"
    Private Sub TimerLogin_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerLogin.Tick
        ' The timer is disabled first so the check and the login dialog run once, not on every
        ' interval.
        Me.TimerLogin.Enabled = False
        Dim FileName As String = Application.StartupPath & "\DatabaseOption.txt"
        Dim mAccessPath As String = ""
        Dim mCheckdata, mCheckConnect As String
        Dim mServerName As String = ""
        Dim mDatabaseName As String = ""
        Dim mUser As String = ""
        Dim mPassword As String = ""

        ' Defaults apply when the file has too few lines: an empty mCheckConnect still lets the
        ' test run, because only "0" stops it, and "S" selects SQL Server login with user and
        ' password.
        mCheckConnect = "" : mCheckdata = "S"

        'Check File Database
        If Not File.Exists(FileName) Then
            ' Without the settings file the handler returns quietly: no connection string is
            ' built, DataStatus is left untouched and no login dialog appears.
            Exit Sub
        End If

        'Open Database   
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim sr As StreamReader = File.OpenText(FileName)
        Try
            Dim i As Integer = 0
            Dim mRead As String = sr.ReadLine()
            ' Each loop pass handles one line, and i counts lines from 0. Lines after index 8 are
            ' read but ignored.
            While Not mRead Is Nothing
                If i = 0 Then
                    ' Any first line other than "0", "1" or "2" leaves myDatabasetype at whatever
                    ' value it already held.
                    If mRead = "0" Then
                        myDatabasetype = 0
                    End If
                    If mRead = "1" Then
                        myDatabasetype = 1
                    End If
                    If mRead = "2" Then
                        myDatabasetype = 2
                    End If
                End If
                If i = 1 Then
                    mAccessPath = mRead
                End If
                If i = 2 Then
                    mServerName = mRead
                End If
                If i = 3 Then
                    mDatabaseName = mRead
                End If
                If i = 4 Then
                    mUser = mRead
                End If
                If i = 5 Then
                    mPassword = mRead
                End If
                If i = 6 Then
                    ' Any value other than "0", including an empty line, turns the connection test
                    ' on.
                    If mRead = "0" Then
                        mCheckConnect = "0"
                    Else
                        mCheckConnect = "1"
                    End If
                End If
                If i = 7 Then
                    mCheckdata = mRead
                End If
                If i = 8 Then
                    ' Stored in a shared field only; nothing in this handler reads it.
                    mySQLServerVersion = mRead
                End If
                mRead = sr.ReadLine()
                i = i + 1
            End While
            sr.Close()
        Finally
            ' The Finally block disposes the reader even if ReadLine throws. Disposing after Close
            ' has no further effect.
            If Not (sr Is Nothing) Then sr.Dispose()
        End Try

        ''Check Database
        If mCheckConnect = "0" Then
            ' A connect flag of "0" skips the test entirely, so the status bar is not set and no
            ' login is shown.
            Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End If

        ''Connect Database Type Auto
        If myDatabasetype = 0 Then
            myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & mAccessPath
        End If


        'MS SQL Connect String
        If myDatabasetype = 1 Then
            If mCheckdata = "S" Then
                'SQL SERVER Connect String
                Dim intA As Integer
                Dim chkV As Integer = 0
                For intA = 0 To 9
                    If Mid(mServerName, 1, 1) = CStr(intA) Then
                        chkV = 1
                    End If
                Next
                If Mid(mServerName, 5, 1) = ":" Then
                    chkV = 1
                End If

                If chkV = 0 Then
                    'MS SQL Connect String
                    myStrConn = "Data Source=" & mServerName & ";" & _
                                "Initial Catalog=" & mDatabaseName & ";"

                    myStrConn = myStrConn & _
                    "Persist Security Info=True;" & _
                    "User ID=" & mUser & ";" & _
                    "Password=" & mPassword
                Else
                    'MS SQL Connect String Port
                    myStrConn = "Data Source=" & mServerName & ",1433" & ";Network Library=DBMSSOCN;"

                    ' The port form omits Persist Security Info and ends with a trailing
                    ' semicolon. Both forms pass the user and password as plain key values.
                    myStrConn = myStrConn & _
                    "Initial Catalog=" & mDatabaseName & ";" & _
                    "User ID=" & mUser & ";" & _
                    "Password=" & mPassword & ";"
                End If
            Else
                'SQL SERVER Connect String
                myStrConn = "Data Source=" & mServerName & ";"
                ' Each key is appended in turn. Trusted_Connection and integrated Security both
                ' request Windows authentication.
                myStrConn = myStrConn & "Initial Catalog=" & mDatabaseName & ";"
                myStrConn = myStrConn & "integrated Security=SSPI;"
                myStrConn = myStrConn & "Persist Security info=False;"
                myStrConn = myStrConn & "Trusted_Connection=Yes;"
            End If

        End If

        'MySQL Connect String
        If myDatabasetype = 2 Then
            myStrConn = "Server=" & mServerName & ";Port=3306;Database=" & mDatabaseName & ";"
            myStrConn = myStrConn & "Uid=" & mUser & ";Pwd=" & mPassword & ";"
        End If

        'Check Connect
        Try
            ' The connection class is chosen to match the string built above: OleDb for Access,
            ' SqlClient for SQL Server, MySqlClient for MySQL.
            Select Case myDatabasetype
                Case Is = 0
                    myConn = New OleDbConnection
                Case Is = 1
                    myConn = New SqlConnection
                Case Is = 2
                    myConn = New MySqlConnection
            End Select
            ' The open is only a probe: the connection is closed again at once, and myConn and
            ' myStrConn stay in the shared fields for later use.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            myConn.Close()

            'Status Bar
            DataStatus.ForeColor = Color.Green
            ' Success text starts with "C". The later handlers test only this first character
            ' against "N" to decide whether the database is reachable.
            If myDatabasetype = 0 Then
                DataStatus.Text = "C-Database Status : Access Database [ " & mAccessPath & " ]"
            End If
            If myDatabasetype = 1 Then
                DataStatus.Text = "C-Database Status : SQL Server [ Server Name : " & mServerName & " ] " & " [ Database Name : " & mDatabaseName & " ]"
            End If
            If myDatabasetype = 2 Then
                DataStatus.Text = "C-Database Status : MySQL [ Server Name : " & mServerName & " ] " & " [ Database Name : " & mDatabaseName & " ]"
            End If

            Windows.Forms.Cursor.Current = Cursors.Default

            ' The login dialog is modal and owned by this form. An empty myFormParameterStrA after
            ' it closes is treated as a cancelled login, and the main window closes.
            If CheckForm("Frm_login") = False Then
                Dim sfrm As New Frm_login
                ' The dialog is placed at the fixed client position (129, 101). The same point is
                ' used by every login and language dialog in this class.
                sfrm.Location = New Point(129, 101)
                sfrm.ShowDialog(Me)
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        Catch
            'Connection Error
            DataStatus.ForeColor = Color.Red
            ' The "N" prefix is the flag that makes the guarded buttons refuse to open their forms
            ' until a later check succeeds.
            DataStatus.Text = "N-Database Status : No Connection"
            UserStatus.Text = ""
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
        'End Check
        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub


    ''' <summary>
    ''' Closes the main window once, disabling the timer first so a pending tick cannot call Close
    ''' again.
    ''' </summary>
    Private Sub TimerClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerClose.Tick
        Me.TimerClose.Enabled = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The timer is never disabled here, so ShowLang runs again on every interval for as long as
    ''' the timer stays enabled.
    ''' </summary>
    Private Sub TimerShowLang_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerShowLang.Tick
        ShowLang()
    End Sub

#End Region

#Region "Control Panal"


    ''' <summary>
    ''' Opens the connection settings form as an MDI child with no status check, so it stays
    ''' reachable while DataStatus reports no connection.
    ''' </summary>
    Private Sub ButtonItemConn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonItemConn.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim sfrm As New Frm_datalogin
            sfrm.MdiParent = Me
            sfrm.Show()
        End If
    End Sub

    Private Sub ButtonItemLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemLogin.Click
        ' This menu guard shows its own fixed warning text instead of mConnectMsg. The rest of the
        ' flow matches the quick-access login button.
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' The form opens only when OpenPermission returns exactly "Y", and only when CheckForm
        ' finds no open instance.
        If OpenPermission("Frm_login") = "Y" Then
            If CheckForm("Frm_login") = False Then
                Dim sfrm As New Frm_login
                sfrm.Location = New Point(129, 101)
                sfrm.ShowDialog(Me)
                ' As at startup, an empty myFormParameterStrA after the dialog closes the main
                ' window rather than keeping the previous user.
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If
    End Sub


    Private Sub ButtonItemCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim sfrm As New Frm_calculator
            sfrm.MdiParent = Me
            sfrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens Help.pdf through the shell's default handler. A missing file or a missing viewer
    ''' raises an exception, which is shown after mErrorMsg.
    ''' </summary>
    Private Sub ButtonItemHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemHelp.Click
        Try
            Dim FileName As String = Application.StartupPath & "\Help.pdf"
            Dim myProcess As Process = Process.Start(FileName)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The About form needs neither a connection nor a permission check. CheckForm alone keeps it
    ''' to a single instance.
    ''' </summary>
    Private Sub ButtonItemAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim sfrm As New Frm_about
            sfrm.MdiParent = Me
            sfrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Cycles the style Black to Blue to Silver and back to Black. Any other current style matches
    ''' no branch and stays as it is.
    ''' </summary>
    Private Sub ButtonItemColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemColor.Click
        If Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black Then
            Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue
        ElseIf Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Blue Then
            Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver
        ElseIf Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Silver Then
            Me.StyleManager.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2007Black
        End If
    End Sub

    ''' <summary>
    ''' Process.Start with a web address hands it to the default browser. A failure is shown after
    ''' mErrorMsg.
    ''' </summary>
    Private Sub ButtonItemWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemWeb.Click
        Try
            Process.Start("http://www.software-vendor.example")
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Menu exit and the control box exit both call Close, which raises the form's normal closing
    ''' events.
    ''' </summary>
    Private Sub ButtonItemExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItemExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Control Control Box"

    ''' <summary>
    ''' Duplicates the menu About item: it shows an ungated single-instance MDI child.
    ''' </summary>
    Private Sub ControlBtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnAbout.Click
        If CheckForm("Frm_about") = False Then
            Dim sfrm As New Frm_about
            sfrm.MdiParent = Me
            sfrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same help launch as the menu item, with the same error message path.
    ''' </summary>
    Private Sub ControlBtnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHelp.Click
        Try
            Dim FileName As String = Application.StartupPath & "\Help.pdf"
            Dim myProcess As Process = Process.Start(FileName)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The calculator opens without a connection or permission check, limited to one instance by
    ''' CheckForm.
    ''' </summary>
    Private Sub ControlBtnCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnCal.Click
        If CheckForm("Frm_calculator") = False Then
            Dim sfrm As New Frm_calculator
            sfrm.MdiParent = Me
            sfrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Hides the window and shows a tray icon with the window's icon and title. The 20 passed to
    ''' ShowBalloonTip is the timeout in milliseconds.
    ''' </summary>
    Private Sub ControlBtnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnHide.Click
        Me.Hide()
        NotifyIcon.Icon = Me.Icon
        NotifyIcon.BalloonTipIcon = ToolTipIcon.Info
        NotifyIcon.Visible = True
        NotifyIcon.Text = Me.Text
        NotifyIcon.BalloonTipTitle = "Message"
        NotifyIcon.BalloonTipText = Me.Text
        NotifyIcon.ShowBalloonTip(20)
    End Sub

    ''' <summary>
    ''' Clicking the tray icon shows the window again and removes the icon, reversing the hide step.
    ''' </summary>
    Private Sub NotifyIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyIcon.Click
        Me.Show()
        NotifyIcon.Visible = False
    End Sub

    ''' <summary>
    ''' Closes the main window directly, like the menu Exit item.
    ''' </summary>
    Private Sub ControlBtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnExit.Click
        Me.Close()
    End Sub

#End Region

#Region "Control Button"

    ''' <summary>
    ''' Every quick button below follows the same order. The status check comes first, so a failed
    ''' connection gives a warning instead of a permission lookup. OpenPermission runs next, and
    ''' CheckForm last, so at most one copy of each form is open.
    ''' </summary>
    Private Sub BtnQ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ1.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_arhistory") = "Y" Then
            If CheckForm("Frm_arhistory") = False Then
                Dim sfrm As New Frm_arhistory
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gated pattern for the Frm_arcard form.
    ''' </summary>
    Private Sub BtnQ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ2.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_arcard") = "Y" Then
            If CheckForm("Frm_arcard") = False Then
                Dim sfrm As New Frm_arcard
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gated pattern for the Frm_arcredit form.
    ''' </summary>
    Private Sub BtnQ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ3.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_arcredit") = "Y" Then
            If CheckForm("Frm_arcredit") = False Then
                Dim sfrm As New Frm_arcredit
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gated pattern for the Frm_loancard form.
    ''' </summary>
    Private Sub BtnQ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ4.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_loancard") = "Y" Then
            If CheckForm("Frm_loancard") = False Then
                Dim sfrm As New Frm_loancard
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gated pattern for the Frm_showanalysis form.
    ''' </summary>
    Private Sub BtnQ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQ5.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_showanalysis") = "Y" Then
            If CheckForm("Frm_showanalysis") = False Then
                Dim sfrm As New Frm_showanalysis
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like the menu connect item, this is ungated, so the connection settings can be edited after
    ''' a failed check.
    ''' </summary>
    Private Sub BtnQConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQConnect.Click
        If CheckForm("Frm_datalogin") = False Then
            Dim sfrm As New Frm_datalogin
            sfrm.MdiParent = Me
            sfrm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same login flow as the menu item, except the no-connection warning here uses mConnectMsg.
    ''' </summary>
    Private Sub BtnQLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQLogin.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_login") = "Y" Then
            If CheckForm("Frm_login") = False Then
                Dim sfrm As New Frm_login
                sfrm.Location = New Point(129, 101)
                sfrm.ShowDialog(Me)
                If myFormParameterStrA.Length = 0 Then
                    Me.Close()
                Else
                    UserStatus.Text = "[ User Name : " & myFormParameterStrA & " ]"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same browser launch as the menu web item.
    ''' </summary>
    Private Sub BtnQWeb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnQWeb.Click
        Try
            Process.Start("http://www.software-vendor.example")
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

#End Region

#Region "Control Status"


    ''' <summary>
    ''' Clicking the status bar toggles the web browser control. When visible it is docked to fill
    ''' the client area, and when hidden it is undocked.
    ''' </summary>
    Private Sub MainStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MainStatus.Click
        If WebBrowser.Visible = True Then
            WebBrowser.Dock = DockStyle.None
            WebBrowser.Visible = False
        Else
            WebBrowser.Dock = DockStyle.Fill
            WebBrowser.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The language dialog is modal but has no owner and no connection or permission gate, and a
    ''' new instance is created on every click.
    ''' </summary>
    Private Sub ControlBtnLang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlBtnLang.Click
        Dim sfrm As New Frm_setlanguage
        sfrm.Location = New Point(129, 101)
        sfrm.ShowDialog()
    End Sub

#End Region

#Region "Control Function"

    ''' <summary>
    ''' For MySQL (type 2) the backup runs an external program from the Backup subfolder instead of
    ''' the built-in form. Access and SQL Server open Frm_backup. Both paths still need the
    ''' connection and permission gates.
    ''' </summary>
    Private Sub ToolsBtnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsBtnBackup.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_backup") = "Y" Then
            If CheckForm("Frm_backup") = False Then
                If myDatabasetype <> 2 Then
                    If CheckForm("Frm_backup") = False Then
                        Dim sfrm As New Frm_backup
                        sfrm.MdiParent = Me
                        sfrm.Show()
                    End If
                Else
                    Try
                        ' The path is fixed under the startup folder. If the program is missing,
                        ' Process.Start throws and the message is shown after mErrorMsg.
                        Dim FileName As String = Application.StartupPath & "\Backup\MySqlBackup.exe"
                        Dim myProcess As Process = Process.Start(FileName)
                    Catch ex As Exception
                        MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each master-data menu item from here to the end uses the same three gates before opening its
    ''' form as an MDI child.
    ''' </summary>
    Private Sub mnuCardtype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCardtype.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_cardtype") = "Y" Then
            If CheckForm("Frm_cardtype") = False Then
                Dim sfrm As New Frm_cardtype
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_zonecode form.
    ''' </summary>
    Private Sub mnuZonecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZonecode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_zonecode") = "Y" Then
            If CheckForm("Frm_zonecode") = False Then
                Dim sfrm As New Frm_zonecode
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_locationcode form.
    ''' </summary>
    Private Sub mnuLocationcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLocationcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_locationcode") = "Y" Then
            If CheckForm("Frm_locationcode") = False Then
                Dim sfrm As New Frm_locationcode
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_servicecode form.
    ''' </summary>
    Private Sub mnuServicecode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuServicecode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_servicecode") = "Y" Then
            If CheckForm("Frm_servicecode") = False Then
                Dim sfrm As New Frm_servicecode
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_appointcode form.
    ''' </summary>
    Private Sub mnuAppointcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAppointcode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_appointcode") = "Y" Then
            If CheckForm("Frm_appointcode") = False Then
                Dim sfrm As New Frm_appointcode
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_carpart form.
    ''' </summary>
    Private Sub mnuCarpart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCarpart.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_carpart") = "Y" Then
            If CheckForm("Frm_carpart") = False Then
                Dim sfrm As New Frm_carpart
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_carbrand form.
    ''' </summary>
    Private Sub mnuCarbrand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCarbrand.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_carbrand") = "Y" Then
            If CheckForm("Frm_carbrand") = False Then
                Dim sfrm As New Frm_carbrand
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_accessorycode form.
    ''' </summary>
    Private Sub mnuAccessorycode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAccessorycode.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_accessorycode") = "Y" Then
            If CheckForm("Frm_accessorycode") = False Then
                Dim sfrm As New Frm_accessorycode
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gated opening of the Frm_car form. Permission is looked up under the same name string that
    ''' CheckForm uses.
    ''' </summary>
    Private Sub mnuCar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCar.Click
        If Mid(DataStatus.Text, 1, 1) = "N" Then
            MessageBox.Show(mConnectMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If OpenPermission("Frm_car") = "Y" Then
            If CheckForm("Frm_car") = False Then
                Dim sfrm As New Frm_car
                sfrm.MdiParent = Me
                sfrm.Show()
            End If
        End If
    End Sub


#End Region

End Class
