Imports Stimulsoft.Report

' Billing: Frm_bill, Frm_billtax, Frm_billtaxcalc and the look-ups Frm_seekbill and Frm_seekbilltax,
' driven through the forms' own handlers against the test database. Keys start with "B8"; the
' instalments fall due in 2000, so no other test's contract is due on the dates used here.
Public Class BillingTests
    Inherits FormDriver

    ''' <summary>
    ''' The bill date, 1 Mar 2000. With Contract's due dates (31 Jan, 29 Feb and 31 Mar, since 2000
    ''' is a leap year) exactly instalments 1 and 2 are due on it.
    ''' </summary>
    Private Shared ReadOnly Day As New Date(2000, 3, 1)

    ''' <summary>
    ''' Sets every global the billing forms read, including the four form parameters that other
    ''' forms use to pass a contract and a mode. This makes each test start with no pending
    ''' hand-over.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "001" : myUserName = "Admin" : mySeekauto = "Y" : myClearText = "N" : myRunDoc = "Y" : myRunDigit = "5"
        myLanguage = "TH" : myDayadj = 0 : myTaxrate = 7
        myFormParameterStrA = "" : myFormParameterStrB = "" : myFormParameterStrC = "" : myFormParameterStrD = ""
    End Sub

    ' A hire-purchase (card "1") or leasing (credit "2") contract of three instalments of 1,070
    ' (900 principal, 100 interest, 70 VAT) due at the ends of January, February and March of year;
    ' the first instalment is number first.
    Private Shared Sub Contract(no As String, Optional credit As Boolean = False, Optional first As Integer = 1, Optional year As Integer = 2000)
        ' The hirer is keyed by no & "-ID", which gives each contract its own history row; the
        ' look-up test later expects this ID in TxtIDCard.
        Sql("INSERT INTO Arhistory (IDCard, Arname, Araddr1, Araddr2, Artel, Artaxid, Arbranchcode) VALUES (@p0, 'Buyer', 'A1', 'A2', 'T', 'TX', '00000')", no & "-ID")
        Dim head As String = If(credit, "Arcredithead", "Arcardhead")
        Sql("INSERT INTO " & head & " (Contractno, IDCard, Artitle, Arname, Artaxid, Arbranchcode, Artype, Cardstatus, Taxtype, Taxrate, Taxcalctype) VALUES (@p0, @p1, 'Mr', 'Buyer', 'TX', '00000', 'Y', '1', '1', 7, '1')", no, no & "-ID")
        If credit Then
            ' The two kinds keep the instalment amount in different places: the credit head holds
            ' one Monthpayment, while the card head holds its principal, interest and VAT split.
            Sql("UPDATE Arcredithead SET Monthpayment=1070 WHERE Contractno=@p0", no)
        Else
            Sql("UPDATE Arcardhead SET Loan_pay=900, Interres_pay=100, Vat_pay=70, Payround=1070 WHERE Contractno=@p0", no)
        End If
        For i As Integer = 0 To 2
            ' The first day of February minus one day, moved on by i months, gives month ends
            ' correctly for short months. For year 2000: i=0 is 31 Jan, i=1 is 29 Feb and i=2 is
            ' 31 Mar.
            Dim due As Date = New Date(year, 2, 1).AddMonths(i).AddDays(-1)
            If credit Then
                ' Credit lines carry the split per instalment and a falling remaining interest:
                ' 300, 200, 100 for i = 0, 1, 2. Card lines carry only the total 1,070.
                Sql("INSERT INTO Arcreditdetail (Contractno, Item, Dateline, Loanpay, Interrespay, Taxpay, Paymoney, Interresremain) VALUES (@p0, @p1, @p2, 900, 100, 70, 1070, @p3)", no, first + i, due, 300 - 100 * i)
            Else
                Sql("INSERT INTO Arcarddetail (Contractno, Item, Dateline, Paymoney) VALUES (@p0, @p1, @p2, 1070)", no, first + i, due)
            End If
        Next
    End Sub

    ' A bill form on the contract, with the amounts due on 1 Mar 2000 calculated (BtnCalmoney) and
    ' the receipt number typed.
    Private Function NewBill(no As String, Optional credit As Boolean = False) As Frm_bill
        Dim f As New Frm_bill
        f.Show()
        f.ComboCardtype.SelectedIndex = If(credit, 1, 0)
        f.TxtContractno.Text = no : Run(f, "TxtContractno_Leave")
        f.TxtRefNo.Text = no & "-R" : f.TxtDays.DateTime = Day
        ' The amounts are calculated only after the contract is loaded and the bill date is set,
        ' because the calculation takes the instalments due on TxtDays. The document number is
        ' typed afterwards, just before any save.
        Run(f, "BtnCalmoney_Click")
        f.TxtDocno.Text = no & "-D"
        Return f
    End Function

    Private Sub SaveBill(no As String)
        Contract(no)
        Using f As Frm_bill = NewBill(no)
            Run(f, "ToolStripSave_Click")
        End Using
    End Sub

    ''' <summary>
    ''' Opens an existing bill the way a user does, by leaving the receipt-number box. The contract
    ''' itself is never typed in.
    ''' </summary>
    Private Function OpenBill(no As String) As Frm_bill
        Dim f As New Frm_bill
        f.Show()
        f.TxtRefNo.Text = no & "-R" : Run(f, "TxtRefNo_Leave")
        Return f
    End Function

