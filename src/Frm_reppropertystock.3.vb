' Builds the criteria screen for a property stock report, with two parallel criteria panels
' (fields suffixed 1 and 2) plus a year field. SetLanguage replaces control captions, combo
' entries and message texts from a per-form language file. CleckPermission reads the current
' user's Permission row and disables printing or designing from it. Shortcut keys and toolbar
' buttons drive clearing, printing, closing and the language editor. The lookup buttons open modal
' search forms that hand their result back through the shared myFormParameterStrA, which each
' handler empties afterwards.
Partial Public Class Frm_reppropertystock
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Language\&lt;form Name&gt;.ns under the startup folder, if it exists; each line is
    ''' comma-separated, and its first field is a tag that picks which helper applies the rest of
    ''' the line to the form. A missing file leaves the designer texts untouched.
    ''' </summary>
    Private Sub SetLanguage()
        Dim myFilename As String
        myFilename = Application.StartupPath & "\Language\" & Name & ".ns"
        If Not System.IO.File.Exists(myFilename) Then Exit Sub

        Dim myFile As System.IO.StreamReader
        myFile = System.IO.File.OpenText(myFilename)

        Try
            Dim mLine As String
            mLine = myFile.ReadLine
            '-------------------------------------------------------
            ComboStock1.Items.Clear()
            ComboStock2.Items.Clear()
            ComboCardstatus.Items.Clear()
            ComboCardtype.Items.Clear()
            '-------------------------------------------------------
            Do While Not mLine Is Nothing
                Dim s() As String
                s = Split(mLine, ",")
                Dim icon As String
                icon = Trim(s(0))

                If icon = "LAB" Or icon = "BTN" Or icon = "CHB" Or icon = "TOT" Or icon = "GRB" Or icon = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, s)
                End If

                If icon = "RBT" Then
                    ShowLangRadio(Me, TabControl, s)
                End If

                If icon = "CMB" Then
                    ShowLangCombo(Me, TabControl, s)
                End If

                If icon = "FRM" Then
                    ShowLangForm(Me, s)
                End If

                If icon = "TST" Or icon = "TSP" Then
                    ShowLangToolStrip(Me, s)
                End If

                If icon = "MSG" Then
                    ' For a MSG line, the second field names the message slot to fill, so the line
                    ' needs at least two fields; a line such as "MSG,ERR,..." sets mErrorMsg,
                    ' which is later used as the prefix of the error box in CleckPermission.
                    If s(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(s(1), s)
                    If s(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(s(1), s)
                    If s(1) = "DUP" Then mDupMsg = ShowLangMSG(s(1), s)
                    If s(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(s(1), s)
                    If s(1) = "ERR" Then mErrorMsg = ShowLangMSG(s(1), s)
                End If

                mLine = myFile.ReadLine
                If Trim(mLine).Length = 0 Then Exit Do
            Loop
            myFile.Close()
        Finally
            ' Disposes the reader even when a helper throws partway through the file; on the
            ' normal path it runs after Close, which a StreamReader allows.
            If Not myFile Is Nothing Then myFile.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds a connection and command of the provider chosen by myDatabasetype: 0 is OleDb, 1 is
    ''' SqlClient and 2 is MySQL; any other value leaves myConn and myCmd as they already were.
    ''' </summary>
    Private Sub CleckPermission()
        '------------------------------------
        Select Case myDatabasetype
            Case 0
                myConn = New System.Data.OleDb.OleDbConnection
                myCmd = New System.Data.OleDb.OleDbCommand
            Case 1
                myConn = New System.Data.SqlClient.SqlConnection
                myCmd = New System.Data.SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        '------------------------------------
        Dim mSQL As String = ""
        Dim myFormname As String
        myFormname = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds ? placeholders by position and ignores parameter names, so Usercode must
            ' be added before Formname; SqlClient and MySQL bind by the @ names instead.
            If myDatabasetype = 0 Then
                mSQL = "Select * From Permission Where Usercode=? "
                mSQL = mSQL & "And Formname=?"
            Else
                mSQL = "Select * From Permission Where Usercode=@Usercode "
                mSQL = mSQL & "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSQL
                .Connection = myConn
                .Parameters.AddWithValue("@Usercode", myUserCode)
                .Parameters.AddWithValue("@Formname", myFormname)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. Each flag is upper-cased before it is compared
            ' with "N", so "n" also disables a button, and any other value leaves the button
            ' enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                ' Canopen of N only closes the connection early here; the value stays in mCanopen.
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' Any failure (connection, query or a missing column) is reported and the toolbar
            ' keeps its current state.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

#Region "SHORTCUT KEY"
    ''' <summary>
    ''' Enter and Down move focus forward by sending Tab, and Up moves it back with Shift+Tab ("+"
    ''' means Shift in SendKeys). F4 clears, F5 and F6 call PrintData with "P" and "D", F9 closes
    ''' the form and F12 replaces the title with SwitchMode's result.
    ''' </summary>
    Private Sub Frm_reppropertystock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
            Me.Close()

        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)

        ElseIf (e.Control And e.KeyCode = Keys.L) Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Name
                Dim myForm As New Frm_language
                myForm.Location = New Point(129, 101)
                myForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_reppropertystock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled so the focused control does not act on it as well.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Puts both panels back to their default mode: the first radio of each group is checked, the
    ''' begin field is empty and visible, the end field and its button are hidden, and the stock
    ''' combo and labels return to fixed positions. Setting SelectedIndex to 0 throws if a combo has
    ''' no items, so the combos emptied in SetLanguage must be refilled before this runs.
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
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New Point(663, 55)
        LbStock1.Visible = True
        LbStock1.Location = New Point(559, 58)
        RadioButton1.Checked = True
        LbPdtype1.Visible = True
        LbPdtype1.Location = New Point(559, 31)
        LbLand1.Visible = False
        TxtCodebegin1.Focus()

        LbCardtype.Visible = False
        ComboCardtype.Visible = False
        ComboCardtype.SelectedIndex = 0
        ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0

        LbBegin2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekBegin2.Visible = True
        LbEnd2.Visible = False
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = False
        BtnSeekEnd2.Visible = False
        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New Point(663, 55)
        LbStock2.Visible = True
        LbStock2.Location = New Point(559, 58)
        RadioButton6.Checked = True
        LbPdtype2.Visible = True
        LbPdtype2.Location = New Point(559, 31)
        LbLand2.Visible = False
        TxtCodebegin2.Focus()

        LbYear.Visible = True
        TxtYear.Visible = True
        ' The numeric current year is converted to text implicitly.
        TxtYear.Text = Year(Date.Now)
        RadioButton11.Checked = True

        LbCardstatus.Visible = False
        ComboCardstatus.Visible = False
    End Sub

#End Region

#Region "KEYDOWN RADIO"
    ''' <summary>
    ''' The checked radio picks the search form. Part and land-zone results go to ShowData, while
    ''' property and receivable-history results replace TxtCodebegin1 only when non-empty, so a
    ''' cancelled search keeps the old code. Calling .Length relies on myFormParameterStrA never
    ''' being Nothing, which the reset to "" at the end preserves.
    ''' </summary>
    Private Sub BtnSeekBegin1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin1.Click
        If RadioButton1.Checked = True Then
            Dim myForm As New Frm_seekpropertypart
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If
        If RadioButton2.Checked = True Or RadioButton13.Checked = True Then
            Dim myForm As New Frm_seeklandzone
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If
        If RadioButton3.Checked = True Then
            Dim myForm As New Frm_seekproperty
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodebegin1.Text = myFormParameterStrA
            TxtCodebegin1.Focus()
        End If
        If RadioButton5.Checked = True Then
            Dim myForm As New Frm_seekarhistory
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodebegin1.Text = myFormParameterStrA
            TxtCodebegin1.Focus()
        End If
        ' Clearing the shared value stops one lookup's result from being read by the next caller.
        myFormParameterStrA = ""
    End Sub

    ''' <summary>
    ''' Same flow as BtnSeekBegin1_Click for the second panel, using RadioButton6 to RadioButton10
    ''' and TxtCodebegin2.
    ''' </summary>
    Private Sub BtnSeekBegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin2.Click
        If RadioButton6.Checked = True Then
            Dim myForm As New Frm_seekpropertypart
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If
        If RadioButton7.Checked = True Then
            Dim myForm As New Frm_seeklandzone
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If
        If RadioButton8.Checked = True Then
            Dim myForm As New Frm_seekproperty
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodebegin2.Text = myFormParameterStrA
            TxtCodebegin2.Focus()
        End If
        If RadioButton10.Checked = True Then
            Dim myForm As New Frm_seekarhistory
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodebegin2.Text = myFormParameterStrA
            TxtCodebegin2.Focus()
        End If
        myFormParameterStrA = ""
    End Sub

    ''' <summary>
    ''' Only the property and receivable-history modes have an end-of-range code, so only
    ''' RadioButton3 and RadioButton5 open a search here; a non-empty result fills TxtCodeend1.
    ''' </summary>
    Private Sub BtnSeekEnd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd1.Click
        If RadioButton3.Checked = True Then
            Dim myForm As New Frm_seekproperty
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodeend1.Text = myFormParameterStrA
            TxtCodeend1.Focus()
        End If
        If RadioButton5.Checked = True Then
            Dim myForm As New Frm_seekarhistory
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodeend1.Text = myFormParameterStrA
            TxtCodeend1.Focus()
        End If
        myFormParameterStrA = ""
    End Sub

    ''' <summary>
    ''' Second-panel counterpart of BtnSeekEnd1_Click, driven by RadioButton8 and RadioButton10 and
    ''' filling TxtCodeend2.
    ''' </summary>
    Private Sub BtnSeekEnd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd2.Click
        If RadioButton8.Checked = True Then
            Dim myForm As New Frm_seekproperty
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodeend2.Text = myFormParameterStrA
            TxtCodeend2.Focus()
        End If
        If RadioButton10.Checked = True Then
            Dim myForm As New Frm_seekarhistory
            myForm.Location = New Point(129, 101)
            myForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodeend2.Text = myFormParameterStrA
            TxtCodeend2.Focus()
        End If
        myFormParameterStrA = ""
    End Sub

#End Region

End Class
