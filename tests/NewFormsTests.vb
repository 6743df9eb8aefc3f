Imports Stimulsoft.Report

' Frm_electronic, Frm_loancard, Frm_service and Frm_reduce, driven through their own handlers
' against the test database, and their rows then read where the program reads them. Keys start with
' "NF" so the rows of these tests never meet another group's.
Public Class NewFormsTests
    Inherits FormDriver

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this constructor resets the program's shared
    ''' globals before every test. It sets the empty form parameter that Seek asserts, and clears
    ''' LastReport so that a report checked after a print can only come from this test.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "001" : myUserName = "Admin" : mySeekauto = "Y" : myClearText = "Y" : myRunDoc = "Y" : myRunDigit = "5"
        myLanguage = "TH" : myFormParameterStrA = "" : myReportPath = "Report"
        StiReport.LastReport = Nothing
    End Sub

    ' Each form opens from its item of the main window's ribbon, inside the main window.
    <Fact>
    Public Sub MenuItemsOpenTheForms()
        Dim m As Frm_main = Main()
        ' MainTests shows that with an N- status a menu handler gives a not-connected message
        ' instead of a form.
        m.DataStatus.Text = "C-Database Status : Connected"
        For Each h As String In {"mnuElectronic_Click", "ToolsBtnLoancard_Click", "ToolsBtnService_Click", "ToolsBtnReduce_Click"}
            Run(m, h)
        Next
        ' The names are read before the children are closed, because a closed child leaves
        ' MdiChildren.
        Dim names As List(Of String) = m.MdiChildren.Select(Function(c) c.Name).ToList()
        For Each c As Form In m.MdiChildren
            c.Close()
        Next
        For Each n As String In {"Frm_electronic", "Frm_loancard", "Frm_service", "Frm_reduce"}
            Assert.Contains(n, names)
        Next
    End Sub

#Region "Frm_electronic"
    <Fact>
    Public Sub ElectronicSavedIsPickedInArcard()
        ' These reference rows are what the two look-ups below find; the saved Electronic row then
        ' carries their descriptions.
        Sql("INSERT INTO Electronic_part (Electronic_code, Electronic_part) VALUES ('NF-P1', 'โทรทัศน์')")
        Sql("INSERT INTO Locationcode (Locationcode, Locationdes) VALUES ('NF-L1', 'คลังหนึ่ง')")
        Using f As New Frm_electronic
            f.Show()
            f.TxtElectronic_SN.Text = "NF-E1"
            ' LookUp arms Pick for the look-up dialog, presses the button and asserts the dialog
            ' was used.
            LookUp(f, "BtnSeekElectronic_code_Click", "NF-P1")
            LookUp(f, "BtnSeekElectronic_locationcode_Click", "NF-L1")
            f.TxtElectronic_cost.Value = 12000 : f.TxtElectronic_price.Value = 15000
            ' Setting Value does not raise Leave, so the handler is run as tabbing out would run
            ' it. The saved Profit is 15000 − 12000 = 3000.
            Run(f, "TxtElectronic_cost_Leave")
            f.ToolStripSave.PerformClick()
            ' An empty serial after the save shows that the form cleared itself for the next
            ' entry.
            Assert.Equal("", f.TxtElectronic_SN.Text)
        End Using
        Assert.Equal("โทรทัศน์", Sql("SELECT Electronic_part FROM Electronic WHERE Electronic_SN='NF-E1'"))
        Assert.Equal("คลังหนึ่ง", Sql("SELECT Electronic_locationdes FROM Electronic WHERE Electronic_SN='NF-E1'"))
        Assert.Equal(3000D, CDec(Sql("SELECT Profit FROM Electronic WHERE Electronic_SN='NF-E1' AND Electronic_stock='N'")))
        ' Frm_arcard finds the saved item by its serial under stock group 0 and takes over its
        ' price of 15000.
        Using a As New Frm_arcard
            a.Show()
            a.ComboStgroup.SelectedIndex = 0
            LookUp(a, "BtnSeekRefdoc_Click", "NF-E1")
            Assert.Equal("NF-E1", a.TxtRefproduct.Text)
            Assert.Equal(15000D, a.TxtPrice.Value)
        End Using
    End Sub

    <Fact>
    Public Sub ElectronicFoundChangedPrintedDeleted()
        ' Status '2' shows as combo index 1, as asserted below.
        Sql("INSERT INTO Electronic (Electronic_SN, Electronic_model, Electronic_status) VALUES ('NF-E2', 'A1', '2')")
        Using f As New Frm_electronic
            f.Show()
            LookUp(f, "BtnSeekElectronic_SN_Click", "NF-E2")
            ' Finding an existing serial puts the form in edit mode, "E".
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal(1, f.ComboElectronic_status.SelectedIndex)
            f.TxtElectronic_model.Text = "B2"
            f.ToolStripSave.PerformClick()
            Assert.Equal("B2", Sql("SELECT Electronic_model FROM Electronic WHERE Electronic_SN='NF-E2'"))
            ' With the serial put back before Print, the report's Electronic table holds the
            ' edited model B2.
            f.TxtElectronic_SN.Text = "NF-E2"
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_electronic.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal("B2", StiReport.LastReport.DataSources.Tables("Electronic").Rows(0)("Electronic_model"))
            ' FormDriver answers Yes to any confirmation, so the delete goes through and the count
            ' below is 0.
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Electronic WHERE Electronic_SN='NF-E2'")))
    End Sub
