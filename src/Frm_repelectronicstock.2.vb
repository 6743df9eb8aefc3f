' Drives a report-criteria form for electronic stock with two sets of code-range, stock and type
' choices plus a year field. On load it prepares the form's language file, applies translated
' captions, combo items and message texts from that file, reads the user's print and design rights
' for this form, then resets every criterion to its default. Seek buttons open modal lookup
' dialogs and read the chosen code from the shared myFormParameterStrA afterwards. They either
' copy it into a text box or hand it to ShowData or ShowData1. Keyboard shortcuts mirror the
' toolbar actions.
Imports System.IO
Partial Public Class Frm_repelectronicstock
    Inherits System.Windows.Forms.Form

    '------------------  Language  ------------------------
    '-- Message --
    '-------------------End Language-----------------------------

    Private Sub Frm_repelectronicstock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileNoGrid(Me, TabControl)
        ' Order matters here: SetLanguage empties the stock, status, card type and card status
        ' combos, and ClearText afterwards selects item 0 in four of them.
        SetLanguage()
        ' Captured after SetLanguage, so mFormtext holds whatever caption SetLanguage left in
        ' place rather than the designer text.
        mFormtext = Me.Text
        ' A database failure inside this call only shows a message box, and loading then goes on
        ' to ClearText.
        CleckPermission()
        ClearText()

    End Sub
    ''' <summary>
    ''' Reads StartupPath\Language\&lt;form name&gt;.ns line by line. Each line is comma-separated,
    ''' and the tag in its first field decides which helper applies it. With no such file, the form
    ''' keeps its designer texts and combo items untouched.
    ''' </summary>
    Private Sub SetLanguage()
        Dim myFile As String
        myFile = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If File.Exists(myFile) = False Then
            Exit Sub
        End If
        Using mSR As StreamReader = File.OpenText(myFile)
            Dim mString As String
            Dim mLineString As String
            Dim mLanguage() As String
            mString = mSR.ReadLine
            ' The combo lists are emptied only once the file is known to exist, so designer items
            ' are dropped only when a language file is present.
            ComboStock1.Items.Clear()
            ComboStatus1.Items.Clear()
            ComboStock2.Items.Clear()
            ComboStatus2.Items.Clear()
            ComboCardstatus.Items.Clear()
            ComboCardtype.Items.Clear()

            Do While Not mString Is Nothing
                mLanguage = Split(mString, ",")
                mLineString = Trim(mLanguage(0))
                ' Tags are trimmed before comparison, so " LAB" and "LAB" match alike, and a line
                ' whose tag fits no group is skipped.
                If mLineString = "LAB" Or mLineString = "BTN" Or mLineString = "CHB" Or mLineString = "TOT" Or mLineString = "GRB" Or mLineString = "TAB" Then
                    ShowLangText(Me, TabControl, ToolTip, mLanguage)
                End If
                If mLineString = "RBT" Then
                    ShowLangRadio(Me, TabControl, mLanguage)
                End If
                If mLineString = "CMB" Then
                    ShowLangCombo(Me, TabControl, mLanguage)
                End If
                If mLineString = "FRM" Then
                    ShowLangForm(Me, mLanguage)
                End If
                If mLineString = "TST" Or mLineString = "TSP" Then
                    ShowLangToolStrip(Me, mLanguage)
                End If
                ' For a line such as "MSG,ERR,..." the second field picks which message variable
                ' ShowLangMSG fills, here mErrorMsg. Unknown keys are ignored.
                If mLineString = "MSG" Then
                    If mLanguage(1) = "WAN1" Then
                        mWarningMsg1 = ShowLangMSG(mLanguage(1), mLanguage)
                    End If

                    If mLanguage(1) = "WAN2" Then
                        mWarningMsg2 = ShowLangMSG(mLanguage(1), mLanguage)
                    End If
                    If mLanguage(1) = "DUP" Then
                        mDupMsg = ShowLangMSG(mLanguage(1), mLanguage)
                    End If
                    If mLanguage(1) = "NFD" Then
                        mNotFoundMsg = ShowLangMSG(mLanguage(1), mLanguage)
                    End If
                    If mLanguage(1) = "ERR" Then
                        mErrorMsg = ShowLangMSG(mLanguage(1), mLanguage)
                    End If

                End If
                mString = mSR.ReadLine
                ' Reading stops at end of file or at the first empty or whitespace-only line,
                ' because Trim turns Nothing into an empty string. Any lines after a blank one are
                ' never applied.
                If Trim(mString).Length = 0 Then
                    Exit Do
                End If
            Loop
            mSR.Close()
        End Using
    End Sub
    ''' <summary>
    ''' Builds a connection and command for the configured provider, then looks up the Permission
    ''' row for the current user and this form's Name. It disables the print or design toolbar
    ''' button when the matching column holds N.
    ''' </summary>
    Private Sub CleckPermission()
        ' Fresh command objects on each call mean the parameter collection starts empty, so the
        ' two Add calls below never stack on earlier ones. Database types 0 to 2 are the ones
        ' handled.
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
        Dim mySQL As String = ""
        Dim myFormName As String
        myFormName = Me.Name

        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb matches ? placeholders by position and ignores parameter names. For type 0 the
            ' Add order below, Usercode then Formname, must therefore match the order in the text;
            ' SQL Server and MySQL bind by the @ names.
            If myDatabasetype = 0 Then
                mySQL = "Select * From Permission Where Usercode=? "
                mySQL = mySQL & "And Formname=?"
            Else
                mySQL = "Select * From Permission Where Usercode=@Usercode "
                mySQL = mySQL & "And Formname=@Formname"
            End If

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                ' Declared as Object so the same code serves all three providers through late
                ' binding.
                Dim myParam As Object
                myParam = .CreateParameter()
                myParam.ParameterName = "@Usercode"
                ' A Nothing user code is sent as an empty string, which matches only rows whose
                ' Usercode is empty.
                myParam.Value = If(myUserCode, "")
                .Parameters.Add(myParam)
                myParam = .CreateParameter()
                myParam.ParameterName = "@Formname"
                myParam.Value = myFormName
                .Parameters.Add(myParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is used. HasRows is False when the user has no row for
            ' this form, and then both toolbar buttons keep their enabled state.
            mySqldr.Read()

            If mySqldr.HasRows = True Then

                ' Values are upper-cased, so "n" and "N" both deny, while any other value,
                ' including an empty one, leaves the button as it was.
                mCanopen = mySqldr.Item("Canopen").ToString.ToUpper
                mCanprint = mySqldr.Item("Canprint").ToString.ToUpper
                mCandesign = mySqldr.Item("Candesign").ToString.ToUpper
                If mCanprint = "N" Then
                    ToolStripPrint.Enabled = False
                End If

                If mCandesign = "N" Then
                    ToolStripDesign.Enabled = False
                End If

                If mCanopen = "N" Then myConn.Close()
            End If

            myConn.Close()

        Catch ex As Exception
            ' mErrorMsg comes from the ERR line of the language file and is prefixed to the
            ' exception text.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Enter and Down move focus forward and Up moves it back by sending Tab or Shift+Tab, the plus
    ''' sign being the SendKeys code for Shift. Function keys map to clear, print, design, exit and
    ''' mode switch.
    ''' </summary>
    Private Sub Frm_repelectronicstock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F4 Then  ' Clear Text
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then  'Print
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then  'Design Report
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then    ' Exit Program
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L does nothing when myVersion is "SS".
            If myVersion = "SS" Then
                Exit Sub
            End If
            ' Shares myFormParameterStrA with the seek dialogs, so after Ctrl+L the variable holds
            ' this form's Name until a lookup overwrites it.
            myFormParameterStrA = Me.Name
            'Pass ฟอร์มที่ต้องการ change Lang
            Dim frm_language As New Frm_language
            frm_language.Location = New Point(129, 101)
            frm_language.ShowDialog()
        End If
    End Sub

    Private Sub Frm_repelectronicstock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the carriage-return character as handled so it does not reach the focused control
        ' after KeyDown has already turned Enter into a Tab.
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
        End If
    End Sub

    Private Sub ToolStripClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripClear.Click
        Call ClearText()
    End Sub

    ''' <summary>
    ''' Returns both criteria sets to the default layout. Only each begin code box and its seek
    ''' button show, and the end code, brand, class, place, status and card fields are hidden. The
    ''' stock and type labels move back to fixed positions, and RadioButton1, RadioButton8 and
    ''' RadioButton15 become checked.
    ''' </summary>
    Private Sub ClearText()

        LbBegin1.Visible = False
        TxtCodebegin1.Text = ""
        TxtCodebegin1.Visible = True
        BtnSeekBegin.Visible = True

        LbEnd1.Visible = False
        TxtCodeend1.Text = ""
        TxtCodeend1.Visible = False
        BtnSeekEnd.Visible = False

        LbStock1.Visible = True
        LbStock1.Location = New System.Drawing.Point(559, 58)

        ComboStock1.Visible = True
        ' Selecting index 0 needs the combo to hold at least one item, and the same holds for
        ' ComboCardtype, ComboCardstatus and ComboStock2 below.
        ComboStock1.SelectedIndex = 0
        ComboStock1.Location = New System.Drawing.Point(663, 55)

        LbPdtype1.Visible = True
        LbPdtype1.Location = New System.Drawing.Point(559, 31)

        LbPdbrand1.Visible = False
        LbPdclass1.Visible = False
        LbPlace1.Visible = False
        LbStatus1.Visible = False
        ComboStatus1.Visible = False

        RadioButton1.Checked = True
        TxtCodebegin1.Focus()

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

        LbStock2.Visible = True
        LbStock2.Location = New System.Drawing.Point(559, 58)

        ComboStock2.Visible = True
        ComboStock2.SelectedIndex = 0
        ComboStock2.Location = New System.Drawing.Point(663, 55)

        LbPdtype2.Visible = True
        LbPdtype2.Location = New System.Drawing.Point(559, 31)

        LbPdbrand2.Visible = False
        LbPdclass2.Visible = False
        LbPlace2.Visible = False
        LbStatus2.Visible = False
        ComboStatus2.Visible = False

        TxtCodebegin2.Focus()
        RadioButton8.Checked = True

        LbYear.Visible = True
        TxtYear.Visible = True
        ' Year returns an Integer, which is converted implicitly to text, so the default is the
        ' current year as digits.
        TxtYear.Text = Year(Date.Now)
        RadioButton15.Checked = True

    End Sub


    ''' <summary>
    ''' Each checked option opens its own lookup dialog owned by this form at a fixed position. The
    ''' tests are separate Ifs, so if more than one tested button were checked, each dialog would
    ''' open in turn.
    ''' </summary>
    Private Sub BtnSeekBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekBegin.Click

        If RadioButton1.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicpart
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ' The code chosen in the dialog is read from myFormParameterStrA after it closes and
            ' handed to ShowData rather than written into the text box here.
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If

        If RadioButton2.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicbrand
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If

        ' RadioButton4 and RadioButton27 share the location-code lookup.
        If RadioButton4.Checked = True Or RadioButton27.Checked = True Then
            Dim mfrmseek As New Frm_seeklocationcode
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin1.Focus()
        End If

        If RadioButton5.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronic
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ' The text box changes only when a non-empty code came back, so an empty result leaves
            ' the earlier entry in place.
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin1.Text = myFormParameterStrA
            End If
            TxtCodebegin1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the end of a range. RadioButton4 routes the part lookup through ShowData1, while
    ''' RadioButton5 and RadioButton7 copy the returned code straight into TxtCodeend1.
    ''' </summary>
    Private Sub BtnSeekEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekEnd.Click
        If RadioButton4.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicpart
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData1(myFormParameterStrA)
            TxtCodeend1.Focus()
        End If

        If RadioButton5.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronic
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend1.Text = myFormParameterStrA
            End If
            TxtCodeend1.Focus()
        End If

        If RadioButton7.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicpart
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend1.Text = myFormParameterStrA
            End If
            TxtCodeend1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as BtnSeekBegin_Click for the second criteria set. RadioButton8, 9,
    ''' 11 and 12 take the place of 1, 2, 4 and 5, and focus returns to TxtCodebegin2.
    ''' </summary>
    Private Sub BtnSeekBegin2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbegin2.Click
        If RadioButton8.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicpart
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If

        If RadioButton9.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicbrand
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If

        If RadioButton11.Checked = True Then
            Dim mfrmseek As New Frm_seeklocationcode
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData(myFormParameterStrA)
            TxtCodebegin2.Focus()
        End If

        If RadioButton12.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronic
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodebegin2.Text = myFormParameterStrA
            End If
            TxtCodebegin2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors BtnSeekEnd_Click for the second set. RadioButton11 passes the part lookup result to
    ''' ShowData1, while RadioButton12 and RadioButton14 copy it into TxtCodeend2 only when it is
    ''' non-empty.
    ''' </summary>
    Private Sub BtnSeekEnd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekend2.Click
        If RadioButton11.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicpart
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            ShowData1(myFormParameterStrA)
            TxtCodeend2.Focus()
        End If

        If RadioButton12.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronic
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend2.Text = myFormParameterStrA
            End If
            TxtCodeend2.Focus()
        End If

        If RadioButton14.Checked = True Then
            Dim mfrmseek As New Frm_seekelectronicpart
            mfrmseek.Location = New Point(129, 101)
            mfrmseek.ShowDialog(Me)
            If myFormParameterStrA.Length > 0 Then
                TxtCodeend2.Text = myFormParameterStrA
            End If
            TxtCodeend2.Focus()
        End If
    End Sub
End Class
