Imports System.Reflection

' The Utilities forms (Frm_permission, Frm_programlog, Frm_backup), Frm_calculator and
' Frm_readcpuid, driven through their own controls. Rows belong to user "U18".
Public Class UtilityTests
    Inherits FormDriver

    ''' <summary>
    ''' This runs before each test. myUserCode starts empty, and tests that need user U18 set it
    ''' themselves.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "" : mySeekauto = "Y" : myLanguage = "TH"
    End Sub

    ''' <summary>
    ''' myUserCode is put back to "" after the base clean-up. This keeps a test that ran as U18 from
    ''' leaving later tests, in this class or in StockTests, running as U18.
    ''' </summary>
    Public Overrides Sub Dispose()
        MyBase.Dispose()
        myUserCode = ""
    End Sub

    <Fact>
    Public Sub PermissionSetNDisablesThatButtonAtTheNextLogin()
        ' REPLACE makes sure person U18 exists, and the delete leaves it with no permission rows.
        ' The form name below is then new, so the form shows add mode "A".
        Sql("REPLACE INTO Personcode (Personcode, Personname) VALUES ('U18', 'Tester')")
        Sql("DELETE FROM Permission WHERE Usercode='U18'")
        Using f As New Frm_permission
            f.Show()
            f.ComboUsercode.SelectedValue = "U18"
            f.ComboFormname.Text = "Frm_reasoncode"
            Assert.Equal("A", ChkMode(f.Text))
            ' Only Candelete is unticked. Saving turns the form to edit mode "E" for the stored
            ' row.
            f.ChkCandelete.Checked = False
            f.ToolStripSave.PerformClick()
            Assert.Equal("E", ChkMode(f.Text))
        End Using
        Assert.Equal("N", Sql("SELECT Candelete FROM Permission WHERE Usercode='U18' AND Formname='Frm_reasoncode'"))
        ' U18 is set only after the permission form is closed. A new Frm_reasoncode opened as U18
        ' must show delete off and save on.
        myUserCode = "U18"
        Using r As New Frm_reasoncode
            r.Show()
            Assert.False(r.ToolStripDel.Enabled)
            Assert.True(r.ToolStripSave.Enabled)
        End Using
    End Sub

    ' A name typed over a shown row and saved with F2 in that box is a new row with the ticks as set.
    <Fact>
    Public Sub PermissionF2InTheFormnameBoxAddsTheTypedName()
        Dim f As Frm_permission = PermissionAfterGridPick("Frm_calculator")
        ' Focus is put in the form-name box and the form's KeyDown handler is invoked with F2, the
        ' path a key press in that box takes.
        f.ComboFormname.Focus()
        f.ChkCanadd.Checked = False
        f.ChkCandelete.Checked = False
        f.GetType().GetMethod("Frm_permission_KeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {f, New KeyEventArgs(Keys.F2)})
        ' YNYNYY reads Canopen, Canadd, Canedit, Candelete, Canprint, Candesign, so only the two
        ' unticked boxes are N.
        Assert.Equal("YNYNYY", Sql("SELECT CONCAT(Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) FROM Permission WHERE Usercode='U18' AND Formname='Frm_calculator'"))
    End Sub

    ' The toolbar's save takes no focus, so the box is never left: the typed name still decides Add.
    <Fact>
    Public Sub PermissionToolbarSaveAddsANameTypedAfterAGridPick()
        Dim f As Frm_permission = PermissionAfterGridPick("Frm_readcpuid")
        ' ToolStripSave_Click is run directly, so the name box is never left. One row for
        ' Frm_readcpuid must still be added.
        Run(f, "ToolStripSave_Click")
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM Permission WHERE Usercode='U18' AND Formname='Frm_readcpuid'"))
    End Sub

    ' User U18 with one row (Frm_zonecode), picked in the grid, and then another name typed.
    Private Function PermissionAfterGridPick(formname As String) As Frm_permission
        ' U18 gets one Frm_zonecode row with every right set to Y. The grid click shows it in edit
        ' mode before the other name is typed over it, and the form is returned still open.
        Sql("REPLACE INTO Personcode (Personcode, Personname) VALUES ('U18', 'Tester')")
        Sql("DELETE FROM Permission WHERE Usercode='U18'")
        Sql("INSERT INTO Permission (Usercode, Formname, Canopen, Canadd, Canedit, Candelete, Canprint, Candesign) VALUES ('U18', 'Frm_zonecode', 'Y', 'Y', 'Y', 'Y', 'Y', 'Y')")
        Dim f As New Frm_permission
        f.Show()
        f.ComboUsercode.SelectedValue = "U18"
        Run(f, "GridView_Click")
        Assert.Equal("E", ChkMode(f.Text))
        f.ComboFormname.Text = formname
        Return f
    End Function

    <Fact>
    Public Sub ProgramlogListsOneFormAndClearsOlderRows()
        ' B1 and R1 are dated today and B0 forty days ago, all for U18.
        Sql("DELETE FROM Programlog WHERE Usercode='U18'")
        Sql("INSERT INTO Programlog (Systemevent, Formname, Refdoc, Days, Times, Eventdata, Usercode) VALUES " &
            "('x', 'Frm_bill', 'B1', CURDATE(), '10:00', 'Add', 'U18'), ('x', 'Frm_recv', 'R1', CURDATE(), '10:01', 'Add', 'U18'), " &
            "('x', 'Frm_bill', 'B0', CURDATE() - INTERVAL 40 DAY, '09:00', 'Add', 'U18')")
        Using f As New Frm_programlog
            f.Show()
            ' Listing from 60 days back, filtered to Frm_bill, shows both B0 and B1 but not R1.
            f.TxtBeginday.DateTime = Today.AddDays(-60)
            f.ComboFormname.Text = "Frm_bill"
            f.ComboUsercode.Text = "U18"
            f.BtnSeek.PerformClick()
            Assert.Equal({"B0", "B1"}, CType(f.GridControl.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("Refdoc").ToString()))
            ' Clearing rows older than 30 days removes B0 only. B1 stays in the grid and R1 stays
            ' in the table, which leaves a count of 2.
            f.TxtClearday.DateTime = Today.AddDays(-30)
            f.ToolStripDel.PerformClick()
            Assert.Equal({"B1"}, CType(f.GridControl.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("Refdoc").ToString()))
        End Using
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM Programlog WHERE Usercode='U18'"))
    End Sub

    ' Type 0 (Access) copies the database file; no server is needed for it.
    <Fact>
    Public Sub BackupCopiesTheAccessFile()
        Dim mSource As String = IO.Path.GetTempFileName()
        Dim mTarget As String = IO.Path.Combine(IO.Path.GetTempPath(), "ns_backup18", "copy.mdb")
        IO.File.WriteAllText(mSource, "access data")
        If IO.File.Exists(mTarget) Then IO.File.Delete(mTarget)
        ' Database type 0 with a Jet connection string. The form must show the Data Source path as
        ' the database to copy.
        myDatabasetype = 0
        myStrConn = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & mSource
        Try
            Using f As New Frm_backup
                f.Show()
                Assert.Equal(mSource, f.LbShowDatabase.Text)
                f.TxtBackupfile.Text = mTarget
                f.ToolStripSave.PerformClick()
            End Using
            Assert.Equal("access data", IO.File.ReadAllText(mTarget))
        Finally
            ' TestDb.Use sets type 2 and the MariaDB connection again. mReady is already set, so
            ' the database is not rebuilt.
            TestDb.Use()
        End Try
    End Sub

    <Fact>
    Public Sub CalculatorWorksLeftToRight()
        Using f As New Frm_calculator
            f.Show()
            ' The keys are clicked through their buttons in PanelKeys. Left to right, 12 + 30 =
            ' 42, then 42 * 2 = 84; operator precedence would give 72 instead.
            For Each mKey As String In {"1", "2", "+", "3", "0", "*", "2", "="}
                CType(f.PanelKeys.Controls("Btn" & mKey), Button).PerformClick()
            Next
            Assert.Equal("84", f.TxtDisplay.Text)
        End Using
    End Sub

    ' The ID shown is the one Frm_unregister computes, also for real MAC addresses.
    <Fact>
    Public Sub ReadcpuidShowsTheIdOfFrmUnregister()
        Using f As New Frm_readcpuid, u As New Frm_unregister
            f.Show()
            Dim mCPU As Object = GetType(Frm_unregister).GetMethod("GetCPU", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(u, Nothing)
            ' The expected text is "[ SID : CPU - MAC ]", built from Frm_unregister's own GetCPU
            ' and MAC methods.
            Assert.Equal("[ " & mySID & " : " & mCPU & " - " & u.ShowMacaddress(u.getMacAddress()) & " ]", f.TxtID.Text)
            Dim mMac As MethodInfo = GetType(Frm_readcpuid).GetMethod("ShowMacaddress", BindingFlags.Instance Or BindingFlags.NonPublic)
            ' Frm_readcpuid's non-public ShowMacaddress must give what Frm_unregister's gives for
            ' each address, including the six-character one.
            For Each mAddress As String In {"02FC00000001", "FA0A05FFB3C7", "001122"}
                Assert.Equal(u.ShowMacaddress(mAddress), mMac.Invoke(f, {mAddress}))
            Next
        End Using
    End Sub
End Class
