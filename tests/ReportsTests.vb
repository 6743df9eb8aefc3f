Imports Stimulsoft.Report

' Reports: the fifteen Frm_rep* forms and their look-ups. Each test fills a form's filters, presses
' Print (or Design) and reads what the form registered with the report stand-in. Keys start with "R4"
' so the rows of these tests never meet another group's.
Public Class ReportsTests
    Inherits FormDriver

    ''' <summary>
    ''' Each test class instance resets the globals the forms read, so one test's settings never
    ''' carry into the next. LastReport is set to Nothing, so any report a test reads was registered
    ''' by its own click. Answer = OK makes the form's questions go ahead. myDatebegin is the start
    ''' of the books that the remain reports count unpaid instalments from.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "001" : mySeekauto = "Y" : myLanguage = "TH" : myFormParameterStrA = "" : myReportPath = "Report"
        myDatebegin = #1/1/2020# : myDayadj = 0
        StiReport.LastReport = Nothing
        Answer = DialogResult.OK
    End Sub

    ' A contract of the card table given (Arcard / Arcredit) with its instalments due on the dates
    ' given, unpaid, 1000 each.
    Private Shared Sub Contract(kind As String, no As String, days As Date, ParamArray due() As Date)
        Sql("INSERT INTO " & kind & "head (Contractno, Days, IDCard, Artitle, Arname, Artype, Cardstatus, Finetype, Personcode, Loan, Totalall) " &
            "VALUES (@p0, @p1, 'R4-ID', 'นาย', 'ผู้เช่า', 'Y', '1', '1', 'R4-P', 9000, 9900)", no, days)
        ' i + 1 turns the zero-based loop index into the 1-based Item number, so the dates (d1,
        ' d2, d3) become items 1, 2 and 3.
        For i As Integer = 0 To due.Length - 1
            Sql("INSERT INTO " & kind & "detail (Contractno, Item, Dateline, Paymoney, Status) VALUES (@p0, @p1, @p2, 1000, 'N')", no, i + 1, due(i))
        Next
    End Sub

    ''' <summary>
    ''' Returns only the keys that start with "R4", in table order, so rows left by other groups or
    ''' by the seed data never enter the comparison. Assert.Equal on the array then checks both
    ''' which of this group's rows came through and how many.
    ''' </summary>
    Private Shared Function Keys(t As DataTable, column As String) As String()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(column))).Where(Function(k) k.StartsWith("R4")).ToArray()
    End Function

    ''' <summary>
    ''' Reads a report variable by name from the last report registered and converts it with CStr,
    ''' so tests can compare it or search it as text.
    ''' </summary>
    Private Shared Function Variable(name As String) As String
        Return CStr(StiReport.LastReport(name))
    End Function

