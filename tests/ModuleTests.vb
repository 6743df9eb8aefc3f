Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns

''' <summary>
''' Calls the program's shared helpers (mode kept in a title, amounts in words, duplicate check,
''' language files) directly, while FormDriver answers any message box with Yes and records its
''' text.
''' </summary>
Public Class ModuleTests
    Inherits FormDriver

    <Fact>
    Public Sub ModeRoundTripsThroughTheTitle()
        ' SetMode writes the mode into the title text and ChkMode reads it back as one letter, "A"
        ' for Add. The asserts check that SwitchMode toggles away from A and back, that SetMode
        ' "Edit" leaves A, and that ShowFormText strips the mode to give back the bare title.
        Dim t As String = SetMode("บันทึกรหัส", "Add")
        Assert.Equal("A", ChkMode(t))
        t = SwitchMode(t)
        Assert.NotEqual("A", ChkMode(t))
        Assert.Equal("A", ChkMode(SwitchMode(t)))
        Assert.NotEqual("A", ChkMode(SetMode(t, "Edit")))
        Assert.Equal("บันทึกรหัส", ShowFormText(SetMode(t, "Edit")))
        ' A title that carries no mode switches to A.
        Assert.Equal("A", ChkMode(SwitchMode("ตั้งค่าเริ่มต้นระบบ")))
    End Sub

    <Fact>
    Public Sub BahtInWords()
        Assert.Equal("ศูนย์บาทถ้วน", ThaiBaht(0D))
        Assert.Equal("ยี่สิบเอ็ดบาทถ้วน", ThaiBaht(21D))
        Assert.Equal("หนึ่งพันสองร้อยสามสิบสี่บาทห้าสิบสตางค์", ThaiBaht(1234.5D))
        Assert.Equal("หนึ่งล้านเอ็ดบาทถ้วน", ThaiBaht(1000001D))
        Assert.Equal("สิบเอ็ดล้านหนึ่งร้อยบาทถ้วน", ThaiBaht(11000100D))
        Assert.Equal("ยี่สิบห้าสตางค์", ThaiBaht("0.25"))
        ' EngBaht takes the unit names as arguments. A whole amount ends in ONLY and a fraction
        ' adds AND ... SATANG. 2,000,015.05 has no thousands part, so FIFTEEN follows MILLION
        ' directly.
        Assert.Equal("ZERO BAHT ONLY", EngBaht(0D, "BAHT", "SATANG"))
        Assert.Equal("ONE THOUSAND TWO HUNDRED THIRTY FOUR BAHT AND FIFTY SATANG", EngBaht("1234.50", "BAHT", "SATANG"))
        Assert.Equal("TWO MILLION FIFTEEN BAHT AND FIVE SATANG", EngBaht(2000015.05D, "BAHT", "SATANG"))
    End Sub

    <Fact>
    Public Sub CheckDupSkipsTheFocusedRow()
        ' The grid is built in code with one bound column, so CheckDup runs against a GridView
        ' without any form.
        Dim dt As New DataTable
        dt.Columns.Add("Vehicle_machineno", GetType(String))
        dt.Rows.Add("M1")
        Dim gc As New GridControl, gv As New GridView, col As New GridColumn
        col.FieldName = "Vehicle_machineno" : col.Name = "Vehicle_machineno" : col.Visible = True
        gv.Columns.AddRange(New GridColumn() {col})
        gc.MainView = gv : gv.GridControl = gc
        gc.DataSource = dt
        ' With one "M1" row focused, the only match is the focused row itself, so there is no
        ' duplicate.
        gv.FocusedRowHandle = 0
        Assert.False(CheckDup("M1", "Vehicle_machineno", gv))
        dt.Rows.Add("M1")
        gv.FocusedRowHandle = 1
        ' A second "M1" at row 1, now focused, matches row 0 and counts as a duplicate; "M2"
        ' matches no row.
        Assert.True(CheckDup("M1", "Vehicle_machineno", gv))
        Assert.False(CheckDup("M2", "Vehicle_machineno", gv))
    End Sub

    <Fact>
    Public Sub LanguageFilesAndDialogs()
        Dim dir As String = Application.StartupPath & "\Language\"
        Dim ns As String = dir & "Frm_seekvehiclereg.ns"
        Dim opt As String = Application.StartupPath & "\ProgramOption.txt"
        ' Holds the present contents of Frm_main.ns and ProgramOption.txt so the Finally block can
        ' put them back, or delete them if this test created them.
        Dim keep As New Dictionary(Of String, String)
        For Each p As String In {dir & "Frm_main.ns", opt}
            If System.IO.File.Exists(p) Then keep(p) = System.IO.File.ReadAllText(p)
        Next
        System.IO.Directory.CreateDirectory(dir)
        ' The flag images are copied from the test output's Language folder only where absent, and
        ' they are left in place afterwards.
        For Each p As String In {"th.png", "us.png"}
            If Not System.IO.File.Exists(dir & p) Then System.IO.File.Copy(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Language", p), dir & p)
        Next
        Try
            ' A freshly generated file read back under TH keeps the Thai captions and combo items.
            myLanguage = "TH" : mySeekauto = "N"
            ' With the file deleted, showing the form writes a new one; the line asserted after
            ' the Using gives the record type, form name, an empty field, the TH caption and two
            ' empty fields.
            If System.IO.File.Exists(ns) Then System.IO.File.Delete(ns)
            Using f As New Frm_seekvehiclereg
                f.Show()
                Assert.Equal("ค้นหาข้อมูลหลักทรัพย์เล่มทะเบียนรถ", f.Text)
                Assert.Equal(0, f.ComboVehicle_status.SelectedIndex)
                Assert.Equal("ล้าง (F4)", f.ToolStripClear.Text)
            End Using
            Assert.Contains("FRM,Frm_seekvehiclereg,,ค้นหาข้อมูลหลักทรัพย์เล่มทะเบียนรถ,,", System.IO.File.ReadAllLines(ns))

            ' Ctrl+L: Frm_language edits the TH caption and the form shows it when opened again.
            myFormParameterStrA = "Frm_seekvehiclereg"
            ' Frm_language takes the form to edit from myFormParameterStrA; row 0 is the FRM
            ' caption row checked just above.
            Using l As New Frm_language
                l.Show()
                l.GridLanguage.Rows(0).Cells("TH").Value = "ค้นหาเล่มทะเบียน"
                l.ToolStripSave.PerformClick()
            End Using
            Using f As New Frm_seekvehiclereg
                f.Show()
                Assert.Equal("ค้นหาเล่มทะเบียน", f.Text)
            End Using

            ' The language button: EN is kept in ProgramOption.txt and the main window follows.
            System.IO.File.WriteAllText(dir & "Frm_main.ns", "MNU,mnuCar,,รถยนต์,Car,Auto" & vbCrLf)
            ' The hand-written file has one MNU line with a TH and an EN caption; ShowLang picks
            ' the caption for the current language.
            Using m As New Frm_main
                m.ShowLang()
                Assert.Equal("รถยนต์", m.mnuCar.Text)
                Using s As New Frm_setlanguage
                    s.Show()
                    ' RadioButton2 is the EN choice, as the assertions after the save show:
                    ' ProgramOption.txt then holds Language=EN.
                    s.RadioButton2.Checked = True
                    s.BtnSave.PerformClick()
                End Using
                Assert.Equal("Language=EN", System.IO.File.ReadAllText(opt).Trim())
                ' A second ShowLang picks up EN, so the status reads EN and the menu shows the EN
                ' caption.
                m.ShowLang()
                Assert.Equal("EN", m.LangStatus.Text)
                Assert.Equal("Car", m.mnuCar.Text)
            End Using
        Finally
            ' Puts the globals back to the values the other tests set and expect.
            myLanguage = "TH" : mySeekauto = "Y"
            If System.IO.File.Exists(ns) Then System.IO.File.Delete(ns)
            For Each p As String In {dir & "Frm_main.ns", opt}
                ' Each kept file gets its old text back; one that did not exist before is deleted.
                If keep.ContainsKey(p) Then System.IO.File.WriteAllText(p, keep(p)) Else System.IO.File.Delete(p)
            Next
        End Try
    End Sub
End Class
