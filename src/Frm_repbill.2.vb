' Runs the setup and input handling for a report filter form with three tab groups. On load the
' form builds its language file, applies translations, stores its title, checks the user's
' permissions and resets every filter. SetLanguage reads a comma-separated language file, passes
' each line to a helper chosen by its tag, and fills the shared message fields. CleckPermission
' uses the shared myConn, myCmd and mySqldr objects to read this user's Permission row and disable
' toolbar items. KeyDown maps keys to navigation and to the clear, print, design and close
' actions.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_repbill
    Inherits System.Windows.Forms.Form

    Private Sub Frm_repbill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load Form
        CreateLanguageFileNoGrid(Me, TabControl)
        ' SetLanguage must run before ClearText, because it empties the combo lists and hands CMB
        ' lines to ShowLangCombo, and ClearText then selects index 0 in those combos.
        SetLanguage()
        ' The title is saved after SetLanguage so that any FRM line in the language file has
        ' already been applied to it.
        mFormtext = Me.Text
        CleckPermission()
        ClearText()
    End Sub

    Private Sub SetLanguage()
        ' The file is named after the form, under a Language folder beside the executable; if it
        ' is missing, the designer texts and combo items stay as they are.
        Dim mySourcePath As String = Application.StartupPath & "\" & "Language" & "\" & Me.Name & ".ns"
        If System.IO.File.Exists(mySourcePath) = False Then
        Else
            Dim myReader As System.IO.StreamReader = System.IO.File.OpenText(mySourcePath)
            Dim myValue As String
            Dim myCtlName As String
            Dim mySplit() As String
            Try
                myValue = myReader.ReadLine()
                ' Combos are cleared only when a language file exists, so their items come only
                ' from that file in that case.
                ComboArtype.Items.Clear()
                ComboArtype2.Items.Clear()
                ComboPayby.Items.Clear()
                ComboPayby3.Items.Clear()
                ComboPaytype.Items.Clear()
                ComboPaytype2.Items.Clear()
                ComboPaytype3.Items.Clear()
                ComboTaxtype.Items.Clear()
                ComboTaxtype2.Items.Clear()
                ComboTaxtype3.Items.Clear()
                ComboCardtype.Items.Clear()
                ComboCardtype2.Items.Clear()
                ComboCardtype3.Items.Clear()
                Do Until myValue Is Nothing
                    ' The first comma field is a tag naming the kind of control; for example a
                    ' line tagged MSG with ERR in the second field sets mErrorMsg.
                    mySplit = Split(myValue, ",")
                    myCtlName = Trim(mySplit(0))
                    If myCtlName = "LAB" Or myCtlName = "BTN" Or myCtlName = "CHB" Or myCtlName = "TOT" Or myCtlName = "GRB" Or myCtlName = "TAB" Then
                        ShowLangText(Me, TabControl, ToolTip, mySplit)
                    End If
                    If myCtlName = "RBT" Then ShowLangRadio(Me, TabControl, mySplit)
                    If myCtlName = "CMB" Then ShowLangCombo(Me, TabControl, mySplit)
                    If myCtlName = "FRM" Then ShowLangForm(Me, mySplit)
                    If myCtlName = "TST" Or myCtlName = "TSP" Then ShowLangToolStrip(Me, mySplit)
                    If myCtlName = "MSG" Then
                        If mySplit(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mySplit(1), mySplit)
                        If mySplit(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mySplit(1), mySplit)
                        If mySplit(1) = "DUP" Then mDupMsg = ShowLangMSG(mySplit(1), mySplit)
                        If mySplit(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mySplit(1), mySplit)
                        If mySplit(1) = "ERR" Then mErrorMsg = ShowLangMSG(mySplit(1), mySplit)
                    End If
                    myValue = myReader.ReadLine()
                    ' Reading stops at end of file or at the first blank line. Trim turns Nothing
                    ' into an empty string, so end of file also exits here.
                    If Trim(myValue).Length = 0 Then Exit Do
                Loop
                myReader.Close()
            Finally
                ' The Finally block releases the reader if a helper throws partway through the
                ' file.
                If Not myReader Is Nothing Then
                    myReader.Dispose()
                End If
            End Try
        End If
    End Sub

    Private Sub CleckPermission()
        ' 0 selects OleDb, 1 selects SqlClient and 2 selects MySQL. Any other value leaves myConn
        ' and myCmd as they already were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySql As String = ""
        Dim Fname As String = Me.Name
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            Dim myParamUser As String = "@Usercode"
            Dim myParamForm As String = "@Formname"
            ' OleDb binds "?" markers by position and ignores names, so parameters must be added
            ' user first, then form name.
            If myDatabasetype = 0 Then
                myParamUser = "?"
                myParamForm = "?"
            End If
            mySql = "Select * From Permission Where Usercode=" & myParamUser & " "
            mySql = mySql & "And Formname=" & myParamForm
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                Dim myParam As Object = .CreateParameter()
                myParam.ParameterName = "@Usercode"
                ' Appending "" turns a Nothing user code into an empty string before binding.
                myParam.Value = myUserCode & ""
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Formname"
                myParam.Value = Fname
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader()
            End With
            ' Only the first matching row is read. If no row matches, the permission fields keep
            ' their earlier values and both toolbar items stay enabled.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                ' Values are upper-cased first, so "n" also disables an item, and any value other
                ' than N leaves it enabled.
                If mCanprint = "N" Then ToolStripPrint.Enabled = False
                If mCandesign = "N" Then ToolStripDesign.Enabled = False
                If mCanopen = "N" Then myConn.Close()
            End If
            myConn.Close()
        Catch ex As Exception
            ' The message prefix comes from the MSG,ERR line of the language file. If that line is
            ' absent, only the exception text is shown.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub Frm_repbill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward by sending Tab. Up sends "+{Tab}", where "+" means
            ' Shift, so focus moves backward.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 passes "P" and F6 passes "D" to PrintData, matching the print and design toolbar
            ' actions.
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' F12 replaces the title with whatever SwitchMode returns for the current title.
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L opens the language editor as a modal dialog unless myVersion is "SS". The
            ' form name reaches the editor through myFormParameterStrA.
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim myLanguageForm As New Frm_language
                myLanguageForm.Location = New Drawing.Point(129, 101)
                myLanguageForm.ShowDialog()
            End If
        End If
    End Sub

    Private Sub Frm_repbill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marking Enter as handled keeps the character from reaching the focused control after
        ' KeyDown has already turned it into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        ClearText()
    End Sub

    ''' <summary>
    ''' Resets all three tab groups. The first two show a date range set to today and hide the code
    ''' range and extra filters. The third shows the year field and hides its other filters.
    ''' </summary>
    Private Sub ClearText()
        ' Clear Text
        LbDaybegin.Visible = True
        LbDayend.Visible = True
        Txtdaybegin.Visible = True
        Txtdaybegin.DateTime = Date.Now
        TxtDayend.Visible = True
        TxtDayend.DateTime = Date.Now
        LbCodebegin.Visible = False
        LbCodeend.Visible = False
        TxtCodebegin.Visible = False
        TxtCodeend.Visible = False
        TxtCodebegin.Text = ""
        TxtCodeend.Text = ""
        BtnSeekbegin.Visible = False
        BtnSeekend.Visible = False
        LbPaytype.Visible = False
        ComboPaytype.Visible = False
        ' Setting SelectedIndex to 0 requires the combo to hold at least one item; an empty combo
        ' throws ArgumentOutOfRangeException here.
        ComboPaytype.SelectedIndex = 0
        LbTaxtype.Visible = False
        ComboTaxtype.Visible = False
        ComboTaxtype.SelectedIndex = 0
        LbPayby.Visible = False
        ComboPayby.Visible = False
        ComboPayby.SelectedIndex = 0
        LbArtype.Visible = False
        ComboArtype.Visible = False
        ComboArtype.SelectedIndex = 0
        LbContract.Visible = False
        LbPerson.Visible = False
        ' Focus has no effect on a hidden control, so this call does nothing while the code fields
        ' are invisible.
        TxtCodebegin.Focus()
        RadioButton1.Checked = True
        LbCardtype.Visible = True
        ComboCardtype.Visible = True
        ComboCardtype.SelectedIndex = 0
        LbCardtype2.Visible = True
        ComboCardtype2.Visible = True
        ComboCardtype2.SelectedIndex = 0
        LbCardtype3.Visible = True
        ComboCardtype3.Visible = True
        ComboCardtype3.SelectedIndex = 0
        ' The card type label and combo are put back at fixed points, so the layout is the same
        ' after every reset.
        LbCardtype.Location = New Drawing.Point(559, 85)
        ComboCardtype.Location = New Drawing.Point(663, 83)


        LbDaybegin2.Visible = True
        LbDayend2.Visible = True
        TxtDaybegin2.Visible = True
        TxtDaybegin2.DateTime = Date.Now
        TxtDayend2.Visible = True
        TxtDayend2.DateTime = Date.Now
        LbCodebegin2.Visible = False
        LbCodeend2.Visible = False
        TxtCodebegin2.Visible = False
        TxtCodeend2.Visible = False
        TxtCodebegin2.Text = ""
        TxtCodeend2.Text = ""
        BtnSeekbegin2.Visible = False
        BtnSeekend2.Visible = False
        LbPaytype2.Visible = False
        ComboPaytype2.Visible = False
        ComboPaytype2.SelectedIndex = 0
        LbTaxtype2.Visible = False
        ComboTaxtype2.Visible = False
        ComboTaxtype2.SelectedIndex = 0
        LbArtype2.Visible = False
        ComboArtype2.Visible = False
        ComboArtype2.SelectedIndex = 0
        LbContract2.Visible = False
        LbPerson2.Visible = False
        TxtCodebegin2.Focus()
        RadioButton13.Checked = True
        LbCardtype2.Location = New Drawing.Point(559, 86)
        ComboCardtype2.Location = New Drawing.Point(663, 83)

        LbYear.Visible = True
        TxtYear.Visible = True
        ' Year returns an integer, which VB converts to text for the box, so the field shows the
        ' current four-digit year.
        TxtYear.Text = Year(Date.Now)
        LbPaytype3.Visible = False
        ComboPaytype3.Visible = False
        ComboPaytype3.SelectedIndex = 0
        LbTaxtype3.Visible = False
        ComboTaxtype3.Visible = False
        ComboTaxtype3.SelectedIndex = 0
        LbPayby3.Visible = False
        ComboPayby3.Visible = False
        ComboPayby3.SelectedIndex = 0
        TxtYear.Focus()
        RadioButton22.Checked = True
        ' The third group's card type controls sit higher than in the other two groups, at y 60
        ' and 57 instead of around 85.
        LbCardtype3.Location = New Drawing.Point(559, 60)
        ComboCardtype3.Location = New Drawing.Point(663, 57)
    End Sub
End Class