#Region "Frm_bill"
    <Fact>
    Public Sub BillSaveMarksInstalmentsPaid()
        SaveBill("B8A")
        ' Instalments 1-2 were due on 1 Mar: 2 x 1,070, paid in cash.
        Assert.Equal(2140D, CDec(Sql("SELECT Realpay FROM Billhead WHERE RefNo='B8A-R'")))
        Assert.Equal("B8A-D", Sql("SELECT Docno FROM Billhead WHERE RefNo='B8A-R'"))
        Assert.Equal(2140D, CDec(Sql("SELECT SUM(Paybymoney) FROM Billpay WHERE RefNo='B8A-R'")))
        Assert.Equal("01", Sql("SELECT Paytype FROM Billdetail WHERE RefNo='B8A-R'"))
        ' Only the two instalments due by 1 Mar are marked paid and tied to the receipt;
        ' instalment 3, due 31 Mar, stays "N".
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8A' AND Status='Y' AND RefNo='B8A-R'")))
        Assert.Equal("N", Sql("SELECT Status FROM Arcarddetail WHERE Contractno='B8A' AND Item=3"))
    End Sub

    <Fact>
    Public Sub BillOpenAndChange()
        SaveBill("B8B")
        Using f As Frm_bill = OpenBill("B8B")
            Assert.Equal("B8B", f.TxtContractno.Text)
            Assert.Equal(2140D, f.TxtRealpay.Value)
            f.TxtComments.Text = "changed"
            Run(f, "ToolStripSave_Click")
        End Using
        Assert.Equal("changed", Sql("SELECT Comments FROM Billhead WHERE RefNo='B8B-R'"))
        ' Saving the bill again after a change must not mark more instalments paid than the first
        ' save did.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8B' AND Status='Y'")))
    End Sub

    <Fact>
    Public Sub BillCancelReopensInstalments()
        SaveBill("B8C")
        Using f As Frm_bill = OpenBill("B8C")
            Run(f, "ToolStripDel_Click")
        End Using
        ' Cancelling keeps the bill with Billstatus "2" rather than deleting it, and it clears the
        ' paid status on every instalment the bill had marked.
        Assert.Equal("2", Sql("SELECT Billstatus FROM Billhead WHERE RefNo='B8C-R'"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8C' AND Status='Y'")))
    End Sub

    <Fact>
    Public Sub BillPrintShowsAmountInWords()
        SaveBill("B8D")
        Using f As Frm_bill = OpenBill("B8D")
            Run(f, "ToolStripPrint_Click")
        End Using
        Assert.EndsWith("Rep_bill.mrt", StiReport.LastReport.ReportFile)
        ' The amount in words is compared with ThaiBaht applied to the same 2,140 total that the
        ' bill saved.
        Assert.Equal(ThaiBaht(2140D), StiReport.LastReport("Thaibaht"))
        Assert.Equal(1, StiReport.LastReport.DataSources.Tables("View_bill").Rows.Count)
    End Sub

    <Fact>
    Public Sub BillLookUps()
        SaveBill("B8E")
        Using f As New Frm_bill
            f.Show()
            ' Seek is called before each handler that opens a look-up, with the key to pick and
            ' the radio button to search by.
            Seek("B8E-R", "RadioButton2")
            Run(f, "BtnSeekDoc_Click")
            Assert.Equal("B8E", f.TxtContractno.Text)
            Assert.Equal("B8E-D", myFormParameterStrB)
            Run(f, "ToolStripClear_Click")
            Seek("B8E", "RadioButton1")
            Run(f, "BtnSeek_Click")
            Assert.Equal("B8E-ID", f.TxtIDCard.Text)
            Seek("001", "RadioButton1")
            Run(f, "BtnArsector_Click")
            Assert.Equal("Admin", f.TxtUsername.Text)
            ' Viewing the card does not open Frm_arcard directly. It leaves the form name and
            ' contract in the parameters and switches on Frm_main's TimerShow. The test switches
            ' the timer off again so that the pending open does not reach later tests.
            Run(f, "BtnViewcard_Click")
            Assert.Equal("Frm_arcard", myFormParameterStrA)
            Assert.Equal("B8E", myFormParameterStrB)
            Assert.True(Main().TimerShow.Enabled)
            Main().TimerShow.Enabled = False
        End Using
    End Sub

    ' Frm_arcardcalulate opens the bill for instalments DecA to DecB through Frm_main's timer.
    <Fact>
    Public Sub BillAutoRunForInstalments()
        Contract("B8F")
        ' The parameters are set before the form is built, because the form reads them when shown.
        ' StrA must be empty afterwards, so the hand-over is used only once.
        myFormParameterStrA = "Frm_bill" : myFormParameterStrB = "B8F" : myFormParameterDecA = 2 : myFormParameterDecB = 3
        Using f As New Frm_bill
            f.Show()
            ' Instalments DecA = 2 to DecB = 3 give one line that ends at item 3 and covers 2
            ' instalments.
            Assert.Equal(3, CInt(f.GridViewDetail.GetRowCellValue(0, "Itemend")))
            Assert.Equal(2D, CDec(f.GridViewDetail.GetRowCellValue(0, "Itemquan")))
            Assert.Equal("", myFormParameterStrA)
        End Using
    End Sub

    ' Frm_deposit shows the card with StrD "D": the deposit pays whole instalments, once.
    <Fact>
    Public Sub BillFromDepositPaysWholeInstalments()
        Contract("B8G")
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('B8G', '1')")
        Sql("INSERT INTO Depositdetail (Contractno, Item, Deposit, Depositremain) VALUES ('B8G', 1, 2500, 2500)")
        Using f As New Frm_bill
            f.Show()
            myFormParameterStrD = "D"
            ' 2,500 lies between 2 × 1,070 = 2,140 and 3 × 1,070 = 3,210, so two whole instalments
            ' fit into the deposit. StrD must be cleared after ShowCard so that the deposit mode
            ' is applied only once.
            f.ShowCard("B8G", "")
            Assert.Equal(2D, CDec(f.GridViewDetail.GetRowCellValue(0, "Itemquan")))
            ' The deposit covers the whole bill, so only the bill's total is taken from it.
            Assert.Equal(2140D, f.TxtDepositmoney.Value)
            Assert.Equal("", myFormParameterStrD)
        End Using
    End Sub

    ' A deposit typed above what is open is cut only from the open deposit lines.
    <Fact>
    Public Sub BillDepositCutsOnlyOpenDeposits()
        Contract("B8H")
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('B8H', '1')")
        Sql("INSERT INTO Depositdetail (Contractno, Item, Deposit, Depositremain) VALUES ('B8H', 1, 300, 300)")
        Using f As Frm_bill = NewBill("B8H")
            ' 500 is typed but only 300 is open on the single deposit line. Saving records one
            ' Depositref row and closes that line with Status "Y".
            f.TxtDepositmoney.Value = 500 : Run(f, "TxtDepositmoney_Leave")
            Run(f, "ToolStripSave_Click")
        End Using
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Depositref WHERE RefNo='B8H-R'")))
        Assert.Equal("Y", Sql("SELECT Status FROM Depositdetail WHERE Contractno='B8H'"))
    End Sub

    ' Widening the instalment range re-prices the line from the instalments it covers.
    <Fact>
    Public Sub BillItemendRepricesLine()
        Contract("B8I")
        Using f As Frm_bill = NewBill("B8I")
            f.GridViewDetail.MoveFirst()
            ' Changing Itemend from 2 to 3 makes the line cover instalments 1 to 3, so the
            ' quantity becomes 3 and the amount 3 × 1,070 = 3,210. The bill total follows.
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Itemend"), 3)
            Assert.Equal(3D, CDec(f.GridViewDetail.GetRowCellValue(0, "Itemquan")))
            Assert.Equal(3210D, CDec(f.GridViewDetail.GetRowCellValue(0, "Paymoney")))
            Assert.Equal(3210D, f.TxtRealpay.Value)
        End Using
    End Sub

    ' Closing a leasing contract early takes the discount of its own remaining interest.
    <Fact>
    Public Sub BillCreditEarlyCloseDiscount()
        ' The credit contract starts at instalment 81, so its items are 81 to 83 with remaining
        ' interest 300, 200 and 100. Reduce holds 50 for item 81.
        Contract("B8J", True, 81)
        Sql("INSERT INTO Reduce (Item, Interres, Vat) VALUES (81, 50, 0)")
        Using f As Frm_bill = NewBill("B8J", True)
            f.GridViewDetail.MoveFirst()
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Itemend"), 83)
            ' The asserted 150 equals 50% of the 300 interest remaining at instalment 81. The
            ' total of 2,850 matches 3 × 1,000 (principal plus interest) less that 150.
            Assert.Equal(150D, f.TxtReduceclose.Value)
            Assert.Equal(2850D, f.TxtTotalamount.Value)
        End Using
    End Sub

    ' Tax type 1 adds VAT on the interest and other charges; type 2 takes it out of them.
    <Fact>
    Public Sub BillTaxAddedOrIncluded()
        Contract("B8K", True)
        Using f As Frm_bill = NewBill("B8K", True)
            Run(f, "BtnAddDetail_Click")
            ' The added line is a 50 charge of pay type 02, whose value is given as code and text
            ' the way the grid shows it.
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Paymoney"), 50D)
            f.ComboTaxtype.SelectedIndex = 0
            ' Tax type 1 (added): the base is 2 × 100 interest + 50 = 250, VAT is 7% = 17.5, and
            ' the total is 2,000 principal and interest + 50 + 17.5 = 2,067.5.
            Assert.Equal(250D, f.TxtTaxcalc.Value)
            Assert.Equal(17.5D, f.TxtTotaltax.Value)
            Assert.Equal(2067.5D, f.TxtTotalall.Value)
            f.ComboTaxtype.SelectedIndex = 1
            ' Tax type 2 (included): VAT is 250 × 7 / 107 = 16.355, rounded to 16.36, leaving
            ' 233.64 net. The total falls back to 2,050 because no VAT is added on top.
            Assert.Equal(16.36D, f.TxtTotaltax.Value)
            Assert.Equal(233.64D, f.TxtTotaltrade.Value)
            Assert.Equal(2050D, f.TxtTotalall.Value)
        End Using
    End Sub
#End Region

#Region "Frm_billtax"
    ''' <summary>
    ''' Same steps as NewBill, but Frm_billtax has no receipt number and is keyed by its document
    ''' number, no &amp; "-T".
    ''' </summary>
    Private Function NewBilltax(no As String, Optional credit As Boolean = False) As Frm_billtax
        Dim f As New Frm_billtax
        f.Show()
        f.ComboCardtype.SelectedIndex = If(credit, 1, 0)
        f.TxtContractno.Text = no : Run(f, "TxtContractno_Leave")
        f.TxtDocno.Text = no & "-T" : f.TxtDays.DateTime = Day
        Run(f, "BtnCalmoney_Click")
        Return f
    End Function

    Private Sub SaveBilltax(no As String)
        Contract(no)
        Using f As Frm_billtax = NewBilltax(no)
            Run(f, "ToolStripSave_Click")
        End Using
    End Sub

    Private Function OpenBilltax(no As String) As Frm_billtax
        Dim f As New Frm_billtax
        f.Show()
        f.TxtDocno.Text = no & "-T" : Run(f, "TxtDocno_Leave")
        Return f
    End Function

    <Fact>
    Public Sub BilltaxSaveStampsInstalments()
        SaveBilltax("B8L")
        ' VAT 7% on the 2 x 100 interest, added to 2 x 1,000.
        Assert.Equal(2014D, CDec(Sql("SELECT Totalall FROM Billtaxhead WHERE Docno='B8L-T'")))
        ' Saving stamps the invoice number into Refdoctax on exactly the two instalments it
        ' covers.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8L' AND Refdoctax='B8L-T'")))
    End Sub

    <Fact>
    Public Sub BilltaxOpenChangeAndCancel()
        SaveBilltax("B8M")
        Using f As Frm_billtax = OpenBilltax("B8M")
            Assert.Equal("B8M", f.TxtContractno.Text)
            f.TxtComments.Text = "changed"
            Run(f, "ToolStripSave_Click")
        End Using
        Assert.Equal("changed", Sql("SELECT Comments FROM Billtaxhead WHERE Docno='B8M-T'"))
        Using f As Frm_billtax = OpenBilltax("B8M")
            Run(f, "ToolStripDel_Click")
        End Using
        Assert.Equal("2", Sql("SELECT Billstatus FROM Billtaxhead WHERE Docno='B8M-T'"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8M' AND Refdoctax='B8M-T'")))
    End Sub

    <Fact>
    Public Sub BilltaxPrintAndLookUps()
        SaveBilltax("B8N")
        Using f As New Frm_billtax
            f.Show()
            Seek("B8N-T", "RadioButton2")
            Run(f, "BtnSeekDoc_Click")
            Assert.Equal("B8N", f.TxtContractno.Text)
            Run(f, "ToolStripPrint_Click")
            Assert.EndsWith("Rep_billtax.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(ThaiBaht(2014D), StiReport.LastReport("Thaibaht"))
        End Using
    End Sub

    <Fact>
    Public Sub BilltaxCreditEarlyCloseDiscount()
        Contract("B8Q", True, 91)
        Sql("INSERT INTO Reduce (Item, Interres, Vat) VALUES (91, 50, 0)")
        Using f As Frm_billtax = NewBilltax("B8Q", True)
            f.GridViewDetail.MoveFirst()
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Itemend"), 93)
            Assert.Equal(150D, f.TxtReduceclose.Value)
        End Using
    End Sub
#End Region

#Region "Frm_billtaxcalc"
    <Fact>
    Public Sub BilltaxcalcIssuesTheDaysInvoices()
        ' Year 1990 keeps these instalments apart from the 2000 and 1991 contracts in this class.
        ' On 15 Feb 1990 only the instalment due 31 Jan 1990 is due.
        Contract("B8P", year:=1990)
        Using f As New Frm_billtaxcalc
            f.Show()
            f.TxtDays.DateTime = New Date(1990, 2, 15)
            Run(f, "BtnCalmoney_Click")
            Assert.Equal(1, f.GridView.RowCount)
            ' Instalment 1 alone: 1,000 and VAT 7% on its 100 interest.
            Assert.Equal(1007D, CDec(f.GridView.GetRowCellValue(0, "Totalall")))
            ' Clicking the listed invoice fills the detail grid, which is what Save then turns
            ' into the invoice.
            Run(f, "GridView_Click")
            Assert.Equal(1, f.GridViewDetail.RowCount)
            Run(f, "ToolStripSave_Click")
            Run(f, "ToolStripPrint_Click")
        End Using
        Assert.Equal("B8P", Sql("SELECT Contractno FROM Billtaxhead WHERE Days='1990-02-15'"))
        ' Refdoctax<>'' counts the stamped instalments. The instalments not invoiced keep an empty
        ' string, which this comparison excludes.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8P' AND Refdoctax<>''")))
        Assert.EndsWith("Rep_billtaxcalc.mrt", StiReport.LastReport.ReportFile)
        Assert.Equal(ThaiBaht(1007D), StiReport.LastReport.DataSources.Tables("View_billtax").Rows(0)("Textbaht"))
    End Sub

    ' Two contracts due on the same day: each invoice holds its own contract's line and stamps only
    ' the instalment it bills; the January ones, invoiced before, keep their earlier number.
    <Fact>
    Public Sub BilltaxcalcKeepsEachContractsLines()
        ' B8R starts at item 2 and B8S at item 1, so items equal to each other would not pair them
        ' by instalment. Both are due on 31 Jan, 28 Feb and 31 Mar 1991.
        Contract("B8R", first:=2, year:=1991) : Contract("B8S", year:=1991)
        ' The January instalments are marked as invoiced earlier, so on 28 Feb only the February
        ' instalment of each contract is open.
        Sql("UPDATE Arcarddetail SET Refdoctax=CONCAT(Contractno, '-OLD') WHERE Contractno IN ('B8R', 'B8S') AND Dateline='1991-01-31'")
        Using f As New Frm_billtaxcalc
            f.Show()
            f.TxtDays.DateTime = New Date(1991, 2, 28)
            Run(f, "BtnCalmoney_Click")
            Run(f, "GridView_Click")
            Assert.Equal(1, f.GridViewDetail.RowCount)
            Run(f, "ToolStripSave_Click")
        End Using
        For Each no In {"B8R", "B8S"}
            Dim docno As Object = Sql("SELECT Docno FROM Billtaxhead WHERE Contractno=@p0", no)
            Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Billtaxdetail WHERE Docno=@p0", docno)))
            ' GROUP_CONCAT skips NULLs, so the trailing comma shows the March instalment's
            ' Refdoctax as an empty string. The February instalment holds this contract's own new
            ' number.
            Assert.Equal(no & "-OLD," & CStr(docno) & ",", Sql("SELECT GROUP_CONCAT(Refdoctax ORDER BY Item) FROM Arcarddetail WHERE Contractno=@p0", no))
        Next
    End Sub

    ' After the warning that a day is processed already, another day lists as on a fresh form.
    <Fact>
    Public Sub BilltaxcalcListsAnotherDayAfterWarning()
        ' Two invoices already exist, on 10 and 20 Jan 1992. Calculating on the 10th must raise
        ' the single "already processed" message rather than list anything.
        Sql("INSERT INTO Billtaxhead (Docno, Days, Contractno) VALUES ('B8T-1', '1992-01-10', 'B8T'), ('B8T-2', '1992-01-20', 'B8T')")
        Sql("INSERT INTO Billtaxdetail (Docno, Paytype, Item) VALUES ('B8T-1', '01', 1), ('B8T-2', '01', 2)")
        Using f As New Frm_billtaxcalc
            f.Show()
            f.TxtDays.DateTime = New Date(1992, 1, 10)
            Run(f, "BtnCalmoney_Click")
            Assert.StartsWith("วันนี้มีการประมวลผลแล้ว", Msgs.Single())
            ' Only the date is changed and no button is pressed, yet the grid is expected to list
            ' B8T-2, the invoice of the 20th.
            f.TxtDays.DateTime = New Date(1992, 1, 20)
            Assert.Equal(1, f.GridView.RowCount)
            Assert.Equal("B8T-2", f.GridView.GetRowCellValue(0, "Docno"))
        End Using
    End Sub
#End Region

    ' An invoice of more than a hundred lines is cancelled whole.
    <Fact>
    Public Sub BilltaxCancelsInvoiceOfManyLines()
        SaveBilltax("B8Y")
        ' The extra lines are added straight into the invoice so that it holds more than a hundred
        ' details, on top of those the save wrote.
        For i As Integer = 1 To 100
            Sql("INSERT INTO Billtaxdetail (Docno, Paytype, Part, Paymoney) VALUES ('B8Y-T', '12', 'Other', 10)")
        Next
        Using f As Frm_billtax = OpenBilltax("B8Y")
            Run(f, "ToolStripDel_Click")
        End Using
        Assert.Equal("2", Sql("SELECT Billstatus FROM Billtaxhead WHERE Docno='B8Y-T'"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='B8Y' AND Refdoctax='B8Y-T'")))
    End Sub

    ' Design opens the layout on a form that shows no invoice.
    <Fact>
    Public Sub BilltaxDesignWithoutInvoice()
        ' LastReport is cleared so that the check below can only pass if this Design call opened
        ' the layout.
        StiReport.LastReport = Nothing
        Using f As New Frm_billtax
            f.Show()
            Run(f, "ToolStripDesign_Click")
        End Using
        Assert.Empty(Msgs)
        Assert.EndsWith("Rep_billtax.mrt", StiReport.LastReport.ReportFile)
    End Sub

#Region "Frm_deposit"
    ' F4 while an amount is still being typed into a deposit line clears the form.
    <Fact>
    Public Sub DepositClearWhileLineInEdit()
        Using f As New Frm_deposit
            f.Show()
            ' The detail grid's control holds a DataGridView, which is driven directly here to
            ' keep a cell in edit mode.
            Dim grid As DataGridView = f.GridControlDetail.Controls.OfType(Of DataGridView)().First()
            grid.Focus()
            grid.CurrentCell = grid.Rows(0).Cells(grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.DataPropertyName = "Deposit").Index)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "500"
            ' OnKeyDown is protected, so it is invoked by reflection on the editing control. This
            ' delivers F4 while the typed 500 is still uncommitted.
            grid.EditingControl.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid.EditingControl, {New KeyEventArgs(Keys.F4)})
            ' DoEvents runs any work the key queued before the asserts: no message, the 500
            ' discarded, and the fresh layout of 19 lines restored.
            Application.DoEvents()
            Assert.Empty(Msgs)
            Assert.Equal(0D, CDec(f.GridViewDetail.GetRowCellValue(0, "Deposit")))
            Assert.Equal(19, f.GridViewDetail.RowCount)
        End Using
    End Sub
#End Region

    ' Clearing a line's pay type leaves its text as it was.
    <Fact>
    Public Sub BillPaytypeCleared()
        Contract("B82A")
        Using f As Frm_bill = NewBill("B82A")
            f.GridViewDetail.MoveFirst()
            ' DBNull is set, not an empty string, and it must stay DBNull while Part keeps the
            ' text it had.
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Paytype"), DBNull.Value)
            Assert.Equal(DBNull.Value, f.GridViewDetail.GetRowCellValue(0, "Paytype"))
            Assert.NotEqual("", CStr(f.GridViewDetail.GetRowCellValue(0, "Part")))
        End Using
    End Sub

    ' A deposit below one instalment still bills the first overdue instalment.
    <Fact>
    Public Sub BillFromDepositBelowOneInstalment()
        Contract("B82B")
        Sql("INSERT INTO Deposithead (Contractno, Cardtype) VALUES ('B82B', '1')")
        Sql("INSERT INTO Depositdetail (Contractno, Item, Deposit, Depositremain) VALUES ('B82B', 1, 500, 500)")
        Using f As New Frm_bill
            f.Show()
            myFormParameterStrD = "D"
            f.ShowCard("B82B", "")
            ' With 500 below one instalment of 1,070, the line still covers instalment 1 alone.
            ' The deposit then pays only the 500 it holds.
            Assert.Equal(1, CInt(f.GridViewDetail.GetRowCellValue(0, "Itemend")))
            Assert.Equal(1D, CDec(f.GridViewDetail.GetRowCellValue(0, "Itemquan")))
            Assert.Equal(1070D, CDec(f.GridViewDetail.GetRowCellValue(0, "Paymoney")))
            Assert.Equal(500D, f.TxtDepositmoney.Value)
        End Using
    End Sub

    ' The report designer opens for a bill not saved yet.
    <Fact>
    Public Sub BillDesignBeforeSave()
        StiReport.LastReport = Nothing
        Using f As New Frm_bill
            f.Show()
            ' Only a receipt number is typed, with no contract or save, and Design must still open
            ' Rep_bill.mrt without a message.
            f.TxtRefNo.Text = "B82C-R"
            Run(f, "ToolStripDesign_Click")
        End Using
        Assert.Empty(Msgs)
        Assert.EndsWith("Rep_bill.mrt", StiReport.LastReport.ReportFile)
    End Sub

End Class
