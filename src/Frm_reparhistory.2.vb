' Sets up a report filter form for history records, then lets the user pick code ranges and launch
' printing or report design. On load it runs a language pass that fills captions, combo items and
' message strings, then reads the user's Permission row to enable or disable the print and design
' toolbar buttons, then resets the filters. The message strings must exist before the permission
' check runs, because its error box uses one of them. The connection, command and reader are
' shared module-level objects. Lookup dialogs and the language editor exchange values with this
' form through myFormParameterStrA.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Frm_reparhistory
    Inherits System.Windows.Forms.Form

    Private Sub Frm_reparhistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileNoGrid(Me, TabControl)
        SetLanguage()
        ' Captured only after SetLanguage has run, so it holds the caption as it stands after the
        ' language pass.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub
    Private Sub SetLanguage()
        ' For this form the path is the startup folder plus \Language\Frm_reparhistory.ns; with no
        ' file the designer captions stay.
        Dim myLanguageFile As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not File.Exists(myLanguageFile) Then Exit Sub
        Using sr As StreamReader = File.OpenText(myLanguageFile)
            Dim s As String
            Dim Buffer As String
            Dim mArray() As String
            s = sr.ReadLine
            ' Cleared before the file is read, so any items these combos hold afterwards come from
            ' this pass.
            ComboLevelbegin1.Items.Clear()
            ComboArhome1.Items.Clear()
            ComboArmarriestatus1.Items.Clear()
            ComboLevelbegin2.Items.Clear()
            ComboLevelend1.Items.Clear()
            ComboLevelend2.Items.Clear()
            ComboMonth1.Items.Clear()
            ComboMonth2.Items.Clear()
            ComboCardstatus.Items.Clear()
            Do While Not s Is Nothing
                ' Each line is comma-separated and its first field is a tag naming the kind of
                ' control or message it applies to.
                mArray = Split(s, ",")
                Buffer = Trim(mArray(0))
                If Buffer = "LAB" Or Buffer = "BTN" Or Buffer = "CHB" Or _
                    Buffer = "TOT" Or Buffer = "GRB" Or Buffer = "TAB" Then
                    ShowLangText(Me, Me.TabControl, Me.ToolTip, mArray)
                End If
                If Buffer = "RBT" Then ShowLangRadio(Me, Me.TabControl, mArray)
                If Buffer = "CMB" Then ShowLangCombo(Me, Me.TabControl, mArray)
                If Buffer = "FRM" Then ShowLangForm(Me, mArray)
                If Buffer = "TST" Or Buffer = "TSP" Then ShowLangToolStrip(Me, mArray)
                If Buffer = "MSG" Then
                    ' For MSG lines the second field chooses which warning, duplicate, not-found
                    ' or error string receives the text.
                    If mArray(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "DUP" Then mDupMsg = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mArray(1), mArray)
                    If mArray(1) = "ERR" Then mErrorMsg = ShowLangMSG(mArray(1), mArray)
                End If
                s = sr.ReadLine
                ' Reading stops at end of file or at the first blank line, so lines after a blank
                ' line are ignored.
                If Trim(s).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub
    Private Sub CleckPermission()
        ' Picks the provider for the shared connection and command; a value other than 0, 1 or 2
        ' leaves the previous objects in place.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mSql As String = ""
        Dim mFormname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim mUserMarker As String = "?"
            Dim mFormMarker As String = "?"
            ' OleDb matches parameters by position with "?", so the order in which the parameters
            ' are added below must follow the query's order. The other providers match by name.
            If myDatabasetype <> 0 Then
                mUserMarker = "@Usercode"
                mFormMarker = "@Formname"
            End If
            mSql = "Select * From Permission Where Usercode=" & mUserMarker & " "
            mSql = mSql & "And Formname=" & mFormMarker
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.Clear()
                ' Parameters are created from the command itself and held as Object, so one block
                ' serves all three providers.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Usercode"
                mParam.Value = myUserCode
                .Parameters.Add(mParam)
                mParam = .CreateParameter()
                mParam.ParameterName = "@Formname"
                mParam.Value = mFormname
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Values are uppercased, so "n" and "N" both count as a refusal. Anything else, or
                ' no matching row, leaves the buttons as they are.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' mErrorMsg comes from the MSG/ERR line of the language file and is used as the prefix
            ' to the exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    Private Sub Frm_reparhistory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down move focus forward and Up moves it back via Shift+Tab. Each returns at
        ' once, so no other shortcut is checked for that key.
        If e.KeyCode = Keys.Enter Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Down Then SendKeys.SendWait("{Tab}") : Exit Sub
        If e.KeyCode = Keys.Up Then SendKeys.SendWait("+{Tab}") : Exit Sub
        If e.KeyCode = Keys.F4 Then ClearText()
        ' The F5 and F6 shortcuts check the toolbar buttons' Enabled state, so a permission that
        ' disabled a button also blocks its shortcut.
        If e.KeyCode = Keys.F5 AndAlso ToolStripPrint.Enabled Then PrintData("P")
        If e.KeyCode = Keys.F6 AndAlso ToolStripDesign.Enabled Then PrintData("D")
        If e.KeyCode = Keys.F9 Then Me.Close()
        If e.KeyCode = Keys.F12 Then Me.Text = SwitchMode(Me.Text)
        Dim mForm As Frm_language
        ' Ctrl+L opens the language editor, passing this form's name through the shared parameter
        ' string; the "SS" version skips it.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            mForm = New Frm_language
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog()
        End If
    End Sub
    Private Sub Frm_reparhistory_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so it is not also delivered to the focused control after
        ' KeyDown has already moved focus.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub
    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub
    ''' <summary>
    ''' Restores the default layout: both sections show only their code range fields, while the
    ''' level, name, month, status, income, date and card filters are hidden and reset.
    ''' </summary>
    Private Sub ClearText()
        LbBegin1.Visible = True
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin1.Visible = True

        LbEnd1.Visible = True
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = True
        BtnSeekEnd1.Visible = True

        ComboLevelbegin1.Visible = False
        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException on an empty combo, so each
        ' of these combos must hold at least one item by the time this runs.
        ComboLevelbegin1.SelectedIndex = 0
        ComboLevelend1.Visible = False
        ComboLevelend1.SelectedIndex = 0

        LbLevelbegin1.Visible = False
        LbLevelend1.Visible = False
        LbNamebegin1.Visible = False
        LbNameend1.Visible = False

        TxtNamebegin1.Visible = False
        TxtNameend1.Visible = False

        LbMonth1.Visible = False
        ComboMonth1.Visible = False

        LbArmarriestatus1.Visible = False
        ComboArmarriestatus1.Visible = False
        LbArhome1.Visible = False
        ComboArhome1.Visible = False

        LbIncomebegin1.Visible = False
        TxtIncomebegin1.Visible = False
        TxtIncomebegin1.Value = 0
        LbIncomeend1.Visible = False
        TxtIncomeend1.Visible = False
        TxtIncomeend1.Value = 0
        ' Focus is requested for the first section here and again for the second at the end.
        ' Whichever call takes effect last decides where the cursor lands.
        TxtCodebegin1.Focus()
        RadioButton1.Checked = True
        LbBeginday.Visible = False
        TxtBeginday.Visible = False
        TxtBeginday.DateTime = DateTime.Now
        LbStatuscard.Visible = False
        ComboCardstatus.Visible = False
        ComboCardstatus.SelectedIndex = 0
        ProgressBar.Value = 0

        LbBegin2.Visible = True
        TxtCodebegin2.Text = ""
        TxtCodebegin2.Visible = True
        BtnSeekbegin2.Visible = True

        LbEnd2.Visible = True
        TxtCodeend2.Text = ""
        TxtCodeend2.Visible = True
        BtnSeekend2.Visible = True

        ComboLevelbegin2.Visible = False
        ComboLevelbegin2.SelectedIndex = 0
        ComboLevelend2.Visible = False
        ComboLevelend2.SelectedIndex = 0

        LbLevelbegin2.Visible = False
        LbLevelend2.Visible = False
        LbNamebegin2.Visible = False
        LbNameend2.Visible = False

        TxtNamebegin2.Visible = False
        TxtNameend2.Visible = False

        LbMonth2.Visible = False
        ComboMonth2.Visible = False

        TxtCodebegin2.Focus()
        ' RadioButton8 and RadioButton12 are the second section's default choices, and
        ' RadioButton1 is the first section's.
        RadioButton8.Checked = True
        RadioButton12.Checked = True
    End Sub
    Private Sub BtnSeekBegin1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin1.Click
        Dim mForm As Frm_seekarhistory
        ' The lookup is offered only when RadioButton1, 16 or 17 is selected. Under other choices
        ' the button does nothing.
        If RadioButton1.Checked Or RadioButton16.Checked Or RadioButton17.Checked Then
            mForm = New Frm_seekarhistory
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog(Me)
            ' The dialog hands back the chosen code through myFormParameterStrA. An empty string
            ' leaves the current text unchanged.
            If myFormParameterStrA.Length > 0 Then TxtCodebegin1.Text = myFormParameterStrA
            TxtCodebegin1.Focus()
        End If
    End Sub
    Private Sub BtnSeekEnd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd1.Click
        Dim mForm As Frm_seekarhistory
        If RadioButton1.Checked Or RadioButton16.Checked Or RadioButton17.Checked Then
            mForm = New Frm_seekarhistory
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodeend1.Text = myFormParameterStrA
            TxtCodeend1.Focus()
        End If
    End Sub
    Private Sub BtnSeekBegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin2.Click
        Dim mForm As Frm_seekarhistory
        ' In the second section only RadioButton8 enables the lookup dialog.
        If RadioButton8.Checked Then
            mForm = New Frm_seekarhistory
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodebegin2.Text = myFormParameterStrA
            TxtCodebegin2.Focus()
        End If
    End Sub
    Private Sub BtnSeekEnd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend2.Click
        Dim mForm As Frm_seekarhistory
        If RadioButton8.Checked Then
            mForm = New Frm_seekarhistory
            mForm.Location = New Point(129, 101)
            mForm.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then TxtCodeend2.Text = myFormParameterStrA
            TxtCodeend2.Focus()
        End If
    End Sub
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        ' "P" is the same argument that F5 passes, so the toolbar button and the key share one
        ' path.
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' "D" is the same argument that F6 passes.
        PrintData("D")
    End Sub

End Class
