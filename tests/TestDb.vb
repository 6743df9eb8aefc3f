Imports MySql.Data.MySqlClient

' The forms share the program's globals, so tests run one at a time, all on one thread (FormDriver).
<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

''' <summary>
''' Points the program's globals at a MariaDB database of the tests' own (NS_TEST_DB, default ns_test),
''' made once per run from src/Database/schema.sql and data.sql, as the start script makes the real one.
''' </summary>
Public Module TestDb
    Private mReady As Boolean

    Public ReadOnly Property Name As String
        Get
            Return If(Environment.GetEnvironmentVariable("NS_TEST_DB"), "ns_test")
        End Get
    End Property

    Public Function ServerConn() As String
        Return "Server=127.0.0.1;Port=3306;Uid=norsator;Pwd=norsator;AllowUserVariables=True;"
    End Function

    Public Sub Use()
        myDatabasetype = 2
        myStrConn = "Server=127.0.0.1;Port=3306;Database=" & Name & ";Uid=norsator;Pwd=norsator;"
        If mReady Then Exit Sub
        ' The program reads its run-time files next to the running exe (the test host here).
        Dim lang As String = IO.Path.Combine(Application.StartupPath, "Language")
        IO.Directory.CreateDirectory(lang)
        For Each f In {"Language/th.png", "Language/us.png", "Language/ot.png", "DatabaseOption.txt"}
            Dim target As String = IO.Path.Combine(Application.StartupPath, f)
            If Not IO.File.Exists(target) Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f), target)
        Next
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(dir, "src", "Database", "schema.sql"))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Using cn As New MySqlConnection(ServerConn())
            cn.Open()
            Dim cmd As New MySqlCommand("DROP DATABASE IF EXISTS `" & Name & "`; CREATE DATABASE `" & Name & "` CHARACTER SET utf8mb4; USE `" & Name & "`;", cn)
            cmd.ExecuteNonQuery()
            For Each f In {"schema.sql", "data.sql"}
                Dim p As String = IO.Path.Combine(dir, "src", "Database", f)
                If IO.File.Exists(p) Then
                    Dim script As New MySqlScript(cn, IO.File.ReadAllText(p))
                    script.Execute()
                End If
            Next
        End Using
        mReady = True
    End Sub

    ''' <summary>Runs one statement on the test database (to arrange rows or read them back).</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using cn As New MySqlConnection(myStrConn)
            cn.Open()
            Dim cmd As New MySqlCommand(sql, cn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Module
