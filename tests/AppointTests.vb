Imports Stimulsoft.Report

' Frm_appoint, Frm_repappoint, Frm_reparcredit, Frm_showanalysis and Frm_directmail, driven through
' their own handlers against the test database. Keys start with "AP" and dates lie in 2031, so the
' rows of these tests never meet another group's.
Public Class AppointTests
    Inherits FormDriver

    ''' <summary>
    ''' Resets the shared globals each form reads (user, look-up and run-number settings, report
    ''' folder) before every test, and clears StiReport.LastReport so that a report check can only
    ''' see a report this test opened.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "001" : myUserName = "Admin" : mySeekauto = "Y" : myClearText = "N" : myLanguage = "TH"
        myFormParameterStrA = "" : myReportPath = "Report" : myRunDigit = "5"
        StiReport.LastReport = Nothing
    End Sub

    ''' <summary>
    ''' Returns the copy of the table that the last shown or designed report registered under that
    ''' name. It fails with a null reference if no report was shown since the constructor cleared
    ''' LastReport.
    ''' </summary>
    Private Shared Function Report(table As String) As DataTable
        Return StiReport.LastReport.DataSources.Tables(table)
    End Function

    Private Shared Sub Contract(kind As String, no As String, idcard As String, days As Date, person As String, loan As Decimal)
        Sql("INSERT INTO " & kind & "head (Contractno, Days, IDCard, Artitle, Arname, Cardstatus, Personcode, Zonecode, Loan, Totalall) " &
            "VALUES (@p0, @p1, @p2, 'นาย', 'ผู้เช่า', '1', @p3, 'AP-Z', @p4, @p4)", no, days, idcard, person, loan)
    End Sub

    <Fact>
    Public Sub AppointSaveEditDelete()
        Contract("Arcard", "AP-C1", "AP-ID1", #1/5/2031#, "AP-P", 1000)
        Sql("INSERT INTO Appointcode (Appointcode, Appointdes) VALUES ('AP-A1', 'นัดชำระ')")
        ' The document counter is read before saving because the new number is derived from it: a
        ' save is expected to raise Appointdocrun by one and build Docno as "AP" plus RunDigit of
        ' the raised value.
        Dim mRun As Integer = CInt(Sql("SELECT Appointdocrun FROM Docno"))
        Using f As New Frm_appoint
            f.Show()
            LookUp(f, "BtnSeekContract_Click", "AP-C1")
            Assert.Equal("AP-ID1", f.TxtIDCard.Text)
            LookUp(f, "BtnSeekAppointcode_Click", "AP-A1")
            Assert.Equal("นัดชำระ", f.TxtAppointdes.Text)
            f.TxtAppointday.DateTime = #2/10/2031#
            f.ToolStripSave.PerformClick()
            Dim mDocno As String = "AP" & RunDigit(mRun + 1)
            Assert.Equal(mDocno, f.TxtDocno.Text)
            Assert.Equal(mRun + 1, CInt(Sql("SELECT Appointdocrun FROM Docno")))
            Assert.Equal(1, f.GridAppoint.Rows.Count)
            ' After Clear, leaving the contract box reloads that contract's appointments, so row 0
            ' is the one just saved and double-clicking it opens it again in edit mode.
            f.ToolStripClear.PerformClick()
            f.TxtContractno.Text = "AP-C1" : Run(f, "TxtContractno_Leave")
            f.GridAppoint.CurrentCell = f.GridAppoint.Rows(0).Cells(0)
            Run(f, "GridAppoint_DoubleClick")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal(#2/10/2031#, f.TxtAppointday.DateTime)
            f.TxtComments.Text = "โทรก่อน" : f.ToolStripSave.PerformClick()
            Assert.Equal("โทรก่อน", Sql("SELECT Comments FROM Appoint WHERE Docno=@p0", mDocno))
            ' Arname was never typed into the form, so it comes from the contract head written by
            ' Contract, which shows that the save copies the hirer's name from the head.
            Assert.Equal("ผู้เช่า", Sql("SELECT Arname FROM Appoint WHERE Docno=@p0", mDocno))
            f.TxtDocno.Text = mDocno : f.ToolStripDel.PerformClick()
            Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Appoint WHERE Docno=@p0", mDocno)))
        End Using
        Assert.Equal(3, Msgs.Count) ' add, edit and delete asked; no warning or error
    End Sub

    <Fact>
    Public Sub RepappointRegistersTheAppointmentsOfTheCode()
        ' Two rows carry code AP-A2 (card types "1" and "2") and one carries AP-A3, all dated 3
        ' Mar 2031, so the filter by code AP-A2 must return exactly the two AP-A2 rows.
        For Each r In {({"AP-R1", "AP-A2", "1"}), ({"AP-R2", "AP-A3", "1"}), ({"AP-R3", "AP-A2", "2"})}
            Sql("INSERT INTO Appoint (Docno, Days, Cardtype, Contractno, Appointday, Appointcode) VALUES (@p0, @p1, @p2, 'AP-C9', @p1, @p3)", r(0), #3/3/2031#, r(2), r(1))
        Next
        Using f As New Frm_repappoint
            f.Show()
            f.RadioButton2.PerformClick()
            f.Txtdaybegin.DateTime = #3/1/2031# : f.Txtdayend.DateTime = #3/31/2031#
            f.TxtCode1.Text = "AP-A2"
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_appointbycode.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(2, Report("Appoint").Rows.Count)
            ' Card-type index 2 leaves only AP-R3, the single AP-A2 row of card type "2".
            f.ComboCardtype.SelectedIndex = 2
            f.ToolStripPrint.PerformClick()
            Assert.Equal("AP-R3", Report("Appoint").Rows(0)("Docno"))
            ' Printname is a report variable read through StiReport's default property, and it
            ' matches myUserName as set in the constructor.
            Assert.Equal("Admin", StiReport.LastReport("Printname"))
        End Using
    End Sub

    <Fact>
    Public Sub ReparcreditRegistersDetailAndYearAnalysis()
        ' Two credit contracts share person code AP-P2 and both fall in April 2031, with loans of
        ' 5,000 and 7,000. The year analysis below therefore expects Amount 2 and Sumloan 12,000
        ' in its Months=4 row.
        Contract("Arcredit", "AP-K1", "AP-ID2", #4/2/2031#, "AP-P2", 5000)
        Contract("Arcredit", "AP-K2", "AP-ID2", #4/20/2031#, "AP-P2", 7000)
        ' Three instalments of AP-K1 fall due on 2 May, 2 Jun and 2 Jul 2031; the contract-detail
        ' report expects exactly these three lines.
        For i As Integer = 1 To 3
            Sql("INSERT INTO Arcreditdetail (Contractno, Item, Dateline, Paymoney, Status) VALUES ('AP-K1', @p0, @p1, 500, 'N')", i, #5/2/2031#.AddMonths(i - 1))
        Next
        Using f As New Frm_reparcredit
            f.Show()
            f.RadioButton3.PerformClick()
            f.TxtCode1.Text = "AP-P2"
            f.ToolStripPrint.PerformClick()
            Assert.Equal(2, Report("Arcredithead").Rows.Count)
            f.RadioButton5.PerformClick()
            LookUp(f, "BtnSeek_Click", "AP-K1")
            Assert.Equal("AP-K1", f.TxtCode1.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_arcreditbydetailcontract.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(3, Report("View_arcredit").Rows.Count)
            f.RadioButton6.PerformClick()
            ' 2574 is 2031 + 543, so this report's year box takes the Buddhist year.
            f.TxtYear.Text = "2574" ' Buddhist year of 2031
            f.ToolStripPrint.PerformClick()
            Dim r As DataRow = Report("Arcredithead").Select("Months=4")(0)
            Assert.Equal(2L, CLng(r("Amount")))
            Assert.Equal(12000D, CDec(r("Sumloan")))
        End Using
    End Sub

    <Fact>
    Public Sub ShowanalysisSumsByStatusAndMonth()
        Using f As New Frm_showanalysis
            f.Show()
            ' The lambda reads the grid's DataSource again on every call, because pressing Show is
            ' expected to replace the table.
            Dim Status = Function() CType(f.GridStatus.DataSource, DataTable).Select("Cardtype='2' And Cardstatus='1'")
            ' Other tests may already have credit contracts with status "1" in the shared
            ' database, so the earlier sum is taken as the base. If there is no such row the base
            ' is 0, and the check then expects only the new 3,000.
            Dim mBefore As Decimal = If(Status().Length = 0, 0D, CDec(Status()(0)("Sumloan")))
            Contract("Arcredit", "AP-S1", "AP-ID3", #6/1/2031#, "AP-P3", 3000)
            Contract("Arcard", "AP-S2", "AP-ID3", #6/9/2031#, "AP-P3", 4000)
            Sql("INSERT INTO Arcarddetail (Contractno, Item, Dateline, Daypay, Paymoney, Status) VALUES ('AP-S2', 1, @p0, @p0, 800, 'Y')", #7/9/2031#)
            ' Unlike Frm_reparcredit's test, this form is given the year as 2031 rather than in
            ' Buddhist years.
            f.TxtYear.Text = "2031"
            f.ToolStripShow.PerformClick()
            Assert.Equal(mBefore + 3000D, CDec(Status()(0)("Sumloan")))
            Dim Months As DataTable = CType(f.GridMonth.DataSource, DataTable)
            Assert.Equal(1D, CDec(Months.Select("Cardtype='2' And Months=6")(0)("Contracts")))
            Assert.Equal(4000D, CDec(Months.Select("Cardtype='1' And Months=6")(0)("Sumloan")))
            ' The 800 paid instalment (Status 'Y') is due on 9 July, so it is counted in month 7,
            ' while the contract itself falls in month 6.
            Assert.Equal(800D, CDec(Months.Select("Cardtype='1' And Months=7")(0)("Sumpaymoney")))
        End Using
    End Sub

    <Fact>
    Public Sub DirectmailAddressesTheHirersOfACollector()
        ' Each hirer has a different Senddoc and different address columns. The asserts below show
        ' that Senddoc '1' sends to Araddr1_raw and '3' to Araddr1_office, rather than to Araddr1.
        Sql("INSERT INTO Arhistory (IDCard, Arname, Araddr1, Araddr1_raw, Araddr1_office, Senddoc) VALUES ('AP-H1', 'หนึ่ง', 'ติดต่อ1', 'บัตร1', 'งาน1', '1')")
        Sql("INSERT INTO Arhistory (IDCard, Arname, Araddr1, Araddr1_raw, Araddr1_office, Senddoc) VALUES ('AP-H2', 'สอง', 'ติดต่อ2', 'บัตร2', 'งาน2', '3')")
        Sql("INSERT INTO Arhistory (IDCard, Arname, Araddr1, Senddoc) VALUES ('AP-H3', 'สาม', 'ติดต่อ3', '2')")
        Contract("Arcard", "AP-M1", "AP-H1", #8/1/2031#, "AP-P4", 100)
        Contract("Arcredit", "AP-M2", "AP-H2", #8/1/2031#, "AP-P4", 100)
        ' AP-M3 belongs to collector AP-P5, so its hirer AP-H3 must drop out of the AP-P4 letters.
        ' This leaves two rows: AP-H1 from a card contract and AP-H2 from a credit contract.
        Contract("Arcard", "AP-M3", "AP-H3", #8/1/2031#, "AP-P5", 100)
        Using f As New Frm_directmail
            f.Show()
            f.RadioButton3.PerformClick()
            f.TxtCode1.Text = "AP-P4"
            f.ComboPrinttype.SelectedIndex = 1
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_directmailletter.mrt", StiReport.LastReport.ReportFile)
            Dim t As DataTable = Report("Arhistory")
            Assert.Equal(2, t.Rows.Count)
            Assert.Equal("บัตร1", t.Rows(0)("Sendaddr1"))
            Assert.Equal("งาน2", t.Rows(1)("Sendaddr1"))
            ' Card-type index 2 keeps only AP-H2, whose contract AP-M2 is the credit one.
            f.ComboCardtype.SelectedIndex = 2
            f.ToolStripPrint.PerformClick()
            Assert.Equal("AP-H2", Report("Arhistory").Rows(0)("IDCard"))
            Assert.Equal(1, Report("Arhistory").Rows.Count)
        End Using
    End Sub
End Class