#End Region

#Region "Frm_loancard"
    ' A loan of 10,000 at 1% a month, paid twice: 1,000 of loan and 100 of interest, then 1,000 and 50.
    Private Sub SaveLoan(no As String, id As String)
        ' A customer and a guarantor as Frm_arhistory saves them (its Load reads the dates and the codes).
        For Each c As String In {id, id & "-G"}
            ' The customer and its "-G" guarantor get different names, so the names read later
            ' from Loancardhead and Loancardsecure show which person landed where.
            Sql("INSERT INTO Arhistory (IDCard, Artitle, Arname, Cardexp, Arbirthday, Armarriestatus, Arhome, Arlevel, Senddoc) " &
                "VALUES (@p0, 'นาย', @p1, '2030-01-01', '1980-01-01', '1', '1', '1', '1')", c, If(c = id, "ผู้กู้", "ผู้ค้ำ"))
        Next
        ' This Other row is the item the loan refers to. After the save it is marked in stock Y
        ' with the contract as Refproduct; after a delete it is marked N with an empty Refproduct.
        Sql("INSERT INTO Other (OtherID) VALUES (@p0)", no & "-O")
        Using f As New Frm_loancard
            f.Show()
            f.TxtContractno.Text = no
            f.TxtDays.DateTime = New Date(2024, 1, 1)
            LookUp(f, "BtnIDCard_Click", id)
            f.ComboStgroup.SelectedIndex = 3 : f.TxtRefproduct.Text = no & "-O"
            f.TxtLoan.Value = 10000 : f.TxtInterestrate.Value = 1
            ' Each press adds one instalment line, giving the two lines filled in below.
            Run(f, "BtnAddCard_Click") : Run(f, "BtnAddCard_Click")
            Dim v = f.GridViewCard
            v.SetRowCellValue(0, v.Columns("Loan_pay"), 1000D) : v.SetRowCellValue(0, v.Columns("Interest_pay"), 100D)
            v.SetRowCellValue(1, v.Columns("Loan_pay"), 1000D) : v.SetRowCellValue(1, v.Columns("Interest_pay"), 50D)
            f.GridViewSecure.FocusedRowHandle = 0
            ' The guarantor row must be focused before its SecuID is set; its name comes from the
            ' Arhistory row.
            f.GridViewSecure.SetRowCellValue(0, f.GridViewSecure.Columns("SecuID"), id & "-G")
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub LoanSavedIsShownFromArhistoryAndListedByReploancard()
        SaveLoan("NF-L1", "NF-C1")
        Assert.Equal("ผู้กู้", Sql("SELECT Arname FROM Loancardhead WHERE Contractno='NF-L1'"))
        Assert.Equal(90D, CDec(Sql("SELECT Interest FROM Loancarddetail WHERE Contractno='NF-L1' AND Item=2")))
        Assert.Equal(8040D, CDec(Sql("SELECT Totalremain FROM Loancarddetail WHERE Contractno='NF-L1' AND Item=2")))
        Assert.Equal("ผู้ค้ำ", Sql("SELECT Secuname FROM Loancardsecure WHERE Contractno='NF-L1'"))
        Assert.Equal("3", Sql("SELECT Arcardtype FROM Other WHERE OtherID='NF-L1-O' AND Other_stock='Y' AND Refproduct='NF-L1'"))
        Using h As New Frm_arhistory
            h.Show()
            ' Double-clicking the customer's loan card opens Frm_loancard as a child of the main
            ' window. The Using disposes it.
            LookUp(h, "BtnSeek_Click", "NF-C1")
            h.GridView.FocusedRowHandle = 0
            Run(h, "GridViewCard_DoubleClick")
            Using l As Frm_loancard = Main().MdiChildren.OfType(Of Frm_loancard)().Single()
                Assert.Equal("NF-L1", l.TxtContractno.Text)
                Assert.Equal(2, l.GridViewCard.RowCount)
                Assert.Equal(1, l.GridViewSecure.RowCount)
            End Using
        End Using
        Using r As New Frm_reploancard
            r.Show()
            r.RadioButton3.Checked = True
            r.ToolStripPrint.PerformClick()
            Dim t As DataTable = StiReport.LastReport.DataSources.Tables("View_loancard")
            Assert.Equal(8040D, CDec(t.Select("Contractnos='NF-L1'").Single()("Totalremains")))
        End Using
    End Sub

    <Fact>
    Public Sub LoanChangedPrintedDeletedFreesTheStock()
        SaveLoan("NF-L2", "NF-C2")
        Using f As New Frm_loancard
            f.Show()
            LookUp(f, "BtnSeekCard_Click", "NF-L2")
            Assert.Equal("E", ChkMode(f.Text))
            f.GridViewCard.SetRowCellValue(1, f.GridViewCard.Columns("Interest_pay"), 90D)
            f.ToolStripSave.PerformClick()
            Assert.Equal(8000D, CDec(Sql("SELECT Totalremain FROM Loancarddetail WHERE Contractno='NF-L2' AND Item=2")))
            ' The saved contract is loaded again so the printed report has both lines.
            f.ShowLoancard("NF-L2")
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_loancard.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(2, StiReport.LastReport.DataSources.Tables("Loancarddetail").Rows.Count)
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Loancarddetail WHERE Contractno='NF-L2'")))
        ' Deleting the loan frees its item: stock back to N and Refproduct emptied.
        Assert.Equal("N", Sql("SELECT Other_stock FROM Other WHERE OtherID='NF-L2-O' AND Refproduct=''"))
    End Sub

    ' Interest by the day runs from the contract date to each pay date on the loan still owed, and
    ' interest left unpaid is carried into the next line's interest.
    <Fact>
    Public Sub LoanInterestByDayCarriesUnpaidInterest()
        Using f As New Frm_loancard
            f.Show()
            f.TxtDays.DateTime = New Date(2024, 1, 1)
            ' Index 0 of the interest type is interest by the day; the rate is 0.1% a day.
            f.TxtLoan.Value = 10000 : f.TxtInterestrate.Value = 0.1D : f.ComboInteresttype.SelectedIndex = 0
            Run(f, "BtnAddCard_Click") : Run(f, "BtnAddCard_Click")
            Dim v = f.GridViewCard
            v.SetRowCellValue(0, v.Columns("Daypay"), New Date(2024, 1, 11)) : v.SetRowCellValue(0, v.Columns("Interest_pay"), 60D)
            v.SetRowCellValue(1, v.Columns("Daypay"), New Date(2024, 1, 21)) : v.SetRowCellValue(1, v.Columns("Loan_pay"), 5000D)
            ' 10,000 × 0.1% × 10 days (1 to 11 January) = 100; 60 is paid, so 40 is left unpaid.
            Assert.Equal(100D, CDec(v.GetRowCellValue(0, "Interest")))
            Assert.Equal(40D, CDec(v.GetRowCellValue(0, "Interest_remain")))
            ' The next 10 days add 100 and the 40 carried over, giving 140. With 5,000 of loan
            ' paid, the total owed is 5,000 + 140.
            Assert.Equal(140D, CDec(v.GetRowCellValue(1, "Interest")))
            Assert.Equal(5140D, CDec(v.GetRowCellValue(1, "Totalremain")))
        End Using
    End Sub
