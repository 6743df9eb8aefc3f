' Builds the filter screen of a stock report: SetLanguage reads a per-form language file to
' relabel controls and load message texts, and CleckPermission reads the current user's row for
' this form to disable printing or design. ClearText puts both filter sections and the year field
' back to their start layout, and keyboard shortcuts drive clearing, PrintData, mode switching and
' the language editor. The seek buttons open lookup dialogs that hand their pick back through the
' shared myFormParameterStrA. That value goes either into a code text box or to ShowData.
' mErrorMsg, filled from the language file, prefixes database error messages.
Partial Public Class Frm_repotherstock
    Inherits System.Windows.Forms.Form

    Private Sub SetLanguage()
        Dim FileName As String
        Dim mLine As String
        Dim mField() As String
        Dim mKeyword As String
        Dim myFile As System.IO.StreamReader

        ' The file is named after the form, so each form gets its own file under the Language
        ' folder beside the executable. A missing file leaves the designer texts and message
        ' fields unchanged.
        FileName = Application.StartupPath & "\Language\" & Name & ".ns"

        If Not System.IO.File.Exists(FileName) Then
            Exit Sub
        End If

        myFile = System.IO.File.OpenText(FileName)
        Try
            mLine = myFile.ReadLine

            ' The six combos are emptied before any line is read, so CMB lines fill lists that
            ' start empty rather than adding to the designer items.
            ComboStatus1.Items.Clear()
            ComboStatus2.Items.Clear()
            ComboStock1.Items.Clear()
            ComboStock2.Items.Clear()
            ComboCardstatus.Items.Clear()
            ComboCardtype.Items.Clear()

            Do Until mLine Is Nothing
                ' Each line is comma separated and field 0 is the keyword that picks a handler.
                ' For example "MSG,ERR,..." lands in the MSG branch with field 1 = "ERR". Lines
                ' with unknown keywords are skipped.
                mField = Split(mLine, ",")
                mKeyword = Trim(mField(0))

                If mKeyword = "LAB" Or mKeyword = "BTN" Or mKeyword = "CHB" Or mKeyword = "TOT" Or mKeyword = "GRB" Or mKeyword = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mField)

                ElseIf mKeyword = "RBT" Then
                    ShowLangRadio(Me, TabControl, mField)

                ElseIf mKeyword = "CMB" Then
                    ShowLangCombo(Me, TabControl, mField)

                ElseIf mKeyword = "FRM" Then
                    ShowLangForm(Me, mField)

                ElseIf mKeyword = "TST" Or mKeyword = "TSP" Then
                    ShowLangToolStrip(Me, mField)

                ElseIf mKeyword = "MSG" Then
                    ' Field 1 chooses which message variable receives the text. A code other than
                    ' WAN1, WAN2, DUP, NFD or ERR is ignored.
                    If mField(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mField(1), mField)
                    End If
                    If mField(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mField(1), mField)
                    End If

                End If
                mLine = myFile.ReadLine
                ' Reading stops at the first blank line as well as at end of file. At end of file
                ' ReadLine gives Nothing, Trim turns that into an empty string, and the loop
                ' exits.
                If Trim(mLine).Length = 0 Then
                    Exit Do
                End If
            Loop
        Finally
            ' Runs even when a handler throws, so the language file is never left open.
            myFile.Close()
        End Try
    End Sub

    Private Sub CleckPermission()
        ' Selects the provider from myDatabasetype: 0 is OleDb, 1 is SQL Server and 2 is MySQL.
        ' The same shared myConn and myCmd are then used for every provider through late binding.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim mFormName As String = Name
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb uses positional ? markers, so its parameter names are ignored and the Usercode
            ' parameter must be added before Formname. The other providers match parameters by
            ' @name.
            If myDatabasetype = 0 Then
                mSql = "Select * From Permission Where Usercode=? "
                mSql = mSql & "And Formname=?"
            Else
                mSql = "Select * From Permission Where Usercode=@Usercode "
                mSql = mSql & "And Formname=@Formname"
            End If
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                ' Appending "" turns a Nothing user code into an empty string, so the parameter
                ' always carries a string value.
                mParam.Value = myUserCode & ""
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormName & ""
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. HasRows is true when at least one row matched;
            ' with no row the tool strip buttons keep their current state.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' Values are upper-cased, so both "n" and "N" count as a denial. Any other value,
                ' including empty, leaves the matching button as it is.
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

            With myConn
                .Close()
            End With

        Catch ex As Exception
            ' mErrorMsg comes from the MSG,ERR line of the language file, so SetLanguage must run
            ' first for the prefix to be localized.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    Private Sub Frm_repotherstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim mPoint As New Point
        ' Enter and Down move focus to the next control and Up moves it back, using simulated Tab
        ' and Shift+Tab keystrokes. The branches are tested in order, so Enter is handled before
        ' the Ctrl+L check.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then
                Exit Sub
            End If

            myFormParameterStrA = Name
            Dim mOpen As New Frm_language
            mPoint = New Point(129, 101)
            mOpen.Location = mPoint
            mOpen.ShowDialog()
        End If
    End Sub

    Private Sub Frm_repotherstock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so it is not processed as input after KeyDown has
        ' already moved focus.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Restores the start layout of both filter sections: only the begin code and its seek button
    ''' are shown, the end code, place and status controls are hidden, and the stock and type labels
    ''' are moved back to fixed positions.
    ''' </summary>
    Private Sub ClearText()
        LbBegin1.Visible = False
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True
        LbEnd1.Visible = False
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = False
        BtnSeekEnd1.Visible = False
        ComboStock1.Visible = True
        ' Setting SelectedIndex to 0 needs at least one item in the combo. Because SetLanguage
        ' clears these lists, the language file must refill them before this runs.
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 58)
        LbPdtype1.Visible = True
        LbPdtype1.Location = New Point(559, 31)
        LbPlace1.Visible = False
        LbStatus1.Visible = False
        ComboStatus1.Visible = False
        TxtCodebegin1.Focus()
        RadioButton1.Checked = True
        LbCardtype.Visible = False
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0

        LbBegin2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekbegin2.Visible = True
        LbEnd2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekend2.Visible = False
        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55)
        LbStock2.Visible = True
        LbStock2.Location = New Point(559, 58)
        LbPdtype2.Visible = True
        LbPdtype2.Location = New Point(559, 31)
        LbPlace2.Visible = False
        LbStatus2.Visible = False
        ComboStatus2.Visible = False
        TxtCodebegin2.Focus()
        RadioButton6.Checked = True

        LbYear.Visible = True
        TxtYear.Visible = True
        ' The year filter defaults to the current calendar year.
        TxtYear.Text = Year(Now)
        RadioButton11.Checked = True

    End Sub

    Private Sub BtnSeekBegin1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin1.Click

        ' The checked radio button decides which lookup dialog opens. Each block is a separate If,
        ' so every checked option whose block matches runs in turn.
        If RadioButton1.Checked = True Then
            Dim Open_Seeker As New Frm_seekotherpart
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            ' The part and location dialogs return their pick in myFormParameterStrA, and ShowData
            ' applies it to the screen.
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If

        If RadioButton2.Checked = True Or RadioButton13.Checked = True Then
            Dim Open_Seeker As New Frm_seeklocationcode
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If

        If RadioButton3.Checked = True Then
            Dim mOpen_Seek As New Frm_seekother
            mOpen_Seek.Location = New Point(129, 101)
            mOpen_Seek.ShowDialog(Me)
            ' The result is copied only when it is non-empty, so closing the dialog without a
            ' choice keeps the code already typed.
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin1.Text = myFormParameterStrA
            End If
            TxtCodebegin1.Focus()
        End If

    End Sub

    Private Sub BtnSeekEnd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd1.Click

        ' The end code field has its own lookups: a general lookup when RadioButton3 is checked,
        ' and the part lookup through ShowData when RadioButton5 is checked.
        If RadioButton3.Checked = True Then
            Dim Open_Seeker As New Frm_seekother
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend1.Text = myFormParameterStrA
            End If
            TxtCodeend1.Focus()
        End If
        If RadioButton5.Checked = True Then
            Dim Open_Seeker As New Frm_seekotherpart
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodeend1.Focus()
        End If

    End Sub

    Private Sub BtnSeekBegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin2.Click

        ' Repeats the first section's lookups for the second section, using RadioButton6, 7 and 8
        ' and writing to TxtCodebegin2.
        If RadioButton6.Checked = True Then
            Dim Open_Seeker As New Frm_seekotherpart
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If

        If RadioButton7.Checked = True Then
            Dim Open_Seeker As New Frm_seeklocationcode
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If

        If RadioButton8.Checked = True Then
            Dim mOpen_Seek As New Frm_seekother
            mOpen_Seek.Location = New Point(129, 101)
            mOpen_Seek.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin2.Text = myFormParameterStrA
            End If
            TxtCodebegin2.Focus()
        End If

    End Sub

    Private Sub BtnSeekEnd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend2.Click

        ' The second section's end code follows the same rule: with RadioButton8, an empty result
        ' leaves TxtCodeend2 unchanged.
        If RadioButton8.Checked = True Then
            Dim Open_Seeker As New Frm_seekother
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend2.Text = myFormParameterStrA
            End If
            TxtCodeend2.Focus()
        End If

        If RadioButton10.Checked = True Then
            Dim Open_Seeker As New Frm_seekotherpart
            Open_Seeker.Location = New Point(129, 101)
            Open_Seeker.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodeend2.Focus()
        End If

    End Sub

End Class
