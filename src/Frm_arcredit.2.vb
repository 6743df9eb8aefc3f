' Handles this form's keyboard shortcuts, its load sequence, and loading translated text from a
' per-form language file. KeyDown turns Enter and the arrow keys into focus moves and maps
' function keys to the save, delete, clear, print, pay, close and mode routines. Load writes the
' language file for the form and its grid, then applies it through SetLanguage before copying the
' caption into mFormtext, so the stored caption is the translated one. SetLanguage reads a
' comma-separated file one line at a time and sends each line to a helper chosen by its first
' field.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports MySql.Data.MySqlClient
Imports Stimulsoft.Report
Imports Stimulsoft.Base
Imports Stimulsoft.Report.Dictionary
Imports System.IO
Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form


#Region "Event"


    Private Sub Frm_arcredit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim mFormLanguage As Frm_language
        Dim mLocation As Point

        ' Enter and Down send Tab to move focus forward, and Up sends Shift+Tab ("+{Tab}") to move
        ' it back.
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            System.Windows.Forms.SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            System.Windows.Forms.SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            ' F5 and F6 call the same PrintData routine with different mode letters.
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F8 Then
            OpenPaymoney()
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            ' The caption is replaced by whatever SwitchMode returns for the current caption.
            Me.Text = SwitchMode(Me.Text)
        ElseIf (e.Control) And (e.KeyCode = Keys.L) Then
            ' Ctrl+L does nothing when MyVersion is "SS".
            If (MyVersion = "SS") Then Exit Sub
            ' The shared myFormParameterStrA is set to this form's name before the dialog is
            ' created, so the value is in place while the modal dialog runs.
            myFormParameterStrA = Me.Name
            mFormLanguage = New Frm_language
            mLocation.X = 129 : mLocation.Y = 101
            mFormLanguage.Location = mLocation
            mFormLanguage.ShowDialog()
        End If

    End Sub


    Private Sub Frm_arcredit_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyDown has already turned Enter into a Tab, so marking the Enter character handled here
        ' stops it from being processed any further.
        If e.KeyChar = Convert.ToChar(Keys.Enter) Then e.Handled = True
    End Sub


    Private Sub Frm_arcredit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CreateLanguageFileWithGrid(Me, TabControl, GridControlCard)
        Call SetLanguage()
        Me.mFormtext = Me.Text

        ' Permissions are checked and the inputs cleared only after the language text is applied.
        Call CleckPermission()
        Call ClearText()

    End Sub


#End Region

#Region "Function and Subroutine"


    Private Sub SetLanguage()
        Dim mFilename As String
        Dim MyFile As System.IO.StreamReader
        Dim MyString As String
        Dim mString() As String
        Dim mTrimMyString As String

        ' The file is named after the form, for example Language\Frm_arcredit.ns under the startup
        ' folder. If the file is missing, the method returns and every control keeps its designer
        ' text.
        mFilename = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub

        ' The seven combo lists are emptied only when a language file exists.
        ComboArtype.Items.Clear()
        ComboCardstatus.Items.Clear()
        ComboFinetype.Items.Clear()
        ComboPaytype.Items.Clear()
        ComboStgroup.Items.Clear()
        ComboTaxtype.Items.Clear()
        ComboTaxcalctype.Items.Clear()

        MyFile = File.OpenText(mFilename)
        Try
            MyString = MyFile.ReadLine()
            Do Until MyString Is Nothing
                ' Field 0 is the tag. A MSG line must also have a second field, or mString(1)
                ' raises an index error.
                mString = Split(MyString, ",")
                mTrimMyString = Trim(mString(0))
                ' These six tags all go to ShowLangText. The tags below go to the radio, combo,
                ' form, tool strip and grid helpers.
                If mTrimMyString = "LAB" Or mTrimMyString = "BTN" Or mTrimMyString = "CHB" Or mTrimMyString = "TOT" Or mTrimMyString = "GRB" Or mTrimMyString = "TAB" Then
                    Call ShowLangText(Me, TabControl, ToolTip, mString)
                ElseIf mTrimMyString = "RBT" Then
                    Call ShowLangRadio(Me, TabControl, mString)
                ElseIf mTrimMyString = "CMB" Then
                    Call ShowLangCombo(Me, TabControl, mString)
                ElseIf mTrimMyString = "FRM" Then
                    Call ShowLangForm(Me, mString)
                ElseIf mTrimMyString = "TST" Or mTrimMyString = "TSP" Then
                    Call ShowLangToolStrip(Me, mString)
                ElseIf mTrimMyString = "GRD" Then
                    ' GRD, GRDS and GRDI target the card, secure and interest grid views
                    ' respectively.
                    Call ShowLangGrid(Me, GridViewCard, mString)
                ElseIf mTrimMyString = "GRDS" Then
                    Call ShowLangGrid(Me, GridViewSecure, mString)
                ElseIf mTrimMyString = "GRDI" Then
                    Call ShowLangGrid(Me, GridViewInterest, mString)
                ElseIf mTrimMyString = "MSG" Then
                    ' The second field chooses which message variable gets ShowLangMSG's result.
                    ' Unknown keys are ignored, and a key that repeats later in the file
                    ' overwrites the earlier value.
                    If mString(1) = "ADD" Then mAddMsg = ShowLangMSG(mString(1), mString)
                    If mString(1) = "EDT" Then mEditMsg = ShowLangMSG(mString(1), mString)
                    If mString(1) = "DEL" Then mDeleteMsg = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN" Then mWarningMsg = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN1" Then mWarningMsg1 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN2" Then mWarningMsg2 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN3" Then mWarningMsg3 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN4" Then mWarningMsg4 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN5" Then mWarningMsg5 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN6" Then mWarningMsg6 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN7" Then mWarningMsg7 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN8" Then mWarningMsg8 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN9" Then mWarningMsg9 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "WAN10" Then mWarningMsg10 = ShowLangMSG(mString(1), mString)
                    If mString(1) = "DUP" Then mDupMsg = ShowLangMSG(mString(1), mString)
                    If mString(1) = "NFD" Then mNotFoundMsg = ShowLangMSG(mString(1), mString)
                    If mString(1) = "ERR" Then mErrorMsg = ShowLangMSG(mString(1), mString)
                End If
                MyString = MyFile.ReadLine()
                ' Reading stops at the first blank or whitespace-only line, so any entries after
                ' it are skipped. At end of file, Trim(Nothing) returns an empty string, so the
                ' loop exits there as well.
                If Trim(MyString).Length = 0 Then Exit Do
            Loop
            MyFile.Close()
        Finally
            ' Finally disposes the reader even if one of the helpers throws partway through the
            ' file.
            If Not (MyFile Is Nothing) Then MyFile.Dispose()
        End Try

    End Sub


#End Region


End Class
