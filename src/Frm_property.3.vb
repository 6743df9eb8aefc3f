' Applies a per-form language file to the form's controls, grid, tool strip and message texts,
' then checks permissions and resets the inputs when the form loads. Key handling moves focus on
' Enter and the arrow keys and maps function keys to save, delete, clear, print, preview, close
' and mode switching. Ctrl+L opens the language editor for this form unless the version is "SS".
Imports DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    Private Sub Frm_property_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CreateLanguageFileWithGrid(Me, TabControl, GridControl)
        SetLanguage()
        ' mFormtext keeps the title as it stands after SetLanguage has run.
        mFormtext = Me.Text

        Call CleckPermission()
        Call ClearText()

    End Sub

    Private Sub Frm_property_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Marking Enter handled stops its default key-press processing, since KeyDown already
            ' turns Enter into a Tab.
            e.Handled = True
        End If
    End Sub

    Private Sub Frm_property_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim fLanguage As Frm_language
        If e.KeyCode = Keys.Enter Then
            ' Enter and Down move focus forward; Up sends Shift+Tab, because "+" means Shift in
            ' SendKeys.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion = "SS" Then Exit Sub
            ' The form name is handed to Frm_language through myFormParameterStrA before the
            ' dialog opens.
            myFormParameterStrA = Me.Name
            fLanguage = New Frm_language
            fLanguage.Location = New Point(129, 101)
            fLanguage.ShowDialog()
        End If
    End Sub

    Private Sub SetLanguage()
        ' The file is Language\<form name>.ns under the startup folder; without it the default
        ' texts stay.
        Dim sFile As String = Application.StartupPath & "\" & "Language" & "\" & Me.Name & ".ns"
        Dim sLine As String
        Dim sStr() As String
        Dim sCmp As String

        If Not IO.File.Exists(sFile) Then Exit Sub

        ' Both combo lists are emptied before any line is read, so a file with no CMB lines leaves
        ' them empty.
        ComboArcardtype.Items.Clear()
        ComboProperty_stock.Items.Clear()
        Using sw As IO.StreamReader = IO.File.OpenText(sFile)
            sLine = sw.ReadLine
            Do While Not sLine Is Nothing
                ' The first comma-separated field is a tag choosing the handler; MSG lines use a
                ' second field to choose which message variable is set.
                sStr = Split(sLine, ",")
                sCmp = Trim(sStr(0))
                If sCmp = "LAB" Or sCmp = "BTN" Or sCmp = "CHB" Or sCmp = "TOT" Or sCmp = "GRB" Or sCmp = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, sStr)
                ElseIf sCmp = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, sStr)
                ElseIf sCmp = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, sStr)
                ElseIf sCmp = "FRM" Then
                    Call ShowLangForm(Me, sStr)
                ElseIf sCmp = "TST" Or sCmp = "TSP" Then
                    Call ShowLangToolStrip(Me, sStr)
                ElseIf sCmp = "GRD" Then
                    Call ShowLangGrid(Me, GridView, sStr)
                ElseIf sCmp = "MSG" Then
                    If sStr(1) = "ADD" Then mAddMsg = ShowLangMSG(sStr(1), sStr)
                    If sStr(1) = "EDT" Then mEditMsg = ShowLangMSG(sStr(1), sStr)
                    If sStr(1) = "DEL" Then mDeleteMsg = ShowLangMSG(sStr(1), sStr)
                    If sStr(1) = "WAN" Then mWarningMsg = ShowLangMSG(sStr(1), sStr)
                    If sStr(1) = "DUP" Then mDupMsg = ShowLangMSG(sStr(1), sStr)
                    If sStr(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(sStr(1), sStr)
                    If sStr(1) = "ERR" Then mErrorMsg = ShowLangMSG(sStr(1), sStr)
                End If
                sLine = sw.ReadLine
                ' At end of file ReadLine returns Nothing, which Trim turns into an empty string,
                ' so the loop ends there or at the first blank line, ignoring any lines after it.
                If Trim(sLine).Length = 0 Then Exit Do
            Loop
            sw.Close()
        End Using
    End Sub

End Class