#End Region

#Region "Frm_service"
    <Fact>
    Public Sub ServiceSavedIsReadByCalcService()
        ' The contract the service lines are charged to; its Arname appears once the look-up finds
        ' it.
        Sql("INSERT INTO Arcardhead (Contractno, IDCard, Artitle, Arname) VALUES ('NF-A1', 'NF-A1-ID', 'นาย', 'ลูกค้า')")
        Sql("INSERT INTO Servicecode (Servicecode, Servicedes) VALUES ('NF-SV', 'ค่าติดตาม')")
        ' The run counter is read first, so the save can be checked to advance it by one.
        Dim docrun As Integer = CInt(Sql("SELECT Servicedocrun FROM Docno"))
        Dim docno As String
        Using f As New Frm_service
            f.Show()
            Run(f, "BtnAutorun_Click")
            f.ComboCardtype.SelectedIndex = 0
            LookUp(f, "BtnSeekCard_Click", "NF-A1")
            Assert.Equal("ลูกค้า", f.TxtArname.Text)
            f.GridView.FocusedRowHandle = 0
            ' The look-up fills the service code on focused row 0, whose description is read back
            ' below from Servicedetail item 1.
            LookUp(f, "RpServicecode_ButtonClick", "NF-SV")
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Total"), 250D)
            f.GridView.SetRowCellValue(1, f.GridView.Columns("Total"), 100D)
            ' The form totals the rows as they change: 250 + 100 = 350.
            Assert.Equal(350D, f.TxtTotalall.Value)
            docno = f.TxtDocno.Text
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal(docrun + 1, CInt(Sql("SELECT Servicedocrun FROM Docno")))
        Assert.Equal("ค่าติดตาม", Sql("SELECT Servicedes FROM Servicedetail WHERE Docno=@p0 AND Item=1", docno))
        Using cn As New MySql.Data.MySqlClient.MySqlConnection(myStrConn)
            ' CalcService adds up the saved lines for the contract to 350; the credit part is 0.
            Assert.Equal(350D, CalcService(cn, "NF-A1"))
            Assert.Equal(0D, CalcServiceCredit(cn, "NF-A1"))
        End Using
        Using f As New Frm_service
            f.Show()
            f.TxtDocno.Text = docno
            ' Leave loads the saved document back into the grid with both lines.
            Run(f, "TxtDocno_Leave")
            Assert.Equal(2, f.GridView.RowCount)
            f.ToolStripPrint.PerformClick()
            Assert.Equal(2, StiReport.LastReport.DataSources.Tables("View_service").Rows.Count)
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Servicedetail WHERE Docno=@p0", docno)))
    End Sub
