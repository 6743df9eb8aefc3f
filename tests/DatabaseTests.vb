Imports System.IO
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

' The schema against the program's SQL, and the login and connection dialogs (Frm_login,
' Frm_datalogin) as Frm_main joins them.
Public Class DatabaseTests
    Inherits FormDriver

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test first calls TestDb.Use() and sets
    ''' Answer to OK.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        Answer = DialogResult.OK
    End Sub

    ' Types a user and password into Frm_login and presses its button (posted, so that this tick
    ' returns and the MessageBox the button may show is answered by the next one).
    Private Shared Sub Type(f As Form, user As String, password As String)
        Dim l As Frm_login = CType(f, Frm_login)
        l.TxtUsercode.Text = user : l.TxtPassword.Text = password
        ' BeginInvoke queues the click instead of running it here, so this call returns before any
        ' MessageBox the click opens starts blocking.
        l.BeginInvoke(New Action(AddressOf l.BtnLogin.PerformClick))
    End Sub

    ''' <summary>
    ''' Walks up one parent at a time from the test binary's base directory until a folder holding
    ''' src/Database/schema.sql is reached. TrimEnd drops a trailing separator so that
    ''' GetDirectoryName climbs a level instead of only removing that separator.
    ''' </summary>
    Private Shared Function SrcDir() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(dir, "src", "Database", "schema.sql"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(dir, "src")
    End Function

    ' The SQL texts of src/*.vb: string literals joined along "x = ... & ..." and "x &= ..." chains
    ' that begin with Select/Insert/Update/Delete, taken where x is used; other terms become NULL (or
    ' x inside quotes); the branches for database types 0 and 1 are left out.
    Private Shared Function ProgramSql() As List(Of String)
        Dim found As New List(Of String)
        ' The keyword must be followed by whitespace, so an identifier such as "selection" does
        ' not count as SQL.
        Dim isSql As New Regex("^\s*(select|insert|update|delete)\s", RegexOptions.IgnoreCase)
        ' Group 1 is the target, which may be dotted and may carry Dim and As String; group 2 is
        ' the operator; group 3 is the right side. For example, Dim sql As String = "SELECT ..."
        ' gives sql, = and the literal.
        Dim assign As New Regex("^(?:Dim\s+)?([\w.]+)(?:\s+As\s+String)?\s*(&=|\+=|=)\s*(.*)$", RegexOptions.IgnoreCase)
        ' Matches the conditions that choose a non-MySQL branch: a database type of 0 or 1, a type
        ' other than 2, or the SQL, Access and SqlServer members.
        Dim notMySql As New Regex("databasetype\s*(=\s*[01]\b|<>\s*2\b)|ConnState\.SQL|\.mAccess|\.mSqlServer", RegexOptions.IgnoreCase)
        For Each vb In Directory.GetFiles(SrcDir(), "*.vb")
            ' Chains are kept per file and flushed at each Sub or Function boundary. This keeps a
            ' variable name from leaking from one method into another.
            Dim chains As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim blocks As New Stack(Of Boolean())    ' per Select Case / If block: {on the database type, skipping}
            ' Lines continued with " _" are first joined into one line. Each line then has its
            ' comment removed and is split into statements at top-level colons.
            For Each line In Regex.Replace(File.ReadAllText(vb), "\s_[ \t]*\r?\n", " ").Split(ChrW(10))
                For Each part In SplitTop(Code(line.TrimEnd(ChrW(13))), ":"c)
                    Dim s = part.Trim(), m As Match
                    If Regex.IsMatch(s, "^(End (Sub|Function)|((Public|Private|Friend|Shared|Overrides|Protected) )*(Sub|Function) )", RegexOptions.IgnoreCase) Then
                        found.AddRange(chains.Values) : chains.Clear() : blocks.Clear() : Continue For
                    End If
                    ' Group 1 is the keyword and group 2 the condition. Group 4 is the statement
                    ' after Then, which is present only in a one-line If.
                    m = Regex.Match(s, "^(Select Case|Case|End Select|If|ElseIf|Else|End If)\b(.*?)(\bThen\b\s*(.*))?$", RegexOptions.IgnoreCase)
                    If m.Success Then
                        Dim kw = m.Groups(1).Value.ToLower(), rest = m.Groups(2).Value, isDb = rest.ToLower().Contains("databasetype")
                        If kw = "select case" Then blocks.Push({isDb, False}) : Continue For
                        If kw = "end select" OrElse kw = "end if" Then
                            If blocks.Count > 0 Then blocks.Pop()
                            Continue For
                        End If
                        If kw = "case" Then
                            ' In a Select Case on the database type, each Case decides skipping
                            ' afresh. "Case 2", a case naming MySQL, and "Case Else" are kept;
                            ' "Case 0, 1" sets skipping.
                            If blocks.Count > 0 AndAlso blocks.Peek()(0) Then blocks.Peek()(1) = Not Regex.IsMatch(rest, "\b2\b|MySQL|Else", RegexOptions.IgnoreCase)
                            Continue For
                        End If
                        If kw = "else" Then
                            ' Else inverts the skipping of a database-type If, so the Else of "If
                            ' databasetype = 0" is read and the Else of "If databasetype = 2" is
                            ' not.
                            If blocks.Count > 0 AndAlso blocks.Peek()(0) Then blocks.Peek()(1) = Not blocks.Peek()(1)
                            Continue For
                        End If
                        ' A branch is skipped only when its condition mentions the database type
                        ' and names a non-MySQL one. "If databasetype = 2 Then" is therefore read.
                        Dim skip = isDb AndAlso notMySql.IsMatch(rest)
                        If m.Groups(4).Value.Trim() <> "" Then          ' one-line If
                            If skip OrElse blocks.Any(Function(b) b(1)) Then Continue For
                            s = m.Groups(4).Value.Trim()
                        ElseIf kw = "if" Then
                            blocks.Push({isDb, skip}) : Continue For
                        Else
                            ' ElseIf replaces the flags of the enclosing block, so an ElseIf that
                            ' chooses MySQL after a skipped If starts being read.
                            If blocks.Count > 0 Then blocks.Peek()(0) = isDb : blocks.Peek()(1) = skip
                            Continue For
                        End If
                    End If
                    ' A statement inside any skipping block on the stack is ignored, however
                    ' deeply it is nested.
                    If blocks.Any(Function(b) b(1)) Then Continue For
                    m = assign.Match(s)
                    ' A line that is not an assignment is treated as a whole as an expression.
                    ' This lets a call such as ExecuteQuery(sql) count as a use of sql.
                    Dim target = If(m.Success, m.Groups(1).Value, ""), expr = If(m.Success, m.Groups(3).Value, s)
                    Dim terms = SplitTop(expr, "&"c)
                    ' &= and += append all of their terms. "x = x & ..." drops its first term, the
                    ' variable itself. For example, sql &= " WHERE id = " & id appends " WHERE id
                    ' = " followed by " NULL ".
                    If m.Success AndAlso chains.ContainsKey(target) AndAlso (m.Groups(2).Value <> "=" OrElse String.Equals(terms(0).Trim(), target, StringComparison.OrdinalIgnoreCase)) Then
                        chains(target) = Eval(If(m.Groups(2).Value <> "=", terms, terms.Skip(1)), chains(target))
                        Continue For
                    End If
                    ' Every other mention of a tracked variable records its current text. The
                    ' lookbehind keeps obj.sql from matching sql.
                    For Each v In chains.Keys.ToArray()
                        If Regex.IsMatch(expr, "(?<![\w.])" & Regex.Escape(v) & "\b", RegexOptions.IgnoreCase) Then found.Add(chains(v))
                    Next
                    ' A chain starts only when the first term is a string literal beginning with a
                    ' SQL keyword. An older chain of the same name is recorded before it is
                    ' replaced.
                    If m.Success AndAlso terms(0).Trim().StartsWith("""") AndAlso isSql.IsMatch(terms(0).Trim().Trim(""""c)) Then
                        If chains.ContainsKey(target) Then found.Add(chains(target))
                        chains(target) = Eval(terms, "")
                    ElseIf m.Success Then
                        ' Assigning anything else ends the tracking of that variable.
                        chains.Remove(target)
                    End If
                Next
            Next
        Next
        ' Whitespace is collapsed and the results are deduplicated. Chains recorded with nothing
        ' after the keyword are dropped by the final isSql filter.
        Return found.Select(Function(x) Regex.Replace(x, "\s+", " ").Trim()).Where(Function(x) isSql.IsMatch(x)).Distinct().ToList()
    End Function

    ' A line without its comment.
    Private Shared Function Code(line As String) As String
        ' A doubled quote toggles twice, so in "a""b" the state returns to inside-quotes and an
        ' apostrophe there is not taken as a comment.
        Dim inq = False
        For i = 0 To line.Length - 1
            If line(i) = """"c Then inq = Not inq
            If Not inq AndAlso line(i) = "'"c Then Return line.Substring(0, i)
        Next
        Return line
    End Function

    ' Splits at a character outside quotes and parentheses ("&" also splits at "+"; ":" not at ":=").
    Private Shared Function SplitTop(text As String, sep As Char) As List(Of String)
        ' Depth keeps separators inside call arguments together: "a" & f(x & y) gives two parts.
        ' Named arguments such as p:=1 are not split at their colon.
        Dim parts As New List(Of String), cur As New Text.StringBuilder, inq = False, depth = 0
        For i = 0 To text.Length - 1
            Dim c = text(i)
            If c = """"c Then inq = Not inq
            If Not inq AndAlso c = "("c Then depth += 1
            If Not inq AndAlso c = ")"c Then depth -= 1
            If Not inq AndAlso depth = 0 AndAlso (c = sep OrElse (sep = "&"c AndAlso c = "+"c)) AndAlso Not (sep = ":"c AndAlso i + 1 < text.Length AndAlso text(i + 1) = "="c) Then
                parts.Add(cur.ToString()) : cur.Clear()
            Else
                cur.Append(c)
            End If
        Next
        parts.Add(cur.ToString())
        Return parts
    End Function

    ''' <summary>
    ''' Literals are unquoted with doubled quotes collapsed, and vbCrLf-style constants become a
    ''' space. Any other term becomes " NULL ", or "x" when an odd number of apostrophes means a SQL
    ''' string is open. Consecutive non-literal terms collapse into one placeholder. For example,
    ''' "name = '" &amp; t.Text &amp; "'" gives name = 'x'.
    ''' </summary>
    Private Shared Function Eval(terms As IEnumerable(Of String), sofar As String) As String
        Dim res = sofar, held = False
        For Each t In terms.Select(Function(x) x.Trim()).Where(Function(x) x <> "")
            If Regex.IsMatch(t, "^""([^""]|"""")*""$") Then
                res &= t.Substring(1, t.Length - 2).Replace("""""", """") : held = False
            ElseIf Regex.IsMatch(t, "^vb(CrLf|NewLine|Cr|Lf|Tab)$", RegexOptions.IgnoreCase) Then
                res &= " "
            ElseIf Not held Then
                res &= If(res.Count(Function(c) c = "'"c) Mod 2 = 1, "x", " NULL ") : held = True
            End If
        Next
        Return res
    End Function

    <Fact>
    Public Sub EveryStatementOfTheProgramFindsItsTablesAndColumns()
        Dim sqls = ProgramSql()
        ' The lower bound guards against the extractor silently finding almost nothing.
        Assert.True(sqls.Count > 400, "statements found: " & sqls.Count)
        Dim db = TestDb.Name & "_schema", failed As New List(Of String)
        Using cn As New MySqlConnection(TestDb.ServerConn())
            cn.Open()
            ' A fresh, separately named database is built, so the test's own data is untouched.
            Call New MySqlCommand("DROP DATABASE IF EXISTS `" & db & "`; CREATE DATABASE `" & db & "` CHARACTER SET utf8mb4; USE `" & db & "`;", cn).ExecuteNonQuery()
            Call New MySqlScript(cn, File.ReadAllText(Path.Combine(SrcDir(), "Database", "schema.sql"))).Execute()
            For Each s In sqls
                Try
                    Call New MySqlCommand(s, cn).ExecuteNonQuery()
                Catch ex As MySqlException When ex.Number = 1054 OrElse ex.Number = 1146
                    failed.Add(ex.Message & " in: " & s)
                Catch ex As Exception
                End Try
            Next
            Call New MySqlCommand("DROP DATABASE `" & db & "`", cn).ExecuteNonQuery()
        End Using
        Assert.True(failed.Count = 0, String.Join(vbLf, failed))
    End Sub

    <Fact>
    Public Sub LoginRefusesAWrongPasswordAndLetsTheSeededUserIn()
        ' These shared fields survive between tests, so they are cleared for the assertions below.
        myUserCode = "" : myUserName = "" : myFormParameterStrA = Nothing
        Dim nameWhenRefused As String = Nothing
        Dim again As Action(Of Form) = Nothing
        ' Until the refusal message has appeared, this handler re-arms itself and waits. It then
        ' records the name as it stood and types the correct password.
        again = Sub(g)
                    If Msgs.Count = 0 Then Pick = again : Exit Sub
                    nameWhenRefused = myFormParameterStrA
                    Type(g, "001", "1234")
                End Sub
        Pick = Sub(f)
                   Type(f, "001", "wrong")
                   Pick = again
               End Sub
        Using f As New Frm_login
            f.ShowDialog()
        End Using
        ' Single also proves that the successful login showed no message.
        Assert.Contains("รหัสผู้ใช้หรือรหัสผ่านไม่ถูกต้อง", Msgs.Single())
        Assert.Equal("", nameWhenRefused)
        Assert.Equal("001", myUserCode)
        Assert.Equal("Admin", myUserName)
        Assert.Equal("Admin", myFormParameterStrA)
    End Sub

    <Fact>
    Public Sub DataloginWritesTheOptionsAndTheMainWindowConnectsAgain()
        Dim file = Path.Combine(Application.StartupPath, "DatabaseOption.txt")
        Dim before = If(IO.File.Exists(file), IO.File.ReadAllText(file), Nothing)
        Try
            ' The program's default Frm_main, which Frm_datalogin starts.
            Dim main As Frm_main = FormDriver.Main()
            main.Show()
            ' The timer is stopped and the status cleared, so the loop below only ends when the
            ' new login fills the status in.
            main.TimerLogin.Enabled = False : main.UserStatus.Text = ""
            Dim f As New Frm_datalogin With {.MdiParent = main}
            f.Show()
            f.ComboDatabasetype.SelectedIndex = 2
            f.TxtServername.Text = "127.0.0.1" : f.TxtDatabasename.Text = TestDb.Name
            f.TxtUser.Text = "norsator" : f.TxtPassword.Text = "norsator"
            f.BtnSave.PerformClick()
            ' The saved file must hold exactly these nine lines, and saving must close the dialog.
            Assert.Equal({"2", "", "127.0.0.1", TestDb.Name, "norsator", "norsator", "1", "S", ""}, IO.File.ReadAllLines(file))
            Assert.True(f.IsDisposed)
            Pick = Sub(g) Type(g, "001", "1234")
            ' Messages are pumped for up to 20 seconds while the main window reconnects and shows
            ' the login.
            Dim until = Now.AddSeconds(20)
            Do While main.UserStatus.Text = "" AndAlso Now < until
                Application.DoEvents() : Threading.Thread.Sleep(10)
            Loop
            Assert.Equal("C-Database Status : MySQL [ Server Name : 127.0.0.1 ]  [ Database Name : " & TestDb.Name & " ]", main.DataStatus.Text)
            Assert.Equal("[ User Name : Admin ]", main.UserStatus.Text)
        Finally
            ' The options file is restored, or deleted if it did not exist before.
            If before Is Nothing Then IO.File.Delete(file) Else IO.File.WriteAllText(file, before)
        End Try
    End Sub
End Class
