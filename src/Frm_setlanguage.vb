Public Class Frm_setlanguage

    Private Sub Frm_setlanguage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If myLanguage = "EN" Then RadioButton2.Checked = True
        If myLanguage = "OT" Then RadioButton3.Checked = True
    End Sub

    ''' <summary>
    ''' Sets myLanguage and writes ProgramOption.txt; Frm_main.ShowLang reads the main window's
    ''' captions again on its next tick, other forms on their next Load.
    ''' </summary>
    Private Sub SaveData()
        If RadioButton1.Checked Then myLanguage = "TH"
        If RadioButton2.Checked Then myLanguage = "EN"
        If RadioButton3.Checked Then myLanguage = "OT"
        CreateProgramOption()
        Me.Close()
    End Sub

    Private Sub Frm_setlanguage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.F2
                SaveData()
            Case Keys.F9
                Me.Close()
        End Select
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        SaveData()
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
