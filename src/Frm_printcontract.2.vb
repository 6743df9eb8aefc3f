' Handles keyboard navigation and shortcuts, localised captions and messages, the user's
' permission check and field resetting for the contract printing form. On load, a language file is
' created and then read to replace control texts and fill the message variables. The localised
' caption is then saved in mFormtext. Next the Permission table is queried to disable print and
' design buttons. Finally all input fields are cleared. The permission check uses the shared
' myConn, myCmd and mySqldr objects, and myDatabasetype chooses the provider.
Imports System.IO
Imports Stimulsoft.Report
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb


Partial Public Class Frm_printcontract
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up sends Shift+Tab. F4 clears, F6
    ''' opens report design, F9 closes and F12 replaces the caption with the SwitchMode result.
    ''' Ctrl+L opens the language dialog, passing this form's name in myFormParameterStrA, unless
    ''' myVersion is "SS".
    ''' </summary>
    Private Sub Frm_printcontract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F6 Then
            DesignReport()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If

        'Language
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm = New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_printcontract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character handled, so the Enter that KeyDown already turned into a Tab
        ' is not processed further by the focused control.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' SetLanguage runs before mFormtext is saved so the stored caption is the localised one, and
    ''' ClearText runs last so the company fields and combo selection are set after everything else.
    ''' </summary>
    Private Sub Frm_printcontract_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Create Language file (Flag L : Windows Form -> N : No Grid Control on this form = N )
        Call CreateLanguageFileNoGrid(Me, Me.TabControl)
        Call SetLanguage()
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' For example, this gives the startup folder plus "\Language\Frm_printcontract.ns".
        Dim FileLanguage As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"

        ' Without the file, designer texts stay and the message variables keep their current
        ' values.
        If Not File.Exists(FileLanguage) Then Exit Sub

        Dim fr As StreamReader
        fr = File.OpenText(FileLanguage)

        Try
            Dim line As String = fr.ReadLine()
            Dim FirstChar As String
            Dim iChar() As String
            ComboCardtype.Items.Clear()

            While Not line Is Nothing
                ' Each line is comma separated, and its first field is a tag choosing the helper
                ' that applies it. For example, a line starting "MSG,DUP" is stored in mDupMsg.
                iChar = Split(line, ",")
                FirstChar = Trim(iChar(0))

                If FirstChar = "LAB" Or FirstChar = "BTN" Or _
                    FirstChar = "CHB" Or _
                    FirstChar = "TOT" Or _
                    FirstChar = "GRB" Or _
                    FirstChar = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, iChar)

                ElseIf FirstChar = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, iChar)

                ElseIf FirstChar = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, iChar)

                ElseIf FirstChar = "FRM" Then
                    Call ShowLangForm(Me, iChar)

                ElseIf FirstChar = "TST" Or FirstChar = "TSP" Then
                    Call ShowLangToolStrip(Me, iChar)

                ElseIf FirstChar = "MSG" Then

                    ' For MSG lines the second field is the key, and only WAN1, WAN2, DUP, NFD and
                    ' ERR are kept; other keys are ignored.
                    If iChar(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(iChar(1), iChar)
                    End If

                    If iChar(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(iChar(1), iChar)
                    End If

                    If iChar(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(iChar(1), iChar)
                    End If

                    If iChar(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(iChar(1), iChar)
                    End If

                    If iChar(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(iChar(1), iChar)
                    End If

                End If
                line = fr.ReadLine()
                ' Parsing stops at the first blank or whitespace-only line, so any lines after it
                ' are not applied.
                If Trim(line).Length = 0 Then Exit While
            End While
            fr.Close()
        Finally
            ' The reader is disposed here even when one of the helpers throws.
            If Not (fr Is Nothing) Then fr.Dispose()
        End Try


    End Sub

    Private Sub CleckPermission()
        ' Database type 0, 1 or 2 selects OleDb, SqlClient or MySql objects; any other value
        ' leaves the previous myConn and myCmd in place.
        Select Case myDatabasetype
            Case 0 'Access
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1 'SQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2 'MySqL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim SqlStr As String = ""
        Dim mForm As String
        mForm = Me.Name


        Try
            ' Open connect
            With myConn
                ' An open connection is closed first so its ConnectionString can be reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Check user permission
            If myDatabasetype = 0 Then
                SqlStr = "Select * From Permission Where Usercode=? "
                SqlStr = SqlStr & "And Formname=?"
            Else
                SqlStr = "Select * From Permission Where Usercode=@Usercode "
                SqlStr = SqlStr & "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                ' Appending "" turns a Nothing user code or form name into an empty string.
                .Parameters.AddWithValue("@Usercode", myUserCode & "")
                .Parameters.AddWithValue("@Formname", mForm & "")
                mySqldr = .ExecuteReader
            End With
            ' Only the first matching row is read. If there is none, the permission flags keep
            ' their earlier values and the buttons stay as designed.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                ' The flags are upper-cased and compared with "N", so any other value, including
                ' empty, leaves the buttons enabled.
                If mCanprint = "N" Then
                    Me.ToolStripPrint1.Enabled = False
                    Me.ToolStripPrint2.Enabled = False
                    Me.ToolStripPrint3.Enabled = False
                End If
                If mCandesign = "N" Then Me.ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As System.Exception
            ' The prefix comes from the ERR entry of the language file.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    Private Sub ClearText()
        TxtContractno.Text = ""
        ' Both dates reset to now, amounts to zero and TxtPayday to 1.
        TxtDays.DateTime = DateTime.Now
        TxtFirstpayday.DateTime = DateTime.Now

        TxtIDCard.Text = ""
        TxtArtitle.Text = ""
        TxtArname.Text = ""
        TxtAraddr1_raw.Text = ""
        TxtAraddr2_raw.Text = ""
        TxtArage.Value = 0
        TxtCarddes.Text = ""
        TxtIDCard.Text = ""
        Txtdes1.Text = ""
        Txtdes2.Text = ""
        Txtdes3.Text = ""
        TxtPrice.Value = 0
        TxtDown.Value = 0
        TxtLoan.Value = 0
        TxtInteresting.Value = 0
        TxtTotalall.Value = 0
        TxtPayround.Value = 0
        TxtPayment.Value = 0
        TxtPayday.Value = 1
        TxtArtitle2.Text = ""
        TxtArname2.Text = ""
        TxtAraddr1_raw2.Text = ""
        TxtAraddr2_raw2.Text = ""
        TxtArage2.Value = 0
        TxtCarddes2.Text = ""
        TxtIDCard2.Text = ""
        TxtAraddr1.Text = ""
        TxtAraddr2.Text = ""

        TxtCompanyTitle.Text = ""
        ' Company name and addresses are refilled from the global company values rather than
        ' blanked; only the title is emptied.
        TxtCompanyname.Text = myCompanyName
        TxtCompanyaddr1.Text = myCompanyAddr1
        TxtCompanyaddr2.Text = myCompanyAddr2

        ' Returns to the first tab and focuses the contract number so entry restarts there.
        TabControl.SelectedTab = TabPage1

        ComboCardtype.SelectedIndex = 0
        ComboSecuID.Items.Clear()

        TxtContractno.Focus()
    End Sub

    Private Sub ToolStripPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint1.Click
        Call PrintData1()
    End Sub


End Class
