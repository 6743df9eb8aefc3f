Imports DevComponents.DotNetBar

Public Class MainTests
    Inherits FormDriver

    ''' <summary>The program's start: the default instance of Frm_main loads to its last step.</summary>
    <Fact>
    Public Sub MainWindowLoadsToItsEnd()
        TestDb.Use()
        Dim f As Frm_main = Main()
        f.Show()
        Application.DoEvents()
        TestDb.Use()
        Assert.True(f.TimerLogin.Enabled)
        f.TimerLogin.Enabled = False
        Assert.True(f.RibbonTabItem1.Checked)
        Assert.Equal(IO.Path.Combine(Application.StartupPath, "ReportsTH").Replace("/", "\"), myReportPath.Replace("/", "\"))
    End Sub

    ''' <summary>A menu item of the ribbon reaches its handler, which opens the form inside the main window.</summary>
    <Fact>
    Public Sub RibbonItemOpensItsForm()
        TestDb.Use()
        Dim f As Frm_main = Main()
        f.Show()
        f.TimerLogin.Enabled = False
        TestDb.Use()
        f.DataStatus.Text = "C-Database Status : Connected"
        f.mnuReasoncode.RaiseClick()
        Application.DoEvents()
        Assert.Contains(f.MdiChildren, Function(c) c.Name = "Frm_reasoncode")
        For Each c As Form In f.MdiChildren
            c.Close()
        Next
    End Sub

    ''' <summary>With Thai chosen the main window takes its messages in Thai from its language file.</summary>
    <Fact>
    Public Sub ThaiMessagesFromTheLanguageFile()
        Dim ns As String = IO.Path.Combine(Application.StartupPath, "Language", "Frm_main.ns")
        TestDb.Use()
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language", "Frm_main.ns"), ns, True)
        Try
            myLanguage = "TH"
            Dim f As Frm_main = Main()
            f.Show()
            f.TimerLogin.Enabled = False
            TestDb.Use()
            f.DataStatus.Text = "N-Database Status : Not connected"
            f.mnuReasoncode.RaiseClick()
            Assert.Equal("ไม่สามารถติดต่อกับฐานข้อมูล โปรดตรวจสอบ !", Msgs.Single())
        Finally
            IO.File.Delete(ns)
        End Try
    End Sub
End Class
