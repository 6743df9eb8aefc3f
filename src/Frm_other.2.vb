' Loads translated captions and messages for this form from a per-form language file, checks the
' user's permissions and clears the inputs when the form opens, then maps keys to focus moves and
' commands. On load, the controls are registered in the language file before SetLanguage reads
' that file. SetLanguage sends each comma-separated line to a helper chosen by its type code, and
' it stores message texts in fields that other routines use later. KeyDown handles navigation and
' the function-key commands, and KeyPress marks Enter as handled.
Partial Public Class Frm_other
    Inherits System.Windows.Forms.Form

    Private Sub Frm_other_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '.Add Language Control To Language file
        Call CreateLanguageFileNoGrid(Me, TabControl)

        '.Call Function Set Language Control 
        Call SetLanguage()

        ' The title is captured after SetLanguage, so it holds the translated text rather than the
        ' designer text.
        mFormtext = Me.Text

        'Call function Check Permission
        Call CleckPermission()

        'Call function Clear text box for Add Data
        Call ClearText()

    End Sub
    Private Sub SetLanguage()

        ' The file is named after the form and sits in a Language folder under the startup path;
        ' if it is absent, the form keeps its designer texts and messages.
        Dim mFileName As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If IO.File.Exists(mFileName) = False Then
            Exit Sub
        End If
        Dim objReader As IO.StreamReader
        objReader = IO.File.OpenText(mFileName)
        Dim mStrFileLine As String
        Try
            mStrFileLine = objReader.ReadLine

            'Clear New Item Of Combo Box for Reset New Text preapre New Language
            ComboOther_status.Items.Clear()
            ComboOther_stock.Items.Clear()
            ComboArcardtype.Items.Clear()

            Do Until mStrFileLine Is Nothing
                ' Field 0 is the type code that picks the handler, and for MSG rows field 1 picks
                ' the message slot; a caption that contains a comma is split into extra fields.
                Dim mStrName() As String = Split(mStrFileLine, ",")
                Dim tStrControlType As String = Trim(mStrName(0))

                '. Set Language Each Control
                If (tStrControlType = "LAB" Or tStrControlType = "BTN" Or tStrControlType = "CHB" Or tStrControlType = "TOT" Or tStrControlType = "GRB" Or tStrControlType = "TAB") Then
                    Call ShowLangText(Me, TabControl, ToolTip, mStrName)
                End If

                If tStrControlType = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mStrName)
                End If

                If tStrControlType = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mStrName)
                End If

                If tStrControlType = "FRM" Then
                    Call ShowLangForm(Me, mStrName)
                End If

                If tStrControlType = "TST" Or tStrControlType = "TSP" Then
                    Call ShowLangToolStrip(Me, mStrName)
                End If

                If tStrControlType = "GRD" Then
                    Call ShowLangGrid(Me, GridView, mStrName)
                End If

                If tStrControlType = "MSG" Then
                    If mStrName(1) = "ADD" Then mAddMsg = ShowLangMSG(mStrName(1), mStrName)
                    If mStrName(1) = "EDT" Then mEditMsg = ShowLangMSG(mStrName(1), mStrName)
                    If mStrName(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mStrName(1), mStrName)
                    If mStrName(1) = "WAN" Then mWarningMsg = ShowLangMSG(mStrName(1), mStrName)
                    If mStrName(1) = "DUP" Then mDupMsg = ShowLangMSG(mStrName(1), mStrName)
                    If mStrName(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mStrName(1), mStrName)
                    If mStrName(1) = "ERR" Then mErrorMsg = ShowLangMSG(mStrName(1), mStrName)
                End If

                '. New Read Line
                mStrFileLine = objReader.ReadLine
                ' VB's Trim turns Nothing into an empty string, so reaching the end of the file
                ' exits here, and so does a blank line; any lines after a blank one are ignored.
                If Trim(mStrFileLine).Length = 0 Then
                    Exit Do
                End If
            Loop
            objReader.Close()
        Finally
            ' Dispose runs even if a Show helper throws partway through the file; on the normal
            ' path the reader has already been closed above.
            If objReader IsNot Nothing Then
                objReader.Dispose()
            End If
        End Try
    End Sub


    Private Sub Frm_other_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter and Down send Tab and Up sends Shift+Tab, which moves focus through the tab order
        ' like a data-entry grid.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        Else
            If e.KeyCode = Keys.Down Then
                SendKeys.SendWait("{Tab}")
            Else
                If e.KeyCode = Keys.Up Then
                    SendKeys.SendWait("+{Tab}")
                Else
                    ' The function keys are checked independently, so each pressed key triggers at
                    ' most its own command: F2 saves, F3 deletes, F4 clears, F5 and F6 call
                    ' PrintData with "P" and "D", F9 closes and F12 switches the mode shown in the
                    ' title.
                    If e.KeyCode = Keys.F2 Then
                        Call SaveData()
                    End If
                    If e.KeyCode = Keys.F3 Then
                        Call DeleteData()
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
                    ' Comparison binds tighter than And, so this tests Ctrl together with L; the
                    ' language editor receives this form's name through the shared parameter and
                    ' opens modally, unless the version is "SS".
                    If e.Control And e.KeyCode = Keys.L Then
                        If myVersion <> "SS" Then
                            myFormParameterStrA = Me.Name
                            Dim fLanguage As New Frm_language
                            fLanguage.Location = New Point(129, 101)
                            fLanguage.ShowDialog()
                        End If
                    End If

                End If
            End If

        End If
    End Sub


    Private Sub Frm_other_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(13) is the Enter character; it is marked handled because KeyDown has already turned
        ' Enter into a Tab.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

End Class
