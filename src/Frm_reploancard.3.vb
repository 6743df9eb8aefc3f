' Loads translated captions and messages for this report form, checks the user's print and design
' rights, maps keys to actions, and resets the filter controls on two tabs plus a year field.
' SetLanguage reads a per-form text file and hands each line to shared helpers according to its
' leading tag. It also fills the message fields, so the error text shown by CleckPermission comes
' from that file. CleckPermission picks the data provider from myDatabasetype, reads this user's
' Permission row for the form and disables toolbar items. The F4, F5 and F6 keys run the same
' routines as the Clear, Print and Design toolbar buttons.
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Frm_reploancard
    Inherits System.Windows.Forms.Form

    '//-------------------------------------------------------------------------------------------//
    '//Language

    '//-------------------------------------------------------------------------------------------//

    Private Sub SetLanguage()
        '//Multi language
        '//-------------------------------------------------------------------------------------------//
        Dim mFileName As String
        Dim mReadText As StreamReader
        Dim mLineText As String
        Dim mFirstWord As String
        Dim mArrayText() As String

        ' The path is the startup folder, then a Language subfolder, the form's Name and ".ns",
        ' for example Language\Frm_reploancard.ns. If that file is missing, the method exits and
        ' leaves the designer captions and message fields unchanged.
        mFileName = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(mFileName) = False Then
            Exit Sub
        End If
        mReadText = File.OpenText(mFileName)
        Try
            mLineText = mReadText.ReadLine
            ' The four combo boxes are emptied here and nothing in this method refills them.
            ' ClearText later sets SelectedIndex to 0 on two of them, and that throws if a combo
            ' has no items.
            ComboCardstatus1.Items.Clear()
            ComboCardstatus2.Items.Clear()
            ComboPaytype1.Items.Clear()
            ComboPaytype2.Items.Clear()
            Do Until mLineText Is Nothing
                ' Each line is comma-separated, and its trimmed first field is the tag. MSG lines
                ' must have a second field, because mArrayText(1) is read without a length check.
                mArrayText = Split(mLineText, ",")
                mFirstWord = Trim(mArrayText(0))
                If mFirstWord = "LAB" Or mFirstWord = "BTN" Or _
                    mFirstWord = "CHB" Or mFirstWord = "TOT" Or _
                    mFirstWord = "GRB" Or mFirstWord = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mArrayText)
                End If
                If mFirstWord = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mArrayText)
                End If
                If mFirstWord = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mArrayText)
                End If
                If mFirstWord = "FRM" Then
                    Call ShowLangForm(Me, mArrayText)
                End If
                If mFirstWord = "TST" Or mFirstWord = "TSP" Then
                    Call ShowLangToolStrip(Me, mArrayText)
                End If
                ' For MSG lines, the second field chooses which message field is set. WAN1, WAN2,
                ' DUP, NFD and ERR are recognised, and any other key is ignored.
                If mFirstWord = "MSG" Then
                    If mArrayText(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mArrayText(1), mArrayText)
                    End If
                    If mArrayText(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mArrayText(1), mArrayText)
                    End If
                    If mArrayText(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mArrayText(1), mArrayText)
                    End If
                    If mArrayText(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mArrayText(1), mArrayText)
                    End If
                    If mArrayText(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mArrayText(1), mArrayText)
                    End If
                End If
                mLineText = mReadText.ReadLine
                ' VB's Trim turns Nothing into an empty string, so the end of the file also exits
                ' here. Reading also stops at the first blank or whitespace-only line, and any
                ' lines after it are never read.
                If Trim(mLineText).Length = 0 Then
                    Exit Do
                End If
            Loop
            mReadText.Close()
        Finally
            ' Finally disposes the reader even when a helper throws partway through the file.
            If mReadText IsNot Nothing Then
                mReadText.Dispose()
            End If
        End Try
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SQL Server and 2 selects MySQL. Any other value leaves myConn
        ' and myCmd as they were before the call.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select
        Dim mSqlStr As String = ""
        Dim mForm As String
        Dim mUserMark As String
        Dim mFormMark As String

        mForm = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds "?" placeholders by position and ignores parameter names. Usercode must
            ' therefore be added before Formname, matching their order in the SQL.
            If myDatabasetype = 0 Then
                mUserMark = "?"
                mFormMark = "?"
            Else
                mUserMark = "@Usercode"
                mFormMark = "@Formname"
            End If
            mSqlStr = "Select * From Permission Where Usercode=" & mUserMark & " "
            mSqlStr = mSqlStr + "And Formname=" & mFormMark
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqlStr
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", mForm)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. If no row matches, the permission fields stay
            ' as they were and both toolbar items remain enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper

                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If
                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If

                If mCanopen = "N" Then
                    myConn.Close()
                End If
            End If
            myConn.Close()
        Catch ex As Exception
            ' The message is prefixed with mErrorMsg, which holds the ERR text from the language
            ' file if SetLanguage found one.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_reploancard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down both move focus forward with Tab. Up sends "+{Tab}", where "+" means
        ' Shift in SendKeys, so focus moves back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
            Exit Sub
        End If
        If e.KeyCode = Keys.F4 Then
            Call ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        End If
        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If
        ' The comparison binds tighter than And, so this tests Ctrl together with L. The form name
        ' is passed to the language dialog through myFormParameterStrA, and the dialog is skipped
        ' when myVersion is "SS".
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim mFormlanguage As New Frm_language
                mFormlanguage.Location = New System.Drawing.Point(129, 101)
                mFormlanguage.ShowDialog()
                mFormlanguage.Dispose()
            End If
        End If
    End Sub

    Private Sub Frm_reploancard_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking the carriage return as handled keeps Enter from also reaching the focused
        ' control after KeyDown has already moved focus.
        If e.KeyChar = ChrW(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Each tab is reset to date-range mode: the date pickers are set to now and shown, card status
    ''' is moved to a fixed position and set to its first item, and the code-range and pay-type
    ''' controls are hidden. RadioButton1, RadioButton7 and RadioButton12 are then checked.
    ''' </summary>
    Private Sub ClearText()
        LbDatebegin1.Visible = True
        LbDateend1.Visible = True
        LbCardstatus1.Visible = True
        LbCardstatus1.Location = New System.Drawing.Point(559, 87)
        TxtDaybegin1.Visible = True
        TxtDaybegin1.DateTime = Date.Now
        TxtDayend1.Visible = True
        TxtDayend1.DateTime = Date.Now
        ComboCardstatus1.Visible = True
        ComboCardstatus1.SelectedIndex = 0
        ComboCardstatus1.Location = New System.Drawing.Point(663, 84)

        LbBegin1.Visible = False
        LbEnd1.Visible = False
        TxtCodebegin1.Visible = False
        TxtCodeend1.Visible = False
        BtnSeekbegin1.Visible = False
        BtnSeekend1.Visible = False
        LbPaytype1.Visible = False
        ComboPaytype1.Visible = False

        RadioButton1.Checked = True

        TxtDaybegin1.Focus()

        LbDatebegin2.Visible = True
        LbDateend2.Visible = True
        LbCardstatus2.Visible = True
        LbCardstatus2.Location = New System.Drawing.Point(559, 87)
        TxtDaybegin2.Visible = True
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = True
        TxtDayend2.DateTime = Date.Now
        ComboCardstatus2.Visible = True
        ComboCardstatus2.SelectedIndex = 0
        ComboCardstatus2.Location = New System.Drawing.Point(663, 84)

        LbBegin2.Visible = False
        LbEnd2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False

        RadioButton7.Checked = True

        TxtDaybegin2.Focus()

        LbYear.Visible = True
        TxtYear.Visible = True
        ' The current year is stored as text in TxtYear.
        TxtYear.Text = Year(Date.Now)

        RadioButton12.Checked = True

    End Sub

    ''' <summary>
    ''' This runs the same call as the F5 key, and the Design button below matches F6.
    ''' </summary>
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        Call PrintData("P")
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        Call PrintData("D")
    End Sub

End Class
