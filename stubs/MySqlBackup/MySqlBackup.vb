' Stands in for MySqlBackup.exe, the outside backup program that Frm_main starts from the exe's
' Backup\ folder when the database is MySQL (myDatabasetype 2). It reads the connection from
' DatabaseOption.txt in the folder above its own (lines by position from 0, as Frm_main reads them:
' 2 server, 3 database, 4 user, 5 password; port 3306 as Frm_main uses), hands the dump on to
' mariadb-dump and writes <database>_<yyyyMMdd_HHmmss>.sql into its own folder.
Imports System.Diagnostics
Imports System.IO

Module MySqlBackup

    Function Main() As Integer
        ' Frm_main starts it by a path with backslashes, which Mono keeps in the assembly's location.
        Dim mFolder As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
        Dim mLines() As String = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(mFolder), "DatabaseOption.txt"))
        Dim mFile As String = Path.Combine(mFolder, mLines(3) & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".sql")
        Dim mInfo As New ProcessStartInfo("mariadb-dump", "--host=" & mLines(2) & " --port=3306 --protocol=TCP --user=" & mLines(4) &
            " --single-transaction --routines --result-file=""" & mFile & """ " & mLines(3))
        mInfo.UseShellExecute = False
        mInfo.RedirectStandardError = True
        mInfo.EnvironmentVariables("MYSQL_PWD") = mLines(5)
        Using mDump As Process = Process.Start(mInfo)
            Dim mText As String = mDump.StandardError.ReadToEnd()
            mDump.WaitForExit()
            If mDump.ExitCode = 0 Then
                mText = "สำรองข้อมูลเรียบร้อยแล้ว : " & mFile
            Else
                mText = "ไม่สามารถสำรองข้อมูล : " & mText
            End If
            Console.WriteLine(mText)
            ' Started from the menu (output not captured), the person is told in a message box.
            If Not Console.IsOutputRedirected Then MsgBox(mText, MsgBoxStyle.Information, "MySqlBackup")
            Return mDump.ExitCode
        End Using
    End Function
End Module
