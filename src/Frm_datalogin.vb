Imports System.IO

''' <summary>
''' The connection settings screen (ribbon Conn and the side bar's connect button). It shows and edits
''' DatabaseOption.txt in the line order Frm_main's TimerLogin reads: 0 database type, 1 Access path,
''' 2 server, 3 database, 4 user, 5 password, 6 connect flag, 7 SQL Server login mode, 8 SQL Server
''' version. Saving writes the file and lets TimerLogin connect again, which then asks for a login.
''' </summary>
Public Class Frm_datalogin
    Private ReadOnly mFileName As String = Application.StartupPath & "\DatabaseOption.txt"

    Private Sub Frm_datalogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mLines() As String = {"2", "", "127.0.0.1", "", "", "", "1", "S", ""}
        If File.Exists(mFileName) Then
            Dim mRead() As String = File.ReadAllLines(mFileName)
            For i As Integer = 0 To Math.Min(mRead.Length, mLines.Length) - 1
                mLines(i) = mRead(i)
            Next
        End If
        For i As Integer = 0 To ComboDatabasetype.Items.Count - 1
            If Mid(ComboDatabasetype.Items(i).ToString, 1, 1) = mLines(0) Then ComboDatabasetype.SelectedIndex = i
        Next
        TxtAccesspath.Text = mLines(1)
        TxtServername.Text = mLines(2)
        TxtDatabasename.Text = mLines(3)
        TxtUser.Text = mLines(4)
        TxtPassword.Text = mLines(5)
        ChkConnect.Checked = (mLines(6) <> "0")
        ComboLogintype.SelectedIndex = If(mLines(7) = "S", 0, 1)
        TxtSQLServerVersion.Text = mLines(8)
    End Sub

    Private Sub SaveData()
        If ComboDatabasetype.SelectedIndex < 0 Then
            ComboDatabasetype.Focus()
            Exit Sub
        End If
        Dim mLines() As String = {Mid(ComboDatabasetype.Text, 1, 1), TxtAccesspath.Text, TxtServername.Text,
                                  TxtDatabasename.Text, TxtUser.Text, TxtPassword.Text,
                                  If(ChkConnect.Checked, "1", "0"), Mid(ComboLogintype.Text, 1, 1), TxtSQLServerVersion.Text}
        Try
            File.WriteAllLines(mFileName, mLines)
        Catch ex As Exception
            MessageBox.Show("ไม่สามารถบันทึกข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End Try
        ' TimerLogin is one-shot: it reads the file again, connects, sets DataStatus and asks for a login.
        Frm_main.TimerLogin.Interval = 100
        Frm_main.TimerLogin.Enabled = True
        Me.Close()
    End Sub

    Private Sub Frm_datalogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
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