#End Region

#Region "Frm_reduce"
    ' Closing at instalment 63 takes off 50% of the interest still owed and all of the tax.
    <Fact>
    Public Sub ReduceRateIsUsedByCalcReduceclose()
        ' Instalment 62 is paid ('Y') and 63 is not. The remaining interest and tax of each line
        ' let the result below show which line is counted.
        Sql("INSERT INTO Arcardhead (Contractno) VALUES ('NF-R1')")
        Sql("INSERT INTO Arcarddetail (Contractno, Item, Status, Interres_remain, Tax_remain) VALUES " &
            "('NF-R1', 62, 'Y', 2000, 140), ('NF-R1', 63, 'N', 1000, 70)")
        Using f As New Frm_reduce
            f.Show()
            ' The rate is saved at 20%, loaded back by TxtItem_Leave in edit mode, and then saved
            ' again at 50%.
            f.TxtItem.Value = 63 : f.TxtInterres.Value = 20 : f.TxtVat.Value = 100
            f.ToolStripSave.PerformClick()
            f.TxtItem.Value = 63
            Run(f, "TxtItem_Leave")
            Assert.Equal("E", ChkMode(f.Text))
            f.TxtInterres.Value = 50
            f.ToolStripSave.PerformClick()
        End Using
        Using cn As New MySql.Data.MySqlClient.MySqlConnection(myStrConn)
            Assert.Equal(570D, CalcReduceclose(cn, "NF-R1", ""))
        End Using
        Using f As New Frm_reduce
            f.Show()
            ' Single finds the one grid row for instalment 63 and fails if there is none or more
            ' than one.
            f.GridView.FocusedRowHandle = Enumerable.Range(0, f.GridView.RowCount).Single(Function(i) CInt(f.GridView.GetRowCellValue(i, "Item")) = 63)
            Run(f, "GridView_DoubleClick")
            Assert.Equal(50D, f.TxtInterres.Value)
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Reduce WHERE Item=63")))
    End Sub
#End Region

End Class