#Region "card reports"
    <Fact>
    Public Sub ArcardListsTheContractsMadeInTheDays()
        ' VB date literals are month/day/year: R4-A1 is made on 1 March and R4-A2 on 1 April, so
        ' only R4-A1 falls inside the 1–31 March filter below.
        Contract("Arcard", "R4-A1", #3/1/2031#) : Contract("Arcard", "R4-A2", #4/1/2031#)
        Using f As New Frm_reparcard
            f.Show()
            f.Txtdaybegin.DateTime = #3/1/2031# : f.Txtdayend.DateTime = #3/31/2031#
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-A1"}, Keys(StiReport.LastReport.DataSources.Tables("Arcardhead"), "Contractno"))
            ' The Showtitle variable is expected to take the caption of the radio button chosen by
            ' default, which names the report.
            Assert.Equal(f.RadioButton1.Text, Variable("Showtitle"))
        End Using
    End Sub

    <Fact>
    Public Sub ArcardDesignOpensTheReportEvenWithoutRows()
        Using f As New Frm_reparcard
            f.Show()
            ' Third tab with its year option; the year box is filled with "2580", a year in which
            ' no R4 contract is made, so Design must still open the template with an empty source
            ' and show no message.
            f.TabControl.SelectedIndex = 2
            f.RadioButton22.Checked = False : f.RadioButton19.Checked = True
            f.TxtYear.Text = "2580"
            f.ToolStripDesign.PerformClick()
            Assert.EndsWith("Rep_arcardbyanalysisyear.mrt", StiReport.LastReport.ReportFile)
            Assert.Empty(Msgs)
        End Using
    End Sub

    ' Due on the day asked, plus what is still unpaid from the start of the books (myDatebegin), the
    ' unbilled services and less the deposit left.
    <Fact>
    Public Sub ArcardremainOwesEverythingUnpaidSinceTheStartOfTheBooks()
        ' Three unpaid instalments of 1000, due 5 January, 5 February and 5 March, plus one
        ' unbilled service of 300 and a deposit of 500 left on the same contract.
        Contract("Arcard", "R4-A3", #1/1/2031#, #1/5/2031#, #2/5/2031#, #3/5/2031#)
        Sql("INSERT INTO Servicehead (Docno, Cardtype, Contractno) VALUES ('R4-S3', '1', 'R4-A3')")
        Sql("INSERT INTO Servicedetail (Docno, Item, Total, Status) VALUES ('R4-S3', 1, 300, 'N')")
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('R4-A3', '1')")
        Sql("INSERT INTO Depositdetail (Contractno, Item, Depositremain, Status) VALUES ('R4-A3', 1, 500, 'N')")
        Using f As New Frm_reparcardremain
            f.Show()
            ' Asking for 5 February only: the 5 January and 5 February instalments are unpaid from
            ' myDatebegin up to that day, so Itemremain is 2 and Paymoneys 2 x 1000 = 2000. The 5
            ' March instalment is not yet due. Totalalls is 2000 + 300 service − 500 deposit =
            ' 1800.
            f.Txtdaybegin.DateTime = #2/5/2031# : f.Txtdayend.DateTime = #2/5/2031#
            f.ToolStripPrint.PerformClick()
            Dim r As DataRow = StiReport.LastReport.DataSources.Tables("View_arcard").Select("Contractnos='R4-A3'").Single()
            Assert.Equal(2D, CDec(r("Itemremain")))
            Assert.Equal(2000D, CDec(r("Paymoneys")))
            Assert.Equal(1800D, CDec(r("Totalalls")))
        End Using
    End Sub

    <Fact>
    Public Sub ArcreditremainOwesEverythingUnpaidWithTheCreditDeposit()
        Contract("Arcredit", "R4-C1", #1/1/2031#, #1/5/2031#, #2/5/2031#, #3/5/2031#)
        ' The deposit head carries card type "2", the credit contracts' type. So the credit report
        ' takes 400 off the 2000 owed, giving 1600. There is no service row to add.
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('R4-C1', '2')")
        Sql("INSERT INTO Depositdetail (Contractno, Item, Depositremain, Status) VALUES ('R4-C1', 1, 400, 'N')")
        Using f As New Frm_reparcreditremain
            f.Show()
            f.Txtdaybegin.DateTime = #2/5/2031# : f.Txtdayend.DateTime = #2/5/2031#
            f.ToolStripPrint.PerformClick()
            Dim r As DataRow = StiReport.LastReport.DataSources.Tables("View_arcredit").Select("Contractnos='R4-C1'").Single()
            Assert.Equal(2D, CDec(r("Itemremain")))
            Assert.Equal(1600D, CDec(r("Totalalls")))
            Assert.EndsWith("Rep_arcreditremainbydateline.mrt", StiReport.LastReport.ReportFile)
        End Using
    End Sub

    <Fact>
    Public Sub ArcreditremainOverdueCountsTheUnpaidItems()
        Contract("Arcredit", "R4-C2", #1/1/2031#, #1/5/2031#, #2/5/2031#, #3/5/2031#)
        Using f As New Frm_reparcreditremain
            f.Show()
            ' The overdue option reads one date: as of 20 February, the 5 January and 5 February
            ' instalments are past due and unpaid, so 2 items and 2000. CLng is used because this
            ' option's Itemremain column is read as a whole count.
            f.RadioButton4.PerformClick()
            f.Txtdaybegin.DateTime = #2/20/2031#
            f.ToolStripPrint.PerformClick()
            Dim r As DataRow = StiReport.LastReport.DataSources.Tables("View_arcredit").Select("Contractnos='R4-C2'").Single()
            Assert.Equal(2L, CLng(r("Itemremain")))
            Assert.Equal(2000D, CDec(r("Paymoneys")))
            ' Arnames is expected as the title and the name joined with a single space, from the
            ' head row that Contract writes.
            Assert.Equal("นาย ผู้เช่า", r("Arnames"))
        End Using
    End Sub

    <Fact>
    Public Sub ArhistoryListsTheHirersOfTheCodes()
        Sql("INSERT INTO Arhistory (IDCard, Arname) VALUES ('R4-H1', 'ก'), ('R4-H2', 'ข'), ('R4-H3', 'ค')")
        Using f As New Frm_reparhistory
            f.Show()
            ' The range R4-H1 to R4-H2 is inclusive at both ends and leaves R4-H3 out.
            f.TxtCodebegin1.Text = "R4-H1" : f.TxtCodeend1.Text = "R4-H2"
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-H1", "R4-H2"}, Keys(StiReport.LastReport.DataSources.Tables("Arhistory"), "IDCard"))
        End Using
    End Sub

    ' One row a contract at its last payment; the loop over the contracts read adds none of its own.
    <Fact>
    Public Sub LoancardOutstandingHasOneRowAContract()
        Sql("INSERT INTO Loancardhead (Contractno, Days, Cardstatus, Loan) VALUES ('R4-L1', '2031-01-01', '1', 5000)")
        ' Item 2 is the last payment: its Totalremain of 3000 is the one the report must show.
        ' Item 1's 4000 must not appear as a second row.
        Sql("INSERT INTO Loancarddetail (Contractno, Item, Interest, Loan_pay, Interest_pay, Loan_remain, Interest_remain, Totalremain) VALUES " &
            "('R4-L1', 1, 50, 1000, 50, 4000, 0, 4000), ('R4-L1', 2, 40, 1000, 40, 3000, 0, 3000)")
        Using f As New Frm_reploancard
            f.Show()
            f.RadioButton3.Checked = True
            f.ToolStripPrint.PerformClick()
            Dim t As DataTable = StiReport.LastReport.DataSources.Tables("View_loancard")
            Assert.Equal(3000D, CDec(t.Select("Contractnos='R4-L1'").Single()("Totalremains")))
            ' Catches any empty row the loop over contracts might add, which would show as a blank
            ' or null contract number.
            Assert.Empty(t.Select("Contractnos IS NULL OR Contractnos=''"))
        End Using
    End Sub
#End Region

#Region "bill and service reports"
    ''' <summary>
    ''' A receipt dated 5 May 2031 with one 1000 line. Docno is given the same value as RefNo, so
    ''' either key finds the bill.
    ''' </summary>
    Private Shared Sub Bill(refno As String, cardtype As String, contract As String)
        Sql("INSERT INTO Billhead (RefNo, Days, Cardtype, Contractno, Arname, Docno, Billstatus) VALUES (@p0, '2031-05-05', @p1, @p2, 'ผู้เช่า', @p0, '1')", refno, cardtype, contract)
        Sql("INSERT INTO Billdetail (RefNo, Paytype, Item, Paymoney) VALUES (@p0, '01', 1, 1000)", refno)
    End Sub

    <Fact>
    Public Sub BillListsTheReceiptsOfTheDays()
        Bill("R4-B1", "1", "R4-A1")
        Using f As New Frm_repbill
            f.Show()
            f.Txtdaybegin.DateTime = #5/5/2031# : f.TxtDayend.DateTime = #5/5/2031#
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-B1"}, Keys(StiReport.LastReport.DataSources.Tables("Billhead"), "RefNo"))
        End Using
    End Sub

    ' The business-tax option of the first tab stays checked while another tab prints: only the
    ' report asked for is shown.
    <Fact>
    Public Sub BillDetailTabShowsOnlyItsOwnReport()
        ' A card type "2" bill is seeded so the detail tab has data to print.
        Bill("R4-B2", "2", "R4-C9")
        Using f As New Frm_repbill
            f.Show()
            ' The option set on the first tab stays checked while the detail tab prints. Counting
            ' open windows whose title holds ".mrt" proves only the detail report opened, not a
            ' second one for the first tab's option.
            f.RadioButton26.Checked = True
            f.Txtdaybegin.DateTime = #5/5/2031# : f.TxtDayend.DateTime = #5/5/2031#
            f.TabControl.SelectedIndex = 1
            f.RadioButton13.Checked = True
            f.TxtDaybegin2.DateTime = #5/5/2031# : f.TxtDayend2.DateTime = #5/5/2031#
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_billbydetailday.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(1, Application.OpenForms.Cast(Of Form).Count(Function(w) w.Text.Contains(".mrt")))
        End Using
    End Sub

    ' The detail tab's contract look-up follows the detail tab's card type, whatever the first tab's.
    <Fact>
    Public Sub BillDetailContractLooksUpTheCardTypeOfItsTab()
        Contract("Arcredit", "R4-C3", #5/1/2031#)
        Bill("R4-B3", "2", "R4-C3")
        Using f As New Frm_repbill
            f.Show()
            ' The two tabs get different card-type indexes (1 and 2). A look-up that read the
            ' first tab's combo would search the wrong contract table and miss R4-C3, which exists
            ' only in Arcredithead.
            f.ComboCardtype.SelectedIndex = 1
            f.TabControl.SelectedIndex = 1
            f.RadioButton18.PerformClick()
            f.ComboCardtype2.SelectedIndex = 2
            f.TxtDaybegin2.DateTime = #5/5/2031# : f.TxtDayend2.DateTime = #5/5/2031#
            LookUp(f, "BtnSeekbegin2_Click", "R4-C3")
            Assert.Equal("R4-C3", f.TxtCodebegin2.Text)
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-B3"}, Keys(StiReport.LastReport.DataSources.Tables("View_bill"), "RefNo"))
            ' The condition line names the contract followed by " - " and the holder's title and
            ' name, as Contract wrote them.
            Assert.Contains("R4-C3 - นาย ผู้เช่า", Variable("Showcondition"))
        End Using
    End Sub

    ' The detail tab's user report names the user in its own box, whatever the first tab holds.
    <Fact>
    Public Sub BillDetailUserNamesTheUserOfItsTab()
        ' INSERT IGNORE lets the two users be seeded again on a later run without a duplicate-key
        ' failure.
        Sql("INSERT IGNORE INTO Personcode (Personcode, Persontitle, Personname) VALUES ('R4-U1', 'นาย', 'ผู้ใช้หนึ่ง'), ('R4-U2', 'นาง', 'ผู้ใช้สอง')")
        Using f As New Frm_repbill
            f.Show()
            ' The first tab names R4-U1 and the detail tab names R4-U2. Design, not Print, is
            ' clicked, yet it still fills Showcondition, which must carry only the detail tab's
            ' user.
            f.RadioButton5.PerformClick() : f.TxtCodebegin.Text = "R4-U1"
            f.TabControl.SelectedIndex = 1
            f.RadioButton17.PerformClick() : f.TxtCodebegin2.Text = "R4-U2"
            f.ToolStripDesign.PerformClick()
            Assert.Contains("R4-U2 : นาง ผู้ใช้สอง", Variable("Showcondition"))
        End Using
    End Sub

    <Fact>
    Public Sub BilltaxListsTheTaxInvoicesOfTheDays()
        Sql("INSERT INTO Billtaxhead (Docno, Days, Cardtype, Contractno, Billstatus) VALUES ('R4-T1', '2031-05-06', '1', 'R4-A1', '1')")
        Using f As New Frm_repbilltax
            f.Show()
            f.Txtdaybegin.DateTime = #5/6/2031# : f.Txtdayend.DateTime = #5/6/2031#
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-T1"}, Keys(StiReport.LastReport.DataSources.Tables("Billtaxhead"), "Docno"))
        End Using
    End Sub

    <Fact>
    Public Sub DepositListsTheDepositsOfTheContract()
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('R4-D1', '1'), ('R4-D2', '1')")
        ' Two contracts with deposits on the same day; only the code typed in TxtCode, R4-D1, may
        ' pass the filter.
        Sql("INSERT INTO Depositdetail (Contractno, Item, Days, Deposit, Depositremain) VALUES ('R4-D1', 1, '2031-05-07', 500, 500), ('R4-D2', 1, '2031-05-07', 700, 700)")
        Using f As New Frm_repdeposit
            f.Show()
            f.RadioButton2.PerformClick()
            f.Txtdaybegin.DateTime = #5/7/2031# : f.Txtdayend.DateTime = #5/7/2031#
            f.TxtCode.Text = "R4-D1"
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-D1"}, Keys(StiReport.LastReport.DataSources.Tables("View_deposit"), "Contractno"))
        End Using
    End Sub

    ' Unticked, the withdrawal report lists the books not taken out to close an account, and its
    ' condition line does not say it did.
    <Fact>
    Public Sub RecvopenCloseAccountUntickedListsTheOtherWithdrawals()
        Sql("INSERT INTO Openhead (Docno, Days) VALUES ('R4-OP1', '2031-05-08'), ('R4-OP2', '2031-05-08')")
        ' R4-OP1's line was taken out to close an account (Closeacc 'Y'), and R4-OP2's was not.
        ' With the box unticked only R4-OP2 may be listed.
        Sql("INSERT INTO Opendetail (Docno, Item, Closeacc) VALUES ('R4-OP1', 1, 'Y'), ('R4-OP2', 1, 'N')")
        Using f As New Frm_reprecvopen
            f.Show()
            f.RadioButton9.PerformClick()
            f.Txtdaybegin.DateTime = #5/8/2031# : f.Txtdayend.DateTime = #5/8/2031#
            f.ChkClose.Checked = False
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-OP2"}, Keys(StiReport.LastReport.DataSources.Tables("View_open"), "Docno"))
            Assert.DoesNotContain(f.ChkClose.Text, Variable("ShowCondition"))
        End Using
    End Sub

    <Fact>
    Public Sub ServiceByCodeTakesTheCodeFromItsLookUp()
        ' Two service codes on one document. Picking R4-SV through the look-up must leave one row
        ' for R4-S1, with 100, and drop the R4-SW line of 200.
        Sql("INSERT INTO Servicecode (Servicecode, Servicedes) VALUES ('R4-SV', 'ค่าติดตาม'), ('R4-SW', 'ค่าปรับ')")
        Sql("INSERT INTO Servicehead (Docno, Days, Cardtype, Contractno) VALUES ('R4-S1', '2031-05-09', '1', 'R4-A1')")
        Sql("INSERT INTO Servicedetail (Docno, Item, Servicecode, Total) VALUES ('R4-S1', 1, 'R4-SV', 100), ('R4-S1', 2, 'R4-SW', 200)")
        Using f As New Frm_repservice
            f.Show()
            f.RadioButton2.PerformClick()
            f.Txtdaybegin.DateTime = #5/9/2031# : f.Txtdayend.DateTime = #5/9/2031#
            LookUp(f, "BtnSeek2_Click", "R4-SV")
            Assert.Equal("R4-SV", f.TxtCode2.Text)
            f.ToolStripPrint.PerformClick()
            Dim t As DataTable = StiReport.LastReport.DataSources.Tables("View_service")
            Assert.Equal(100D, CDec(t.Select("Docno='R4-S1'").Single()("Total")))
        End Using
    End Sub
#End Region

#Region "stock"
    <Fact>
    Public Sub OtherStockByPartListsTheItemsOfThePart()
        ' R4-O2 shares the part code but has Other_stock 'Y', and R4-O3 has another code. Index 1
        ' of the stock combo keeps only R4-O1, which has stock 'N'.
        Sql("INSERT IGNORE INTO Other (OtherID, Other_code, Other_part, Other_stock) VALUES ('R4-O1', 'R4-OP', 'ทอง', 'N'), ('R4-O2', 'R4-OP', 'ทอง', 'Y'), ('R4-O3', 'R4-OX', 'เงิน', 'N')")
        Using f As New Frm_repotherstock
            f.Show()
            f.TxtCodebegin1.Text = "R4-OP"
            f.ComboStock1.SelectedIndex = 1
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-O1"}, Keys(StiReport.LastReport.DataSources.Tables("Other"), "OtherID"))
            Assert.EndsWith("Rep_otherstockbypart.mrt", StiReport.LastReport.ReportFile)
        End Using
    End Sub

    <Fact>
    Public Sub CarStockByPartListsTheCarsOfThePart()
        ' Only R4-CAR1 has the part code asked for, and it alone has an owner row. The report
        ' table must carry the joined Ownname column.
        Sql("INSERT INTO Car (Car_machineno, Car_code, Car_stock) VALUES ('R4-CAR1', 'R4-CP', 'N'), ('R4-CAR2', 'R4-CX', 'N')")
        Sql("INSERT INTO CarOwn (Car_machineno, Ownname) VALUES ('R4-CAR1', 'เจ้าของ')")
        Using f As New Frm_repcarstock
            f.Show()
            f.TxtCodebegin.Text = "R4-CP"
            f.ComboCar_stock.SelectedIndex = 1
            f.ToolStripPrint.PerformClick()
            Dim t As DataTable = StiReport.LastReport.DataSources.Tables("Car")
            Assert.Equal({"R4-CAR1"}, Keys(t, "Car_machineno"))
            ' Keys has shown R4-CAR1 is the only R4 row, and Rows(0) reads it on the assumption
            ' that it is the table's first row.
            Assert.Equal("เจ้าของ", t.Rows(0)("Ownname"))
        End Using
    End Sub

    <Fact>
    Public Sub ElectronicStockByBrandTakesPartAndBrandFromTheLookUps()
        Sql("INSERT INTO Electronic_part (Electronic_code, Electronic_part) VALUES ('R4-EP', 'ทีวี')")
        Sql("INSERT INTO Electronic_brand (Electronic_brandcode, Electronic_brand) VALUES ('R4-EB', 'โซนี่')")
        Sql("INSERT INTO Electronic (Electronic_SN, Electronic_code, Electronic_brandcode, Electronic_stock) VALUES ('R4-E1', 'R4-EP', 'R4-EB', 'N'), ('R4-E2', 'R4-EP', 'R4-EX', 'N')")
        Using f As New Frm_repelectronicstock
            f.Show()
            ' The same look-up and text box serve first the part and then, after RadioButton2
            ' switches the option, the brand. R4-E2 has the part but an unknown brand code, so
            ' only R4-E1 remains.
            LookUp(f, "BtnSeekBegin_Click", "R4-EP")
            Assert.Equal("R4-EP", f.TxtCodebegin1.Text)
            f.RadioButton2.PerformClick()
            LookUp(f, "BtnSeekBegin_Click", "R4-EB")
            Assert.Equal("R4-EB", f.TxtCodebegin1.Text)
            f.ComboStock1.SelectedIndex = 1
            f.ToolStripPrint.PerformClick()
            Assert.Equal({"R4-E1"}, Keys(StiReport.LastReport.DataSources.Tables("Electronic"), "Electronic_SN"))
        End Using
    End Sub

    ' An item counts in the year and month of the contract it went out on, whichever card table
    ' holds it.
    <Fact>
    Public Sub PropertyStockYearSumsCostAndPriceByTheContractMonth()
        Sql("INSERT INTO Loancardhead (Contractno, Days) VALUES ('R4-L2', '2032-07-15')")
        ' The item points through Refproduct at a loan card contract dated 15 July 2032. The year
        ' box below holds 2575, which is 2032 + 543, so the sums land in month 7.
        Sql("INSERT INTO Property (PropertyID, Refproduct, Property_stock, Property_cost, Property_price) VALUES ('R4-P1', 'R4-L2', 'Y', 1000, 1500)")
        Using f As New Frm_reppropertystock
            f.Show()
            f.TabControl.SelectedIndex = 2
            f.RadioButton11.Checked = True
            f.TxtYear.Value = 2575
            f.ToolStripPrint.PerformClick()
            Dim r As DataRow = StiReport.LastReport.DataSources.Tables("Property").Select("Months=7").Single()
            Assert.Equal(1000D, CDec(r("Sumcost")))
            Assert.Equal(1500D, CDec(r("Sumprice")))
        End Using
    End Sub

    ' The age since Refdays in years, months and days adds back up to today, also when the day and
    ' month of Refdays come later in the year than today's.
    <Fact>
    Public Sub VehicleregAgeFromRefdaysAddsUpToToday()
        ' 31 December of two years back: in any year but on 31 December itself, the day and month
        ' come later than today's, which is the case where a years-months-days split has to
        ' borrow.
        Dim ref As New Date(Date.Today.Year - 2, 12, 31)
        Sql("INSERT INTO Vehiclereg (Vehicle_machineno, Refdays) VALUES ('R4-V1', @p0)", ref)
        Using f As New Frm_repvehiclereg
            f.Show()
            f.RadioButton8.Checked = True
            f.TxtDaybegin.DateTime = ref : f.TxtDayend.DateTime = ref
            f.ToolStripPrint.PerformClick()
            Dim r As DataRow = StiReport.LastReport.DataSources.Tables("Vehiclereg").Select("Vehicle_machineno='R4-V1'").Single()
            ' Age is read as years, months and days. Months must be 0–11 and days 0–30, and
            ' re-adding them to ref must give today. Date.AddMonths clamps to the month's last
            ' day, so the sum is taken in the same order: years, then months, then days.
            Dim y As Integer = CInt(r("mYear")), m As Integer = CInt(r("mMonth")), d As Integer = CInt(r("mDays"))
            Assert.InRange(m, 0, 11)
            Assert.InRange(d, 0, 30)
            Assert.Equal(Date.Today, ref.AddYears(y).AddMonths(m).AddDays(d))
        End Using
    End Sub
#End Region

#Region "loan card, tax invoice and deposit reports"
    ' The detail payment report shows the contract's product, not its interest rate.
    <Fact>
    Public Sub LoancardDetailPaymentShowsTheProductOfTheContract()
        ' Interestrate 1.5 is set beside Refproduct so the test tells them apart: the detail
        ' payment row must carry R4-PRD in its Refproduct column.
        Sql("INSERT INTO Loancardhead (Contractno, Days, Cardstatus, Refproduct, Interestrate, Loan) VALUES ('R4-L3', '2031-01-01', '1', 'R4-PRD', 1.5, 5000)")
        Sql("INSERT INTO Loancarddetail (Contractno, Item, Interest, Loan_pay, Interest_pay, Loan_remain, Interest_remain, Totalremain) VALUES ('R4-L3', 1, 50, 1000, 50, 4000, 0, 4000)")
        Using f As New Frm_reploancard
            f.Show()
            f.TabControl.SelectedIndex = 1
            f.RadioButton9.Checked = True
            f.ToolStripPrint.PerformClick()
            Assert.Equal("R4-PRD", StiReport.LastReport.DataSources.Tables("View_loancard").Select("Contractno='R4-L3'").Single()("Refproduct"))
        End Using
    End Sub

    ' The second tab's contract look-up follows the second tab's card type, whatever the first tab's.
    <Fact>
    Public Sub BilltaxSecondTabContractLooksUpTheCardTypeOfItsTab()
        Contract("Arcredit", "R4-C4", #5/1/2031#)
        Using f As New Frm_repbilltax
            f.Show()
            ' Different card-type indexes on the two tabs, as in the bill test. R4-C4 exists only
            ' in Arcredithead, so the second tab's look-up must follow ComboCardtype2.
            f.ComboCardtype.SelectedIndex = 1
            f.TabControl.SelectedIndex = 1
            f.RadioButton11.PerformClick()
            f.ComboCardtype2.SelectedIndex = 2
            LookUp(f, "BtnSeek12_Click", "R4-C4")
            Assert.Equal("R4-C4", f.TxtCode12.Text)
        End Using
    End Sub

    ' A contract typed after a look-up prints without the name of the contract looked up.
    <Fact>
    Public Sub DepositConditionNamesNoHolderOfAnotherContract()
        Contract("Arcard", "R4-A5", #5/1/2031#)
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('R4-D3', '1')")
        Sql("INSERT INTO Depositdetail (Contractno, Item, Days, Deposit, Depositremain) VALUES ('R4-D3', 1, '2031-05-07', 500, 500)")
        Using f As New Frm_repdeposit
            f.Show()
            f.RadioButton2.PerformClick()
            f.ComboCardtype.SelectedIndex = 1
            ' The look-up fills the form from R4-A5, whose holder is the name Contract writes.
            ' TxtCode is then overtyped with R4-D3, so the condition line must not keep that
            ' holder's name.
            LookUp(f, "BtnSeek_Click", "R4-A5")
            f.TxtCode.Text = "R4-D3"
            f.Txtdaybegin.DateTime = #5/7/2031# : f.Txtdayend.DateTime = #5/7/2031#
            f.ToolStripPrint.PerformClick()
            Assert.DoesNotContain("ผู้เช่า", Variable("Showcondition"))
        End Using
    End Sub
#End Region

End Class
