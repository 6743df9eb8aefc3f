Imports System.Reflection

<Assembly: FormDriver.Naming>

''' <summary>
''' The base of every test class: drives the forms as a person does and leaves nothing behind.
''' All tests run on one thread (TestDb.vb: MaxParallelThreads 1), so the forms, this clicker and the
''' program's globals never cross threads. The clicker, a WinForms timer that ticks inside every
''' modal loop, answers each MessageBox with Answer (its text kept in Msgs) and hands any other modal
''' dialog once to Pick; a dialog nobody picks is closed after 3 s and fails the test, as does an
''' error inside Pick. At the end every open form is disposed, the default Frm_main with them: one
''' left on screen is repainted at each later dialog at a cost of ~20,000 X resource ids (its status
''' bar tiles a 1x1 image), the X client's ids ran out and came back reused, and Mono then took new
''' windows for old ones (NullReferenceException in ToolStrip layout, dialogs that never closed).
''' A test still running after 90 s ends the run instead of hanging it.
''' </summary>
Public MustInherit Class FormDriver
    Implements IDisposable

    Protected ReadOnly Msgs As New List(Of String)
    Protected Answer As DialogResult = DialogResult.Yes
    Protected Pick As Action(Of Form)
    Private ReadOnly Faults As New List(Of String)
    Private Waiting As Form, WaitingSince As Date
    Private WithEvents Clicker As New Timer With {.Interval = 30}
    Private ReadOnly Watchdog As Threading.Timer
    Private Shared UiThread As Threading.Thread
    Private Shared Running As String

    ' Keeps the name of the running test for the watchdog.
    Public Class NamingAttribute
        Inherits Xunit.Sdk.BeforeAfterTestAttribute
        Public Overrides Sub Before(m As MethodInfo)
            Running = m.DeclaringType.Name & "." & m.Name
        End Sub
    End Class

    Protected Sub New()
        If UiThread Is Nothing Then UiThread = Threading.Thread.CurrentThread
        Assert.Same(UiThread, Threading.Thread.CurrentThread)
        Watchdog = New Threading.Timer(Sub(o)
                                           Console.Error.WriteLine(Running & " ran over 90 s: the run stops here.")
                                           Environment.FailFast(Running & " ran over 90 s")
                                       End Sub, Nothing, 90000, Threading.Timeout.Infinite)
        Clicker.Start()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Pick = Nothing
        Try
            For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse().ToArray()
                If Not f.IsDisposed Then f.Dispose()
            Next
            Global.NorsaTor.NET.My.MyProject.Forms.Frm_main = Nothing
            Application.DoEvents()
        Finally
            Clicker.Dispose()
            Watchdog.Dispose()
        End Try
        Assert.True(Faults.Count = 0, String.Join(vbLf, Faults))
    End Sub

    Private Sub Clicker_Tick(sender As Object, e As EventArgs) Handles Clicker.Tick
        Dim forms As Form() = Application.OpenForms.Cast(Of Form)().ToArray()
        Dim box As Form = forms.FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
        If box IsNot Nothing Then
            Msgs.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
            box.DialogResult = Answer
            Exit Sub
        End If
        Dim d As Form = forms.LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If d Is Nothing Then
            Waiting = Nothing
        ElseIf Pick IsNot Nothing Then
            Dim p As Action(Of Form) = Pick
            Pick = Nothing : Waiting = Nothing
            Try
                p(d)
            Catch ex As Exception
                Faults.Add("In " & d.GetType().Name & ": " & ex.ToString())
                If Not d.IsDisposed Then d.DialogResult = DialogResult.Cancel
            End Try
        ElseIf d IsNot Waiting Then
            Waiting = d : WaitingSince = Now
        ElseIf Now > WaitingSince.AddSeconds(3) Then
            Faults.Add("Nobody answered " & d.GetType().Name & " """ & d.Text & """")
            d.DialogResult = DialogResult.Cancel
            Waiting = Nothing
        End If
    End Sub

    ' Runs a form's own (private) handler as its event would: Run(f, "BtnSeek_Click").
    Protected Shared Sub Run(target As Object, name As String)
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Dim args As New List(Of Object)
        For Each p As ParameterInfo In m.GetParameters()
            args.Add(If(args.Count = 0, target, If(p.ParameterType.IsAssignableFrom(GetType(EventArgs)), EventArgs.Empty, Nothing)))
        Next
        m.Invoke(target, args.ToArray())
    End Sub

    ' The next look-up dialog is used as a person does: choose the search (radio), type, search,
    ' double-click the row.
    Protected Sub Seek(text As String, Optional radio As String = "")
        Pick = Sub(d)
                   Assert.Equal("", myFormParameterStrA)
                   If radio <> "" Then CType(d.Controls.Find(radio, True)(0), RadioButton).Checked = True
                   CType(d.Controls.Find("TxtSeek", True)(0), TextBox).Text = text
                   Run(d, "BtnSeek_Click")
                   Run(d, "GridView_DoubleClick")
               End Sub
    End Sub

    ' Presses a look-up button and uses its dialog so.
    Protected Sub LookUp(f As Object, handler As String, key As String, Optional radio As String = "")
        Seek(key, radio)
        Run(f, handler)
        Assert.Null(Pick)
    End Sub

    Protected Shared Function Sql(text As String, ParamArray values() As Object) As Object
        Return TestDb.Scalar(text, values)
    End Function

    Protected Shared Function Count(table As String, keyField As String, key As String) As Long
        Return CLng(Sql("SELECT COUNT(*) FROM " & table & " WHERE " & keyField & "=@p0", key))
    End Function

    Protected Shared Function Logged(form As String, refdoc As String, ev As String) As Long
        Return CLng(Sql("SELECT COUNT(*) FROM Programlog WHERE Formname=@p0 AND Refdoc=@p1 AND Eventdata=@p2", form, refdoc, ev))
    End Function

    ' The program's default instance of Frm_main (My.Forms.Frm_main), the parent of the forms it opens.
    Protected Shared Function Main() As Frm_main
        Return Global.NorsaTor.NET.My.MyProject.Forms.Frm_main
    End Function
End Class
