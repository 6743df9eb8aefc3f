Imports System.Data.SqlClient

''' <summary>
''' The built-in backup of the non-MySQL types (Frm_main runs Backup\MySqlBackup.exe for MySQL):
''' type 0 copies the Access file, type 1 has SQL Server write BACKUP DATABASE to a file (a path on
''' the server's machine).
''' </summary>
Public Class Frm_backup
    ''' <summary>
    ''' Default message texts. SetLanguage replaces them from MSG lines tagged WAN, ERR, BAK and
    ''' FIN.
    ''' </summary>
    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mBackupMsg As String = "ต้องการสำรองข้อมูลหรือไม่ ? "
    Private mFinishMsg As String = "สำรองข้อมูลเรียบร้อยแล้ว : "
    ''' <summary>
    ''' Access file path or database name found by ClearText. It stays empty for any other database
    ''' type, which makes BackupData refuse with mWarningMsg.
    ''' </summary>
    Private mSource As String = ""

    Private Sub Frm_backup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' ClearText runs after SetLanguage and fills both the source label and a default target
        ' path.
        CreateLanguageFileNoGrid(Me, TabControl)
        Call SetLanguage()
        Call ClearText()
    End Sub

    Private Sub SetLanguage()
        ' Uses the same Language\<form name>.ns format as the other forms, with fewer control
        ' tags. Reading stops at end of file or the first blank line.
        Dim mFilename As String = Application.StartupPath & "\Language\" & Me.Name & ".ns"
        If Not (System.IO.File.Exists(mFilename)) Then Exit Sub
        Using sr As System.IO.StreamReader = System.IO.File.OpenText(mFilename)
            Dim ln As String = sr.ReadLine()
            Do While Not (ln Is Nothing)
                Dim lnArr() As String = Split(ln, ",")
                Dim Objtype = Trim(lnArr(0))
                If Objtype = "LAB" Or Objtype = "BTN" Or Objtype = "TAB" Then ShowLangText(Me, TabControl, ToolTip, lnArr)
                If Objtype = "FRM" Then ShowLangForm(Me, lnArr)
                If Objtype = "TST" Or Objtype = "TSP" Then ShowLangToolStrip(Me, lnArr)
                If Objtype = "MSG" Then
                    If lnArr(1) = "WAN" Then mWarningMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "ERR" Then mErrorMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "BAK" Then mBackupMsg = ShowLangMSG(lnArr(1), lnArr)
                    If lnArr(1) = "FIN" Then mFinishMsg = ShowLangMSG(lnArr(1), lnArr)
                End If
                ln = sr.ReadLine()
                If Trim(ln).Length = 0 Then Exit Do
            Loop
            sr.Close()
        End Using
    End Sub

    ' The source is the Access file (type 0) or the database (type 1) that myStrConn names; the
    ' default target is Backup\<name>_<date time> beside the program.
    Private Sub ClearText()
        Dim mBuilder As New System.Data.Common.DbConnectionStringBuilder
        ' DbConnectionStringBuilder parses myStrConn into keys, so the Access path or the catalog
        ' name can be read back by key.
        mBuilder.ConnectionString = myStrConn
        Dim mName As String = ""
        Dim mExt As String = ".bak"
        Select Case myDatabasetype
            Case 0
                mSource = mBuilder("Data Source").ToString
                mName = System.IO.Path.GetFileNameWithoutExtension(mSource)
                mExt = System.IO.Path.GetExtension(mSource)
            Case 1
                mSource = mBuilder("Initial Catalog").ToString
                mName = mSource
        End Select
        LbShowDatabase.Text = mSource
        ' The "yyyyMMdd_HHmm" pattern stamps the name with the current date and 24-hour time. An
        ' Access source keeps its own extension, while SQL Server gets .bak.
        TxtBackupfile.Text = Application.StartupPath & "\Backup\" & mName & "_" & Format(Now, "yyyyMMdd_HHmm") & mExt
    End Sub

    Private Sub Frm_backup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then Call BackupData()
        If e.KeyCode = Keys.F9 Then Me.Close()
    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click
        Using dlg As New SaveFileDialog
            ' The dialog opens on the current target path, and only a confirmed choice replaces
            ' it.
            dlg.FileName = TxtBackupfile.Text
            If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then TxtBackupfile.Text = dlg.FileName
        End Using
    End Sub

    Private Sub ToolStripSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSave.Click
        Call BackupData()
    End Sub

    Private Sub BackupData()
        ' Both a target path and a known source are required before anything runs.
        If Trim(TxtBackupfile.Text).Length = 0 Or mSource.Length = 0 Then
            MessageBox.Show(mWarningMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show(mBackupMsg, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim mFile As String = Trim(TxtBackupfile.Text)
        Try
            Cursor.Current = Cursors.WaitCursor
            Select Case myDatabasetype
                Case 0
                    ' The Access copy needs the target folder to exist, so it is created first.
                    ' The True argument overwrites an existing file of that name.
                    System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(mFile))
                    System.IO.File.Copy(mSource, mFile, True)
                Case 1
                    Using mConn As New SqlConnection(myStrConn)
                        mConn.Open()
                        ' A database name cannot be passed as a parameter, so it is bracketed into
                        ' the text while the file path goes as @Backupfile. With Init overwrites
                        ' earlier backup sets in that file instead of appending.
                        Dim mCmd As New SqlCommand("Backup Database [" & mSource & "] To Disk=@Backupfile With Init", mConn)
                        mCmd.Parameters.AddWithValue("@Backupfile", mFile)
                        ' Zero removes the command timeout, so a long backup is not cut off.
                        mCmd.CommandTimeout = 0
                        mCmd.ExecuteNonQuery()
                    End Using
            End Select
            Cursor.Current = Cursors.Default
            MessageBox.Show(mFinishMsg & mFile, "Message", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' The cursor is restored on both paths because WaitCursor was set inside the Try.
            Cursor.Current = Cursors.Default
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub
End Class
