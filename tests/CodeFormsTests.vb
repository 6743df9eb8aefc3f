Imports System.Reflection

' The code-table forms (Frm_zonecode and its fifteen near copies) and Frm_seekappointcode /
' Frm_seekpromotioncode, driven through the forms' own handlers against the test database. Keys
' start with "CF" so the rows of one test never meet another's.
Public Class CodeFormsTests
    Inherits FormDriver

    ''' <summary>
    ''' Runs before each test: the test database comes first, then the session globals are reset.
    ''' myUserCode is empty here and becomes "CF-U1" only in the permission test.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "" : mySeekauto = "Y" : myClearText = "Y" : myLanguage = "TH" : myFormParameterStrA = ""
    End Sub

    ' Presses the form's look-up button and picks by code (or by description).
    Private Overloads Sub LookUp(f As Form, text As String, Optional byDescription As Boolean = False)
        ' Every code form here searches through BtnSeek_Click. byDescription passes "RadioButton2"
        ' to the dialog; otherwise "" is passed.
        MyBase.LookUp(f, "BtnSeek_Click", text, If(byDescription, "RadioButton2", ""))
    End Sub

    <Fact>
    Public Sub ZonecodeSaveTwoEditOneDeleteOne()
        Using f As New Frm_zonecode
            f.Show()
            ' Each save with myClearText at "Y" empties the form, which is why the code box is ""
            ' after the second one.
            f.TxtZonecode.Text = "CF-Z1" : f.TxtZonedes.Text = "เขตเหนือ" : f.ToolStripSave.PerformClick()
            f.TxtZonecode.Text = "CF-Z2" : f.TxtZonedes.Text = "เขตใต้" : f.ToolStripSave.PerformClick()
            Assert.Equal("", f.TxtZonecode.Text)
            LookUp(f, "CF-Z1")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("เขตเหนือ", f.TxtZonedes.Text)
            ' Saving the edit sends the form back to add mode.
            f.TxtZonedes.Text = "เขตเหนือตอนบน" : f.ToolStripSave.PerformClick()
            Assert.Equal("A", ChkMode(f.Text))
            ' The delete works from the typed code, without loading the record first.
            f.TxtZonecode.Text = "CF-Z2" : f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal("เขตเหนือตอนบน", Sql("SELECT Zonedes FROM Zonecode WHERE Zonecode='CF-Z1'"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Zonecode WHERE Zonecode='CF-Z2'")))
        Assert.Equal(4, Msgs.Count) ' two adds, one edit, one delete asked; no warning shown
        ' Frm_arcard reads the renamed zone through its own Leave handler, so the edit reaches the
        ' forms that use the code table.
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
            ' The row was inserted straight into the table, so the form is still in add mode when
            ' it saves the same code. The save is refused with a duplicate message, and the stored
            ' description stays as inserted.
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
            ' Reloading by code shows the count unit was stored. The second save changes only the
            ' unit and keeps the description.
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
            ' The reload brings the name back. The next save replaces only the password, and the
            ' title is kept.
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
            ' The search text is only part of the stored description, yet the search by
            ' description finds CF-PR1 and opens it in edit mode.
            LookUp(f, "ดอกเบี้ยปีใหม่", True)
            Assert.Equal("CF-PR1", f.TxtPromotioncode.Text)
            Assert.Equal("E", ChkMode(f.Text))
        End Using
    End Sub

    <Fact>
    Public Sub PermissionWithoutDeleteKeepsTheCode()
        ' The permission row gives CF-U1 every right on Frm_appointcode except delete, so the
        ' delete button starts disabled.
        myUserCode = "CF-U1"
        Sql("INSERT INTO Permission (Usercode, Formname, Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) VALUES ('CF-U1', 'Frm_appointcode', 'Y', 'Y', 'Y', 'N', 'Y', 'Y')")
        Sql("INSERT INTO Appointcode (Appointcode, Appointdes) VALUES ('CF-AP1', 'นัดชำระ')")
        Using f As New Frm_appointcode
            f.Show()
            Assert.False(f.ToolStripDel.Enabled)
            f.TxtAppointcode.Text = "CF-AP1"
            ' The F3 key event goes straight to the form's private KeyDown handler through
            ' reflection. Without the delete right, no message comes up and the code stays stored.
            f.GetType().GetMethod("Frm_appointcode_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, New KeyEventArgs(Keys.F3)})
        End Using
        Assert.Empty(Msgs)
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Appointcode WHERE Appointcode='CF-AP1'")))
    End Sub
End Class
