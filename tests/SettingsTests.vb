Imports System.Reflection
Imports Stimulsoft.Report

' Settings and printing: Frm_company, Frm_docno, Frm_reasoncode, Frm_printcontract,
' Frm_printdesigncontract and Frm_printwaring, driven through the forms' own handlers against the test
' database. Keys start with "S2". Frm_unregister belongs to the trial/activation scheme and is not
' driven by the tests.
Public Class SettingsTests
    Inherits FormDriver

    ''' <summary>
    ''' Seeds one hirer, one guarantor, one car, one staff member and one card and one leasing
    ''' contract. INSERT IGNORE lets every test instance run the same inserts without duplicate-key
    ''' failures.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "" : mySeekauto = "Y" : myClearText = "Y" : myLanguage = "TH" : myFormParameterStrA = ""
        Sql("INSERT IGNORE INTO Arhistory (IDCard, Artitle, Arname, Araddr1_raw, Araddr2_raw, Arage, Carddes) VALUES ('S2-ID', 'นาย', 'ผู้เช่าซื้อ', 'บ้านเลขที่ 1', 'เมือง', 40, 'บัตรประชาชน')")
        Sql("INSERT IGNORE INTO Arhistory (IDCard, Artitle, Arname, Araddr1_raw, Arage) VALUES ('S2-G', 'นาง', 'ผู้ค้ำ', 'บ้านเลขที่ 2', 50)")
        Sql("INSERT IGNORE INTO Car (Car_machineno, Car_part, Car_brand, Car_model, Car_regno) VALUES ('S2-M', 'รถเก๋ง', 'ฮอนด้า', 'City', 'กข 1')")
        Sql("INSERT IGNORE INTO Personcode (Personcode, Persontitle, Personname) VALUES ('S2-P', 'นาย', 'ผู้ติดตาม')")
        ' t.Substring(0, 4) gives "Arca" and "Arcr", so the contracts are S2-Arca and S2-Arcr. The
        ' card table stores the 1000 instalment in Payround and the leasing table in Monthpayment.
        For Each t In {"Arcardhead", "Arcredithead"}
            Sql("INSERT IGNORE INTO " & t & " (Contractno, Days, Firstpayday, IDCard, Artitle, Arname, Stgroup, Refproduct, Cardstatus, Totalall, " &
                If(t = "Arcardhead", "Payround", "Monthpayment") & ", Payday) VALUES ('S2-" & t.Substring(0, 4) & "', '2024-01-05', '2024-02-05', 'S2-ID', 'นาย', 'ผู้เช่าซื้อ', '2', 'S2-M', '1', 12000, 1000, 5)")
        Next
        ' NOT EXISTS lets the guarantor row be written only when S2-Arca has none, so repeated
        ' constructor runs leave a single guarantor.
        Sql("INSERT IGNORE INTO Arcardsecure (Contractno, SecuID, Secutitle, Secuname) SELECT 'S2-Arca', 'S2-G', 'นาง', 'ผู้ค้ำ' FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM Arcardsecure WHERE Contractno='S2-Arca')")
    End Sub

    ' Runs act and puts the settings and the globals back as they were, so other tests see the seed rows.
    Private Shared Sub KeepingSettings(table As String, act As Action)
        ' Snapshots every public static field of myModule that can be assigned (not Const, not
        ' ReadOnly), keyed by FieldInfo, so the Finally can write each value back.
        Dim globals = GetType(myModule).GetFields(BindingFlags.Static Or BindingFlags.Public).Where(Function(x) Not x.IsLiteral AndAlso Not x.IsInitOnly).ToDictionary(Function(x) x, Function(x) x.GetValue(Nothing))
        ' Copies the whole table into S2_keep_<table> before act runs. The Finally empties the
        ' table, refills it from the copy and drops the copy, even when act throws. Nested calls
        ' keep two tables; the inner one is restored first.
        Sql("CREATE TABLE S2_keep_" & table & " AS SELECT * FROM " & table)
        Try
            act()
        Finally
            Sql("DELETE FROM " & table & "; INSERT INTO " & table & " SELECT * FROM S2_keep_" & table & "; DROP TABLE S2_keep_" & table)
            For Each kv In globals : kv.Key.SetValue(Nothing, kv.Value) : Next
        End Try
    End Sub

    <Fact>
    Public Sub CompanyShowsAndSavesTheProfileAndFineRates()
        KeepingSettings("Company", Sub() KeepingSettings("Fineformula",
            Sub()
                ' Company and Fineformula are given different Finetype1 values (9 and 2.5). The
                ' form showing 2.5 proves the fine rates are read from Fineformula.
                Sql("UPDATE Company SET Companyname='S2 บริษัท', Formcolor='1', Finetype1=9; UPDATE Fineformula SET Finetype1=2.5")
                Using f As New Frm_company
                    f.Show()
                    Assert.Equal("S2 บริษัท", f.TxtCompanyname.Text)
                    Assert.Equal(2.5D, f.TxtFinetype1.Value)
                    f.TxtCompanyaddr1.Text = "ที่อยู่ใหม่" : f.ComboFormcolor.SelectedIndex = 2 : f.TxtFinetype2.Value = 20
                    f.ToolStripSave.PerformClick()
                End Using
                Assert.Equal("ที่อยู่ใหม่", Sql("SELECT Companyaddr1 FROM Company"))
                ' ComboFormcolor index 2 is stored as "3", one more than the index, and the main
                ' ribbon is expected to take the Blue scheme for it.
                Assert.Equal("3", Sql("SELECT Formcolor FROM Company"))
                Assert.Equal(20D, CDec(Sql("SELECT Finetype2 FROM Fineformula")))
                ' After the save Company.Finetype1 holds 2.5, the Fineformula value shown on the
                ' form, not the 9 it was set to.
                Assert.Equal(2.5D, CDec(Sql("SELECT Finetype1 FROM Company")))
                ' The save also refreshes the global address, which KeepingSettings restores
                ' afterwards.
                Assert.Equal("ที่อยู่ใหม่", myCompanyAddr1)
                ' The main window is the program's default instance (My.Forms.Frm_main).
                Assert.Equal(DevComponents.DotNetBar.Rendering.eOffice2007ColorScheme.Blue, Main().MainRibbonControl.Office2007ColorTable)
            End Sub))
    End Sub

    <Fact>
    Public Sub DocnoShowsAndSavesTheNumbering()
        KeepingSettings("Docno",
            Sub()
                Sql("UPDATE Docno SET Recvdocref='S2R', Recvdocrun=11")
                Using f As New Frm_docno
                    f.Show()
                    Assert.Equal("S2R", f.TxtRecvdocref.Text)
                    ' The run number box is a numeric editor whose Value is Decimal, hence 11D
                    ' against the integer stored.
                    Assert.Equal(11D, f.TxtRecvdocrun.Value)
                    f.TxtRecvdocref.Text = "S2X" : f.TxtRecvdocrun.Value = 12
                    f.ToolStripSave.PerformClick()
                End Using
                Assert.Equal("S2X", Sql("SELECT Recvdocref FROM Docno"))
                Assert.Equal(12, CInt(Sql("SELECT Recvdocrun FROM Docno")))
            End Sub)
    End Sub

    ' Both saves only update, so a user who may edit but not add saves them.
    <Fact>
    Public Sub CompanyAndDocnoSaveForAUserWhoMayEditButNotAdd()
        KeepingSettings("Company", Sub() KeepingSettings("Docno",
            Sub()
                myUserCode = "S2-U"
                ' The user may open and edit both forms but not add. The Finally removes these
                ' permission rows before the assertions, so a failed save does not leave them for
                ' other tests.
                Sql("INSERT INTO Permission (Usercode, Formname, Canopen, Canadd, Canedit) VALUES ('S2-U', 'Frm_company', 'Y', 'N', 'Y'), ('S2-U', 'Frm_docno', 'Y', 'N', 'Y')")
                Try
                    Using f As New Frm_company
                        f.Show()
                        f.TxtCompanyaddr1.Text = "S2 ที่อยู่"
                        f.ToolStripSave.PerformClick()
                    End Using
                    Using f As New Frm_docno
                        f.Show()
                        f.TxtRecvdocref.Text = "S2E"
                        f.ToolStripSave.PerformClick()
                    End Using
                Finally
                    Sql("DELETE FROM Permission WHERE Usercode='S2-U'")
                End Try
                Assert.Equal("S2 ที่อยู่", Sql("SELECT Companyaddr1 FROM Company"))
                Assert.Equal("S2E", Sql("SELECT Recvdocref FROM Docno"))
            End Sub))
    End Sub

    <Fact>
    Public Sub ReasoncodeSaveOpenChangeDeletePrint()
        Using f As New Frm_reasoncode
            f.Show()
            f.TxtReasoncode.Text = "S2-R" : f.TxtReasondes.Text = "ยืมไปต่อภาษี"
            f.ToolStripSave.PerformClick()
            Assert.Equal("ยืมไปต่อภาษี", Sql("SELECT Reasondes FROM Reasoncode WHERE Reasoncode='S2-R'"))
            ' Loading the saved code through the look-up switches the form to edit mode, which
            ' ChkMode reads from the title as "E". The next Save then updates the row instead of
            ' adding one.
            LookUp(f, "BtnSeek_Click", "S2-R")
            Assert.Equal("E", ChkMode(f.Text))
            f.TxtReasondes.Text = "ยืมไปโอน"
            f.ToolStripSave.PerformClick()
            Assert.Equal("ยืมไปโอน", Sql("SELECT Reasondes FROM Reasoncode WHERE Reasoncode='S2-R'"))
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_Reasoncode.mrt", StiReport.LastReport.ReportFile)
            Assert.True(StiReport.LastReport.DataSources.Tables("Reasoncode").Rows.Count >= 1)
            ' The code is typed again before Delete, so the delete targets S2-R whatever the print
            ' left in the box.
            f.TxtReasoncode.Text = "S2-R"
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, Count("Reasoncode", "Reasoncode", "S2-R"))
    End Sub

    ' A card contract brings its customer, its item (a car) and its guarantor; each of the three
    ' contract prints is logged.
    <Fact>
    Public Sub PrintContractLoadsACardAndPrintsTheThreeContracts()
        Using f As New Frm_printcontract
            f.Show()
            f.TxtContractno.Text = "S2-Arca"
            ' Loading is driven by the Leave handler of the contract box. It fills the hirer from
            ' Arhistory, the item from Car through Refproduct, and the guarantor from
            ' Arcardsecure.
            Run(f, "TxtContractno_Leave")
            Assert.Equal("ผู้เช่าซื้อ", f.TxtArname.Text)
            Assert.Equal("บ้านเลขที่ 1", f.TxtAraddr1_raw.Text)
            Assert.Equal(40D, f.TxtArage.Value)
            Assert.StartsWith("รถเก๋ง", f.Txtdes1.Text)
            Assert.Contains("S2-M", f.Txtdes2.Text)
            Assert.Equal("ผู้ค้ำ", f.TxtArname2.Text)
            Assert.Equal("บ้านเลขที่ 2", f.TxtAraddr1_raw2.Text)
            For Each n In {1, 2, 3}
                Run(f, "ToolStripPrint" & n & "_Click")
                Assert.EndsWith("Rep_contract" & n & ".mrt", StiReport.LastReport.ReportFile)
                Assert.Equal("ผู้ค้ำ", StiReport.LastReport("mArname2"))
                ' ThaiBaht(12000) is the contract's Totalall read out in words. Each template gets
                ' it as Thaibaht1, along with the guarantor's name and exactly one contract row.
                Assert.Equal(ThaiBaht(12000D), StiReport.LastReport("Thaibaht1"))
                Assert.Equal(1, StiReport.LastReport.DataSources.Tables("Arcardhead").Rows.Count)
            Next
        End Using
        ' Each of the three print handlers writes one "P" log entry for the form and contract, so
        ' three in all.
        Assert.Equal(3L, Logged("Frm_printcontract", "S2-Arca", "P"))
    End Sub

    ' A leasing contract is found through its look-up; Design opens the designer choice on the
    ' contract type shown (card "1", leasing "2").
    <Fact>
    Public Sub PrintContractLooksUpALeaseAndOpensTheDesigner()
        Using f As New Frm_printcontract
            f.Show()
            ' Index 1 selects the leasing table, and the look-up finds S2-Arcr there. Its
            ' Monthpayment of 1000 is shown in the Payround box.
            f.ComboCardtype.SelectedIndex = 1
            LookUp(f, "BtnSeekCar_Click", "S2-Arcr")
            Assert.Equal("S2-Arcr", f.TxtContractno.Text)
            Assert.Equal(1000D, f.TxtPayround.Value)
            Dim cardtype As String = ""
            For Each c In {0, 1}
                f.ComboCardtype.SelectedIndex = c
                ' Pick receives the designer dialog when Design opens it, records the card type it
                ' was given and closes it, so the click returns. Index 0 must pass "1" and index 1
                ' must pass "2".
                Pick = Sub(d)
                           cardtype = CType(d, Frm_printdesigncontract).LbCardtype.Text
                           d.Close()
                       End Sub
                f.ToolStripDesign.PerformClick()
                Assert.Equal(CStr(c + 1), cardtype)
            Next
        End Using
    End Sub

    ' A phone contract without an ID card, loaded after a customer's car contract, keeps neither
    ' that customer's address nor the car's third description line.
    <Fact>
    Public Sub PrintContractClearsWhatTheNextContractLacks()
        Sql("INSERT IGNORE INTO Electronic (Electronic_SN, Electronic_part) VALUES ('S2-E', 'มือถือ')")
        Using f As New Frm_printcontract
            f.Show()
            For Each t In {"Arcardhead", "Arcredithead"}
                ' A second contract per table, S2-NArca or S2-NArcr, with no ID card and an
                ' electronic item. Loading it after S2-Arca or S2-Arcr must blank the address, the
                ' age and the third description line that the car contract filled.
                Sql("INSERT IGNORE INTO " & t & " (Contractno, Days, Firstpayday, Stgroup, Refproduct, Cardstatus) VALUES (@p0, '2024-01-05', '2024-02-05', '1', 'S2-E', '1')", "S2-N" & t.Substring(0, 4))
                f.ComboCardtype.SelectedIndex = If(t = "Arcardhead", 0, 1)
                For Each no In {"S2-", "S2-N"}
                    f.TxtContractno.Text = no & t.Substring(0, 4)
                    Run(f, "TxtContractno_Leave")
                Next
                Assert.Equal("", f.TxtAraddr1_raw.Text)
                Assert.Equal(0D, f.TxtArage.Value)
                Assert.Equal("", f.Txtdes3.Text)
            Next
        End Using
    End Sub

    ' Instalment 2 is paid between the unpaid overdue 1 and 3: the letter asks for 2 x 1,000.
    <Fact>
    Public Sub WarningLetterLeavesOutAPaidInstalmentBetweenOverdueOnes()
        Sql("INSERT IGNORE INTO Arcardhead (Contractno, Days, IDCard, Arname, Stgroup, Refproduct, Cardstatus, Payround) VALUES ('S2-W', '2024-01-05', 'S2-ID', 'ผู้เช่าซื้อ', '2', 'S2-M', '1', 1000)")
        ' The count guard writes the three instalments only once, however many times the test
        ' runs.
        If CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='S2-W'")) = 0 Then
            For Each i In {1, 2, 3}
                ' Instalment i falls due on the 5th of month i + 1: 1 in February unpaid, 2 in
                ' March paid, 3 in April unpaid. On 10 April that leaves 2 unpaid overdue items, 2
                ' x 1000 = 2000.
                Sql("INSERT INTO Arcarddetail (Contractno, Item, Dateline, Status) VALUES ('S2-W', @p0, @p1, @p2)", i, New Date(2024, i + 1, 5), If(i = 2, "Y", "N"))
            Next
        End If
        Using f As New Frm_printwaring
            f.Show()
            f.TxtToday.DateTime = New Date(2024, 4, 10)
            f.TxtDessort.Text = "S2-W"
            Run(f, "BtnSearch_Click")
            Assert.Equal(2D, CDec(f.GridView.GetRowCellValue(0, "Quan")))
            Assert.Equal(2000D, CDec(f.GridView.GetRowCellValue(0, "Totalremain")))
        End Using
    End Sub

    <Fact>
    Public Sub PrintDesignContractOpensTheChosenTemplateOnTheContracts()
        Using d As New Frm_printdesigncontract
            d.Show()
            d.LbCardtype.Text = "2" : d.RadioButton2.Checked = True
            Run(d, "BtnDesign_Click")
            Assert.EndsWith("Rep_contract2.mrt", StiReport.LastReport.ReportFile)
            ' With card type "2" the second template opens over every leasing contract, still
            ' under the data source name Arcardhead.
            Assert.Equal(CInt(Sql("SELECT COUNT(*) FROM Arcredithead")), StiReport.LastReport.DataSources.Tables("Arcardhead").Rows.Count)
        End Using
    End Sub

    ' Instalments 2 and 3 are unpaid and due: the letter asks for 2 x 1,000; instalment 1 is paid and
    ' 4 is not yet due. Unticked rows are not printed.
    <Fact>
    Public Sub WarningLettersListOverdueContractsAndPrintTheTickedOnes()
        If CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='S2-Arca'")) = 0 Then
            For Each i In {1, 2, 3, 4}
                ' Instalment 1 (February) is paid. Instalments 2 (March) and 3 (April) are unpaid
                ' and due by 10 April, and 4 (May) is not yet due. So one row with Quan 2, 2000 at
                ' the Payround of 1000, starting on 5 March.
                Sql("INSERT INTO Arcarddetail (Contractno, Item, Dateline, Status) VALUES ('S2-Arca', @p0, @p1, @p2)", i, New Date(2024, i + 1, 5), If(i = 1, "Y", "N"))
            Next
        End If
        Using f As New Frm_printwaring
            f.Show()
            f.TxtToday.DateTime = New Date(2024, 4, 10)
            f.TxtDessort.Text = "S2-Arca"
            Run(f, "BtnSearch_Click")
            Assert.Equal(1, f.GridView.RowCount)
            Assert.Equal(2D, CDec(f.GridView.GetRowCellValue(0, "Quan")))
            Assert.Equal(2000D, CDec(f.GridView.GetRowCellValue(0, "Totalremain")))
            ' Descript is the Car_part of the car S2-M that the contract's Refproduct points to.
            Assert.Equal("รถเก๋ง", f.GridView.GetRowCellValue(0, "Descript"))
            Assert.Equal(New Date(2024, 3, 5), CDate(f.GridView.GetRowCellValue(0, "Datelinebegin")))
            LookUp(f, "BtnSeek_Click", "S2-P")
            Assert.Equal("นาย ผู้ติดตาม", f.TxtName.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_warning.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(ThaiBaht(2000D), StiReport.LastReport.DataSources.Tables("Card").Rows(0)("Thaibaht"))
            Assert.Equal("นาย ผู้ติดตาม", StiReport.LastReport("mName"))
            ' Keeps the report just shown. With every row unticked, Print must register no new
            ' report and must end with a not-found message instead.
            Dim shown As StiReport = StiReport.LastReport
            f.ChkAll.Checked = False
            f.ToolStripPrint.PerformClick()
            Assert.Same(shown, StiReport.LastReport)
            Assert.Contains("ไม่พบข้อมูล", Msgs.Last())
        End Using
    End Sub

End Class
