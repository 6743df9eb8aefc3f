Imports System.Reflection

' The code-table forms (Frm_zonecode and its fifteen near copies) and Frm_seekappointcode /
' Frm_seekpromotioncode, driven through the forms' own handlers against the test database. Keys
' start with "CF" so the rows of one test never meet another's.
Public Class CodeFormsTests
    Implements IDisposable

    ' Each MessageBox is answered Yes and its text kept in Msgs; any other modal dialog (a look-up) is
    ' handed to Pick once.
    Private ReadOnly Msgs As New List(Of String)
    Private Pick As Action(Of Form)
    Private WithEvents Clicker As New Timer With {.Interval = 30}

    Public Sub New()
        TestDb.Use()
        myUserCode = "" : mySeekauto = "Y" : myClearText = "Y" : myLanguage = "TH" : myFormParameterStrA = ""
        Clicker.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clicker.Dispose()
    End Sub

    Private Sub Clicker_Tick(sender As Object, e As EventArgs) Handles Clicker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" Then
                Msgs.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf f.Modal AndAlso Pick IsNot Nothing Then
                Dim p As Action(Of Form) = Pick
                Pick = Nothing
                p(f)
            End If
        Next
    End Sub

    ' Runs a form's own (private) handler as its event would: Run(f, "TxtZonecode_Leave").
    Private Shared Sub Run(target As Object, name As String)
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Dim args As New List(Of Object)
        For Each p As ParameterInfo In m.GetParameters()
            args.Add(If(args.Count = 0, target, If(p.ParameterType.IsAssignableFrom(GetType(EventArgs)), EventArgs.Empty, Nothing)))
        Next
        m.Invoke(target, args.ToArray())
    End Sub

    ' Presses the form's look-up button and uses the dialog as a person does: pick a field, type,
    ' search, double-click the row.
    Private Sub LookUp(f As Form, text As String, Optional byDescription As Boolean = False)
        Pick = Sub(d)
                   Assert.Equal("", myFormParameterStrA)
                   If byDescription Then CType(d.Controls.Find("RadioButton2", True)(0), RadioButton).Checked = True
                   CType(d.Controls.Find("TxtSeek", True)(0), TextBox).Text = text
                   Run(d, "BtnSeek_Click")
                   Run(d, "GridView_DoubleClick")
               End Sub
        Run(f, "BtnSeek_Click")
        Assert.Null(Pick)
    End Sub

    Private Shared Function Sql(text As String, ParamArray values() As Object) As Object
        Return TestDb.Scalar(text, values)
    End Function

    <Fact>
    Public Sub ZonecodeSaveTwoEditOneDeleteOne()
        Using f As New Frm_zonecode
            f.Show()
            f.TxtZonecode.Text = "CF-Z1" : f.TxtZonedes.Text = "เขตเหนือ" : f.ToolStripSave.PerformClick()
            f.TxtZonecode.Text = "CF-Z2" : f.TxtZonedes.Text = "เขตใต้" : f.ToolStripSave.PerformClick()
            Assert.Equal("", f.TxtZonecode.Text)
            LookUp(f, "CF-Z1")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("เขตเหนือ", f.TxtZonedes.Text)
            f.TxtZonedes.Text = "เขตเหนือตอนบน" : f.ToolStripSave.PerformClick()
            Assert.Equal("A", ChkMode(f.Text))
            f.TxtZonecode.Text = "CF-Z2" : f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal("เขตเหนือตอนบน", Sql("SELECT Zonedes FROM Zonecode WHERE Zonecode='CF-Z1'"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Zonecode WHERE Zonecode='CF-Z2'")))
        Assert.Equal(4, Msgs.Count) ' two adds, one edit, one delete asked; no warning shown
        Using a As New Frm_arcard
            a.Show()
            a.TxtZonecode.Text = "CF-Z1"
            Run(a, "TxtZonecode_Leave")
            Assert.Equal("เขตเหนือตอนบน", a.TxtZonedes.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavingAnExistingCodeInAddModeIsRefused()
        Sql("INSERT INTO Cardtype (Cardtype, Carddes) VALUES ('CF-C1', 'บัตรประชาชน')")
        Using f As New Frm_cardtype
            f.Show()
            f.TxtCardtype.Text = "CF-C1" : f.TxtCarddes.Text = "อื่น" : f.ToolStripSave.PerformClick()
        End Using
        Assert.Contains(Msgs, Function(m) m.StartsWith("ข้อมูลซ้ำ"))
        Assert.Equal("บัตรประชาชน", Sql("SELECT Carddes FROM Cardtype WHERE Cardtype='CF-C1'"))
    End Sub

    <Fact>
    Public Sub AccessorycodeKeepsItsCountUnit()
        Using f As New Frm_accessorycode
            f.Show()
            f.TxtAccscode.Text = "CF-A1" : f.TxtAccsdes.Text = "ล้อแม็ก" : f.TxtAccscount.Text = "ชุด"
            f.ToolStripSave.PerformClick()
            f.TxtAccscode.Text = "CF-A1" : Run(f, "TxtAccscode_Leave")
            Assert.Equal("ชุด", f.TxtAccscount.Text)
            f.TxtAccscount.Text = "ล้อ" : f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("ล้อแม็ก", Sql("SELECT Accsdes FROM Accessorycode WHERE Accscode='CF-A1'"))
        Assert.Equal("ล้อ", Sql("SELECT Accscount FROM Accessorycode WHERE Accscode='CF-A1'"))
    End Sub

    <Fact>
    Public Sub PersoncodeKeepsTitleNameAndPassword()
        Using f As New Frm_personcode
            f.Show()
            f.TxtPersoncode.Text = "CF-P1" : f.TxtPersontitle.Text = "นาย" : f.TxtPersonname.Text = "สมชาย"
            f.TxtPersonpassword.Text = "pw1" : f.ToolStripSave.PerformClick()
            f.TxtPersoncode.Text = "CF-P1" : Run(f, "TxtPersoncode_Leave")
            Assert.Equal("สมชาย", f.TxtPersonname.Text)
            f.TxtPersonpassword.Text = "pw2" : f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("นาย", Sql("SELECT Persontitle FROM Personcode WHERE Personcode='CF-P1'"))
        Assert.Equal("pw2", Sql("SELECT Personpassword FROM Personcode WHERE Personcode='CF-P1'"))
    End Sub

    <Fact>
    Public Sub PromotionFoundByDescriptionInItsSeekDialog()
        Sql("INSERT INTO Promotioncode (Promotioncode, Promotiondes) VALUES ('CF-PR1', 'ลดดอกเบี้ยปีใหม่')")
        Using f As New Frm_promotioncode
            f.Show()
            LookUp(f, "ดอกเบี้ยปีใหม่", True)
            Assert.Equal("CF-PR1", f.TxtPromotioncode.Text)
            Assert.Equal("E", ChkMode(f.Text))
        End Using
    End Sub

    <Fact>
    Public Sub PermissionWithoutDeleteKeepsTheCode()
        myUserCode = "CF-U1"
        Sql("INSERT INTO Permission (Usercode, Formname, Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) VALUES ('CF-U1', 'Frm_appointcode', 'Y', 'Y', 'Y', 'N', 'Y', 'Y')")
        Sql("INSERT INTO Appointcode (Appointcode, Appointdes) VALUES ('CF-AP1', 'นัดชำระ')")
        Using f As New Frm_appointcode
            f.Show()
            Assert.False(f.ToolStripDel.Enabled)
            f.TxtAppointcode.Text = "CF-AP1"
            f.GetType().GetMethod("Frm_appointcode_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, New KeyEventArgs(Keys.F3)})
        End Using
        Assert.Empty(Msgs)
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Appointcode WHERE Appointcode='CF-AP1'")))
    End Sub
End Class
