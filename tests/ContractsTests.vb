Imports Stimulsoft.Report

' Contracts: Frm_arcard, Frm_arcredit, Frm_arcardcalulate, Frm_arhistory and their look-ups, driven
' through the forms' own handlers against the test database. Keys start with "K7" so that the rows
' of one test never meet another's.
Public Class ContractsTests
    Inherits FormDriver

    ' The program is made for a Thai desktop (d/M/yyyy, Buddhist years): the credit schedule builds
    ' its due dates from such text.
    Private ReadOnly Culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' The field initializer for Culture ran before this body, so it holds the culture the
        ' thread had before. The thread is switched to th-TH before any form or data is touched.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("th-TH")
        TestDb.Use()
        ' The user is "001", documents take run numbers, the fine type is 1 and there is no day
        ' adjustment.
        myUserCode = "001" : mySeekauto = "Y" : myClearText = "Y" : myRunDoc = "Y" : myLanguage = "TH"
        myFinetype = 1 : myDayadj = 0 : myRunDigit = "5"
        myFormParameterStrA = "" : myFormParameterStrB = "" : myFormParameterStrC = ""
    End Sub

    Public Overrides Sub Dispose()
        ' The culture is restored before the base Dispose and before the assertion below. A
        ' failing assertion therefore still leaves the thread as the constructor found it.
        Threading.Thread.CurrentThread.CurrentCulture = Culture
        MyBase.Dispose()
        ' No job may end in an error box ("... เนื่องจาก <exception>").
        Assert.DoesNotContain(Msgs, Function(m) m.Contains("เนื่องจาก"))
    End Sub

    Private Shared Sub Customer(id As String)
        ' @p0 fills both IDCard and the tax id, so a contract's Artaxid equals the customer id.
        ' The name is "Name " plus the id, which tests expect as the guarantor name.
        Sql("INSERT INTO Arhistory (IDCard, Artitle, Arname, Artaxid, Arbranchcode, Cardexp, Arbirthday, Arsex, Armarriestatus, Arhome, Arlevel, Senddoc) " &
            "VALUES (@p0, 'Mr', @p1, @p0, '00000', '2030-01-01', '1990-01-01', 'M', '1', '1', '1', '1')", id, "Name " & id)
    End Sub

    ' The pay-off discount on the interest still owed when the account closes at instalment 1 (0: none).
    Private Shared Sub Discount(percent As Decimal)
        ' Deleting first keeps at most one item-1 row, whatever an earlier call left. Tests that
        ' set a percent end with Discount(0) to leave none.
        Sql("DELETE FROM Reduce WHERE Item = 1")
        If percent > 0 Then Sql("INSERT INTO Reduce (Item, Interres, Vat) VALUES (1, @p0, 0)", percent)
    End Sub

    Private Shared Sub Gadget(sn As String)
        ' Items start out of stock ('N') at 12,000. A saved contract turns them to 'Y' and records
        ' itself in Refproduct.
        Sql("INSERT INTO Electronic (Electronic_SN, Electronic_price, Electronic_stock) VALUES (@p0, 12000, 'N')", sn)
    End Sub

    ' A hire-purchase card as a person fills it: 12,000 at 1% a month over 12 months, no VAT,
    ' first payment 31 Jan 2024, fine type 1, then the money and the schedule buttons.
    Private Shared Function NewCard(no As String) As Frm_arcard
        Dim f As New Frm_arcard
        f.Show()
        Fill(f, no)
        Return f
    End Function

    Private Shared Sub Fill(f As Frm_arcard, no As String)
        ' Fill also fills an already open form again for a second contract, as in
        ' CardAutoNumberIsTakenOnlyWhenAsked. Tax combo index 2 is the no-VAT choice.
        f.TxtContractno.Text = no
        f.TxtIDCard.Text = no & "-ID" : f.TxtArtitle.Text = "Mr" : f.TxtArname.Text = "Buyer"
        f.ComboStgroup.SelectedIndex = 0 : f.TxtRefproduct.Text = no & "-SN"
        f.TxtPrice.Value = 12000 : f.TxtLoan.Value = 12000 : f.TxtInterestrate.Value = 1 : f.TxtPayment.Value = 12
        f.ComboInteresttype.SelectedIndex = 1 : Run(f, "ComboInteresttype_Leave")
        f.ComboTaxtype.SelectedIndex = 2
        f.TxtDays.DateTime = New Date(2024, 1, 1) : f.TxtFirstpayday.DateTime = New Date(2024, 1, 31)
        Run(f, "BtnCalmoney_Click")
        Run(f, "BtnAddCalitem_Click")
    End Sub

    Private Sub SaveCard(no As String)
        Customer(no & "-ID")
        Gadget(no & "-SN")
        Using f As Frm_arcard = NewCard(no)
            ' Only SecuID is set. The guarantor name that gets saved comes from the Arhistory row
            ' Customer wrote ("Name " plus the id).
            f.GridViewSecure.SetRowCellValue(0, f.GridViewSecure.Columns("SecuID"), no & "-ID")
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    Private Function OpenCard(no As String) As Frm_arcard
        Dim f As New Frm_arcard
        f.Show()
        ' The saved contract is loaded by its number through the form's Leave handler, and the
        ' tests then find the form out of add mode.
        f.TxtContractno.Text = no
        Run(f, "TxtDocno_Leave")
        Return f
    End Function

    ' A leasing contract: 12,000 over 12 months at 12% a year, 24% from instalment 7, no VAT,
    ' first payment 31 Jan 2024, then the instalment and the schedule buttons.
    Private Shared Function NewCredit(no As String) As Frm_arcredit
        Dim f As New Frm_arcredit
        f.Show()
        f.TxtContractno.Text = no
        f.TxtIDCard.Text = no & "-ID" : f.TxtArtitle.Text = "Ms" : f.TxtArname.Text = "Lessee"
        f.ComboStgroup.SelectedIndex = 0 : f.TxtRefproduct.Text = no & "-SN"
        f.TxtPrice.Value = 12000 : f.TxtLoan.Value = 12000 : f.TxtInterestrate.Value = 12 : f.TxtPayment.Value = 12
        f.ComboTaxtype.SelectedIndex = 2
        f.TxtDays.DateTime = New Date(2024, 1, 1) : f.TxtFirstpayday.DateTime = New Date(2024, 1, 31)
        ' The first pay day's Leave handler runs once both dates are set.
        Run(f, "TxtFirstpayday_Leave")
        With f.GridViewInterest
            ' Tier 1 at 12% from instalment 1 and tier 2 at 24% from instalment 7 take over from
            ' the 12 typed into the rate box, which then shows 24.
            .SetRowCellValue(0, .Columns("Interest"), 12D) : .SetRowCellValue(0, .Columns("Itemstart"), 1)
            .SetRowCellValue(1, .Columns("Interest"), 24D) : .SetRowCellValue(1, .Columns("Itemstart"), 7)
        End With
        Run(f, "BtnCalmoney_Click")
        Run(f, "BtnAddCalitem_Click")
        Return f
    End Function

    Private Sub SaveCredit(no As String)
        Customer(no & "-ID")
        Gadget(no & "-SN")
        Using f As Frm_arcredit = NewCredit(no)
            f.GridViewSecure.SetRowCellValue(0, f.GridViewSecure.Columns("SecuID"), no & "-ID")
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    Private Function OpenCredit(no As String) As Frm_arcredit
        Dim f As New Frm_arcredit
        f.Show()
        ' The key is given to Seek before the search handler runs, as with every look-up in this
        ' class.
        Seek(no)
        Run(f, "BtnSeek_Click")
        Return f
    End Function

#Region "Frm_arhistory"
    ' A customer as a person enters one, with a picture chosen through the file dialog.
    Private Sub SaveCustomer(id As String)
        ' An 8×8 PNG in the temp folder serves as the picture. It is deleted only after the form
        ' has saved and closed.
        Dim pic As String = IO.Path.Combine(IO.Path.GetTempPath(), id & ".png")
        Using b As New Bitmap(8, 8)
            b.Save(pic, Imaging.ImageFormat.Png)
        End Using
        Using f As New Frm_arhistory
            f.Show()
            f.TxtIDCard.Text = id : f.TxtArtitle.Text = "Ms" : f.TxtArname.Text = "Customer " & id
            f.TxtArtel.Text = "081" : f.TxtArsalary.Value = 20000
            ' Pick answers the file dialog the handler opens. The file name box is the combo box
            ' whose text is not a "(*." filter, and the Open button confirms it. Pick must be set
            ' before BtnOpenFile_Click runs.
            Pick = Sub(d)
                       d.Controls.OfType(Of ComboBox)().First(Function(c) Not c.Text.Contains("(*.")).Text = pic
                       d.Controls.OfType(Of Button)().First(Function(c) c.Text = "Open").PerformClick()
                   End Sub
            Run(f, "BtnOpenFile_Click")
            f.ToolStripSave.PerformClick()
        End Using
        IO.File.Delete(pic)
    End Sub

    Private Function OpenCustomer(id As String) As Frm_arhistory
        Dim f As New Frm_arhistory
        f.Show()
        Seek(id)
        Run(f, "BtnSeek_Click")
        Return f
    End Function

    <Fact>
    Public Sub CustomerSaveKeepsThePicture()
        SaveCustomer("K7-H1")
        Assert.Equal("Customer K7-H1", Sql("SELECT Arname FROM Arhistory WHERE IDCard='K7-H1'"))
        Assert.Equal(20000D, CDec(Sql("SELECT Arsalary FROM Arhistory WHERE IDCard='K7-H1'")))
        Assert.True(CLng(Sql("SELECT LENGTH(Arpicture) FROM Arhistory WHERE IDCard='K7-H1'")) > 0)
    End Sub

    <Fact>
    Public Sub CustomerOpensWithPictureAndContracts()
        SaveCustomer("K7-H2")
        Gadget("K7-H2C-SN")
        Using c As Frm_arcard = NewCard("K7-H2C")
            ' NewCard fills the card for "K7-H2C-ID". The customer is then changed to K7-H2, so
            ' the contract shows in that customer's history.
            c.TxtIDCard.Text = "K7-H2"
            c.ToolStripSave.PerformClick()
        End Using
        Using f As Frm_arhistory = OpenCustomer("K7-H2")
            Assert.Equal("Customer K7-H2", f.TxtArname.Text)
            Assert.NotNull(f.Picture.Image)
            Assert.NotEqual("A", ChkMode(f.Text))
            Assert.Equal(1, f.GridView.RowCount)
            Assert.Equal("K7-H2C", f.GridView.GetRowCellValue(0, "Contractno"))
            ' A double-click on the contract opens it in its own screen.
            f.GridView.FocusedRowHandle = 0
            Run(f, "GridViewCard_DoubleClick")
            ' The double-click opens one Frm_arcard as a child of the main window, holding the
            ' contract's 12 instalments.
            Using a As Frm_arcard = Main().MdiChildren.OfType(Of Frm_arcard)().Single()
                Assert.Equal("K7-H2C", a.TxtContractno.Text)
                Assert.Equal(12, a.GridViewCard.RowCount)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CustomerEditRewritesIt()
        SaveCustomer("K7-H3")
        Using f As Frm_arhistory = OpenCustomer("K7-H3")
            f.TxtArtel.Text = "089"
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("089", Sql("SELECT Artel FROM Arhistory WHERE IDCard='K7-H3'"))
        ' The edit never touches the picture, and the picture is still stored after the rewrite.
        Assert.True(CLng(Sql("SELECT LENGTH(Arpicture) FROM Arhistory WHERE IDCard='K7-H3'")) > 0)
    End Sub

    <Fact>
    Public Sub CustomerDeleteRemovesIt()
        SaveCustomer("K7-H4")
        Using f As Frm_arhistory = OpenCustomer("K7-H4")
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arhistory WHERE IDCard='K7-H4'")))
    End Sub

    <Fact>
    Public Sub CustomerPrintsTheListAndTheCard()
        ' The credit contract belongs to the customer K7-H5-ID.
        SaveCredit("K7-H5")
        Using f As Frm_arhistory = OpenCustomer("K7-H5-ID")
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_arhistory.mrt", StiReport.LastReport.ReportFile)
            Assert.True(StiReport.LastReport.DataSources.Tables("Arhistory").Rows.Count > 0)
            ' The second tab prints the customer's card report instead of the list. The contract
            ' it carries is the credit one, with Cardtype "2", and both prints are logged under
            ' the customer id, hence the count of 2.
            f.TabControl.SelectedIndex = 1
            f.ToolStripPrint.PerformClick()
        End Using
        Dim r As StiReport = StiReport.LastReport
        Assert.EndsWith("Rep_arhistorycard.mrt", r.ReportFile)
        Dim row As DataRow = r.DataSources.Tables("Arcardhead").Rows.Cast(Of DataRow)().Single()
        Assert.Equal("2", row("Cardtype"))
        Assert.Equal("K7-H5", row("Contractno"))
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM Programlog WHERE Refdoc='K7-H5-ID' AND Eventdata='P'")))
    End Sub

    <Fact>
    Public Sub CustomerCardTypeLookUp()
        Sql("INSERT INTO Cardtype (Cardtype, Carddes) VALUES ('K7-T', 'Passport')")
        Using f As New Frm_arhistory
            f.Show()
            Seek("K7-T") : Run(f, "BtnSeekCardtype_Click")
            Assert.Equal("K7-T", f.TxtCardtype.Text)
            Assert.Equal("Passport", f.TxtCarddes.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CustomerAgeCountsOnlyBirthdaysPassed()
        Using f As New Frm_arhistory
            f.Show()
            ' The birthday falls tomorrow, thirty years back. The thirtieth birthday has not come
            ' yet, so the age is 29.
            f.TxtArbirthday.DateTime = Now.Date.AddDays(1).AddYears(-30)
            Run(f, "TxtArbirthday_Leave")
            Assert.Equal(29D, f.TxtArage.Value)
        End Using
    End Sub
#End Region

#Region "Frm_arcard"
    <Fact>
    Public Sub CardMoneyAndScheduleFollowTheRates()
        Using f As Frm_arcard = NewCard("K7-S")
            ' 1% of 12,000 a month for 12 months: 1,000 principal + 120 interest an instalment.
            Assert.Equal(1440D, f.TxtInteresting.Value)
            ' 12,000 + 1,440 = 13,440 in all, and 13,440 / 12 = 1,120 an instalment.
            Assert.Equal(13440D, f.TxtTotalall.Value)
            Assert.Equal(1120D, f.TxtPayround.Value)
            Assert.Equal(12, f.GridViewCard.RowCount)
            ' Monthly due dates keep to the month's end; the last instalment clears every balance.
            Assert.Equal(New Date(2024, 2, 29), CDate(f.GridViewCard.GetRowCellValue(1, "Dateline")))
            ' After the first instalment, 12,000 − 1,000 = 11,000 of principal and 13,440 − 1,120
            ' = 12,320 in all remain.
            Assert.Equal(11000D, CDec(f.GridViewCard.GetRowCellValue(0, "Loan_remain")))
            Assert.Equal(12320D, CDec(f.GridViewCard.GetRowCellValue(0, "All_remain")))
            Assert.Equal(0D, CDec(f.GridViewCard.GetRowCellValue(11, "All_remain")))
            ' VAT added on top of the interest (type 1, base 1) adds 7% of 1,440; type "N" rounds
            ' the instalment to whole baht.
            f.ComboTaxtype.SelectedIndex = 0 : f.ComboTaxcalctype.SelectedIndex = 0 : f.TxtTaxrate.Value = 7
            Run(f, "BtnCalmoney_Click")
            ' 7% of 1,440 is 100.8. Then 13,440 + 100.8 = 13,540.8, and 13,540.8 / 12 = 1,128.4.
            Assert.Equal(100.8D, f.TxtVat.Value)
            Assert.Equal(13540.8D, f.TxtTotalall.Value)
            Assert.Equal(1128.4D, f.TxtPayround.Value)
            f.ComboArtype.SelectedIndex = 1
            Run(f, "BtnCalmoney_Click")
            ' The second contract type drops the 0.4, giving 1,128.
            Assert.Equal(1128D, f.TxtPayround.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CardSaveWritesContractScheduleGuarantorAndStock()
        SaveCard("K7-C1")
        Assert.Equal("K7-C1-ID", Sql("SELECT Artaxid FROM Arcardhead WHERE Contractno='K7-C1'"))
        Assert.Equal(12L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='K7-C1'")))
        ' 13,440 splits evenly into 12, so the last instalment is the same 1,120.
        Assert.Equal(1120D, CDec(Sql("SELECT Paymoney FROM Arcarddetail WHERE Contractno='K7-C1' AND Item=12")))
        Assert.Equal("Name K7-C1-ID", Sql("SELECT Secuname FROM Arcardsecure WHERE Contractno='K7-C1'"))
        ' The save takes the item into use and links it to the contract.
        Assert.Equal("Y", Sql("SELECT Electronic_stock FROM Electronic WHERE Electronic_SN='K7-C1-SN'"))
        Assert.Equal("K7-C1", Sql("SELECT Refproduct FROM Electronic WHERE Electronic_SN='K7-C1-SN'"))
    End Sub

    <Fact>
    Public Sub CardOfACustomerWithoutTaxIdSavesAndEdits()
        ' This customer has NULL tax id and branch, and it is the "K7-N-ID" that NewCard types.
        ' The save and the edit both go through, and Dispose fails the test on any error box.
        Sql("INSERT INTO Arhistory (IDCard, Arname, Artaxid, Arbranchcode) VALUES ('K7-N-ID', 'No Tax', NULL, NULL)")
        Gadget("K7-N-SN")
        Using f As Frm_arcard = NewCard("K7-N")
            f.ToolStripSave.PerformClick()
        End Using
        Using f As Frm_arcard = OpenCard("K7-N")
            f.TxtComments.Text = "edited"
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("edited", Sql("SELECT Comments FROM Arcardhead WHERE Contractno='K7-N'"))
    End Sub

    <Fact>
    Public Sub CardOpensThroughItsLookUp()
        SaveCard("K7-C2")
        Using f As New Frm_arcard
            f.Show()
            Seek("K7-C2")
            Run(f, "BtnSeek_Click")
            Assert.Equal("K7-C2", f.TxtContractno.Text)
            Assert.Equal("Buyer", f.TxtArname.Text)
            Assert.Equal(12000D, f.TxtLoan.Value)
            Assert.Equal("2 = เดือน", f.ComboPaymenttype.Text)
            Assert.Equal(12, f.GridViewCard.RowCount)
            Assert.Equal("K7-C2-ID", f.GridViewSecure.GetRowCellValue(0, "SecuID"))
            Assert.NotEqual("A", ChkMode(f.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CardEditMovesTheStockItem()
        SaveCard("K7-C3")
        Gadget("K7-C3-SN2")
        Using f As Frm_arcard = OpenCard("K7-C3")
            f.TxtComments.Text = "edited"
            ' Switching the item frees the old one and links the new one. The schedule is
            ' rewritten at 12 lines rather than added to.
            f.TxtRefproduct.Text = "K7-C3-SN2"
            f.ToolStripSave.PerformClick()
            ' After the save the form is back in add mode.
            Assert.Equal("A", ChkMode(f.Text))
        End Using
        Assert.Equal("edited", Sql("SELECT Comments FROM Arcardhead WHERE Contractno='K7-C3'"))
        Assert.Equal(12L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='K7-C3'")))
        Assert.Equal("N", Sql("SELECT Electronic_stock FROM Electronic WHERE Electronic_SN='K7-C3-SN'"))
        Assert.Equal("K7-C3", Sql("SELECT Refproduct FROM Electronic WHERE Electronic_SN='K7-C3-SN2'"))
    End Sub

    <Fact>
    Public Sub CardDeleteRemovesItAndFreesTheItem()
        SaveCard("K7-C4")
        Using f As Frm_arcard = OpenCard("K7-C4")
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcardhead WHERE Contractno='K7-C4'")))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcarddetail WHERE Contractno='K7-C4'")))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcardsecure WHERE Contractno='K7-C4'")))
        ' The delete removes the head, the schedule and the guarantors, and puts the item back out
        ' of stock.
        Assert.Equal("N", Sql("SELECT Electronic_stock FROM Electronic WHERE Electronic_SN='K7-C4-SN'"))
    End Sub

    <Fact>
    Public Sub CardPrintHandsTheContractToTheReport()
        SaveCard("K7-C5")
        Using f As Frm_arcard = OpenCard("K7-C5")
            f.ToolStripPrint.PerformClick()
        End Using
        Dim r As StiReport = StiReport.LastReport
        Assert.EndsWith("Rep_arcard.mrt", r.ReportFile)
        Assert.Equal(12, r.DataSources.Tables("Arcarddetail").Rows.Count)
        Assert.Equal("K7-C5", r.DataSources.Tables("Arcardhead").Rows(0)("Contractno"))
        ' The print leaves exactly one print entry in the log.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Programlog WHERE Refdoc='K7-C5' AND Eventdata='P'")))
    End Sub

    <Fact>
    Public Sub CardLookUpsFillTheFields()
        Customer("K7-L-ID")
        Sql("INSERT INTO Personcode (Personcode, Personname) VALUES ('K7-P', 'Collector')")
        Sql("INSERT INTO Zonecode (Zonecode, Zonedes) VALUES ('K7-Z', 'North')")
        Sql("INSERT INTO Electronic (Electronic_SN, Electronic_price) VALUES ('K7-L-SN', 9500)")
        Using f As New Frm_arcard
            f.Show()
            Seek("K7-L-ID") : Run(f, "BtnIDCard_Click")
            Assert.Equal("Name K7-L-ID", f.TxtArname.Text)
            Seek("K7-P") : Run(f, "BtnPerson_Click")
            Assert.Equal("Collector", f.TxtPersonname.Text)
            ' BtnArsector_Click also searches persons, and the name lands in TxtSaledes.
            Seek("K7-P") : Run(f, "BtnArsector_Click")
            Assert.Equal("Collector", f.TxtSaledes.Text)
            Seek("K7-Z") : Run(f, "BtnArbusiness_Click")
            Assert.Equal("North", f.TxtZonedes.Text)
            ' The item search copies Electronic_price into the price box.
            Seek("K7-L-SN") : Run(f, "BtnSeekRefdoc_Click")
            Assert.Equal(9500D, f.TxtPrice.Value)
            ' The guarantor grid's button fills the name of the focused row.
            Seek("K7-L-ID") : Run(f, "RepositoryItemButtonEdit2_ButtonClick")
            Assert.Equal("Name K7-L-ID", f.GridViewSecure.GetFocusedRowCellValue("Secuname"))
        End Using
    End Sub

    <Fact>
    Public Sub CardAutoNumberIsTakenOnlyWhenAsked()
        Dim n As Integer = CInt(Sql("SELECT Arcarddocrun FROM Docno"))
        ' NewCard("") leaves the number empty, so a number exists only after BtnAutorun_Click:
        ' "AR" plus RunDigit(n + 1).
        Using f As Frm_arcard = NewCard("")
            Run(f, "BtnAutorun_Click")
            Dim no As String = "AR" & RunDigit(n + 1)
            Assert.Equal(no, f.TxtContractno.Text)
            f.ToolStripSave.PerformClick()
            Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Arcardhead WHERE Contractno=@p0", no)))
            ' Saving advances Arcarddocrun by exactly one.
            Assert.Equal(n + 1, CInt(Sql("SELECT Arcarddocrun FROM Docno")))
            ' The next contract's number, typed by hand, is kept and the run is left alone.
            Fill(f, "K7-A2")
            ' The save cleared the form, so Fill types the second contract with a hand-typed
            ' number. The run stays at n + 1.
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Arcardhead WHERE Contractno='K7-A2'")))
        Assert.Equal(n + 1, CInt(Sql("SELECT Arcarddocrun FROM Docno")))
    End Sub

    <Fact>
    Public Sub CardPayInstalmentsOpensTheCalculatorOnTheCard()
        SaveCard("K7-C6")
        ' A bill paid on a credit contract left its link behind.
        myFormParameterStrC = "Frm_arcredit"
        Using f As Frm_arcard = OpenCard("K7-C6")
            ' The second card status is closed, so pay is refused with a message and nothing is
            ' handed on through myFormParameterStrA.
            f.ComboCardstatus.SelectedIndex = 1
            f.ToolStripPaymoney.PerformClick()
            Assert.StartsWith("เลขสัญญานี้ได้ปิดบัญชี", Msgs.Last())
            Assert.Equal("", myFormParameterStrA)
            ' With the open status the pay click hands over through the main window's timer.
            ' Setting DataStatus to "C" and running TimerShow_Tick directly opens the calculator
            ' as a child window.
            f.ComboCardstatus.SelectedIndex = 0
            f.ToolStripPaymoney.PerformClick()
        End Using
        Assert.True(Main().TimerShow.Enabled)
        Main().DataStatus.Text = "C"
        Run(Main(), "TimerShow_Tick")
        Using c As Frm_arcardcalulate = Main().MdiChildren.OfType(Of Frm_arcardcalulate)().Single()
            ' Card mode; its Load (run here, as Frm_main is not on screen) finds the card.
            Assert.Equal("", c.TxtFrmlink.Text)
            Run(c, "Frm_arcardcalulate_Load")
            ' The empty TxtFrmlink, despite the stale "Frm_arcredit", puts the calculator in card
            ' mode. Its Load then finds the card and starts at instalment 1.
            Assert.Equal("K7-C6", c.TxtContractno.Text)
            Assert.Equal("Buyer", c.TxtArname.Text)
            Assert.Equal(1D, c.TxtBeginpay.Value)
        End Using
        ' Two messages arrive in all, the first being the closed-account refusal.
        Assert.Equal(2, Msgs.Count)
    End Sub
#End Region

#Region "Frm_arcredit"
    ' The highest-rate box takes the highest tier, whatever the tiers' order.
    <Fact>
    Public Sub CreditRateBoxTakesTheHighestTier()
        Using f As New Frm_arcredit
            f.Show()
            With f.GridViewInterest
                .SetRowCellValue(0, .Columns("Interest"), 3D)
                .SetRowCellValue(1, .Columns("Interest"), 1D)
                .SetRowCellValue(2, .Columns("Interest"), 2D)
            End With
            ' The tiers are 3, 1, 2, and the largest, 3, wins even though it is not the last.
            Assert.Equal(3D, f.TxtInterestrate.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CreditScheduleChargesDailyInterestAtEachTier()
        Using f As Frm_arcredit = NewCredit("K7-R")
            ' The rate box takes the highest tier, and the instalment is the annuity at that rate.
            Assert.Equal(24D, f.TxtInterestrate.Value)
            ' 24% a year is 2% a month: 12,000 × 0.02 / (1 − 1.02^−12) ≈ 1,134.72.
            Assert.Equal(1134.72D, f.TxtMonthpayment.Value)
            Assert.Equal(12, f.GridViewCard.RowCount)
            Dim g = f.GridViewCard
            ' January: 12% of 12,000 for 31 of 365 days; the rest of the instalment is principal.
            Assert.Equal(New Date(2024, 1, 31), CDate(g.GetRowCellValue(0, "Dateline")))
            Assert.Equal(122.3D, CDec(g.GetRowCellValue(0, "Interrespay")))
            ' 1,134.72 − 122.30 = 1,012.42 of principal, so 12,000 − 1,012.42 = 10,987.58 remains.
            Assert.Equal(10987.58D, CDec(g.GetRowCellValue(0, "Loanremain")))
            Assert.Equal(New Date(2024, 2, 29), CDate(g.GetRowCellValue(1, "Dateline")))
            ' February's interest is 10,987.58 × 12% × 29/365 = 104.76.
            Assert.Equal(104.76D, CDec(g.GetRowCellValue(1, "Interrespay")))
            ' Row 5 is instalment 6, the last at 12%. Row 6 is instalment 7, where the 24% tier
            ' starts.
            Assert.Equal(12D, CDec(g.GetRowCellValue(5, "Interestitem")))
            Assert.Equal(24D, CDec(g.GetRowCellValue(6, "Interestitem")))
            ' The last instalment clears the balance, and the totals are the column sums.
            Assert.Equal(0D, CDec(g.GetRowCellValue(11, "Loanremain")))
            Dim paid As Decimal = 0, interest As Decimal = 0
            For i As Integer = 0 To 11
                paid += CDec(g.GetRowCellValue(i, "Loanpay"))
                interest += CDec(g.GetRowCellValue(i, "Interrespay"))
            Next
            Assert.Equal(12000D, paid)
            Assert.Equal(interest, f.TxtInteresting.Value)
            Assert.Equal(12000D + interest, f.TxtTotalall.Value)
        End Using
    End Sub

    <Fact>
    Public Sub CreditLastInstalmentKeepsThePayDayAndTaxesItsPrincipal()
        Using f As Frm_arcredit = NewCredit("K7-R7")
            ' VAT type 0 with calculation type 1, then the schedule is rebuilt.
            f.ComboTaxtype.SelectedIndex = 0 : f.ComboTaxcalctype.SelectedIndex = 1 : f.TxtTaxrate.Value = 7
            Run(f, "BtnAddCalitem_Click")
            Dim g = f.GridViewCard
            ' The last due date stays on the 31st of the final month.
            Assert.Equal(New Date(2024, 12, 31), CDate(g.GetRowCellValue(11, "Dateline")))
            ' The last line's Taxpay is 7% of its principal, rounded to 2 places with halves going
            ' away from zero.
            Assert.Equal(Math.Round(CDec(g.GetRowCellValue(11, "Loanpay")) * 7D / 100D, 2, MidpointRounding.AwayFromZero), CDec(g.GetRowCellValue(11, "Taxpay")))
        End Using
    End Sub

    <Fact>
    Public Sub CreditSaveWritesContractScheduleTiersGuarantorAndStock()
        SaveCredit("K7-R1")
        Assert.Equal("K7-R1-ID", Sql("SELECT Artaxid FROM Arcredithead WHERE Contractno='K7-R1'"))
        Assert.Equal(12L, CLng(Sql("SELECT COUNT(*) FROM Arcreditdetail WHERE Contractno='K7-R1'")))
        ' The second tier keeps its start at instalment 7.
        Assert.Equal(7L, CLng(Sql("SELECT Itemstart FROM Arcreditinterest WHERE Contractno='K7-R1' AND Items=2")))
        Assert.Equal("Name K7-R1-ID", Sql("SELECT Secuname FROM Arcreditsecure WHERE Contractno='K7-R1'"))
        ' The item is tagged "2", matching the credit contract's card type.
        Assert.Equal("2", Sql("SELECT Arcardtype FROM Electronic WHERE Electronic_SN='K7-R1-SN'"))
    End Sub

    <Fact>
    Public Sub CreditSavesAnApostropheNameAndAnItemOutsideTheStockGroups()
        Using f As Frm_arcredit = NewCredit("K7-R8")
            ' The apostrophe name is stored exactly, with stock group index 4 chosen.
            f.TxtArname.Text = "O'Neil"
            f.ComboStgroup.SelectedIndex = 4
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("O'Neil", Sql("SELECT Arname FROM Arcredithead WHERE Contractno='K7-R8'"))
    End Sub

    <Fact>
    Public Sub CreditOpensThroughItsLookUp()
        SaveCredit("K7-R2")
        Using f As Frm_arcredit = OpenCredit("K7-R2")
            Assert.Equal("Lessee", f.TxtArname.Text)
            Assert.Equal(1134.72D, f.TxtMonthpayment.Value)
            Assert.Equal(12, f.GridViewCard.RowCount)
            ' The tiers reload with the second still starting at 7.
            Assert.Equal(7, CInt(f.GridViewInterest.GetRowCellValue(1, "Itemstart")))
            Assert.NotEqual("A", ChkMode(f.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CreditEditRewritesIt()
        SaveCredit("K7-R3")
        Using f As Frm_arcredit = OpenCredit("K7-R3")
            f.TxtComments.Text = "edited"
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("edited", Sql("SELECT Comments FROM Arcredithead WHERE Contractno='K7-R3'"))
        Assert.Equal(12L, CLng(Sql("SELECT COUNT(*) FROM Arcreditdetail WHERE Contractno='K7-R3'")))
        ' The tiers are rewritten, not doubled, and the item stays in stock ('Y').
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM Arcreditinterest WHERE Contractno='K7-R3'")))
        Assert.Equal("Y", Sql("SELECT Electronic_stock FROM Electronic WHERE Electronic_SN='K7-R3-SN'"))
    End Sub

    <Fact>
    Public Sub CreditDeleteRemovesItAndFreesTheItem()
        SaveCredit("K7-R4")
        Using f As Frm_arcredit = OpenCredit("K7-R4")
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcredithead WHERE Contractno='K7-R4'")))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcreditdetail WHERE Contractno='K7-R4'")))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Arcreditinterest WHERE Contractno='K7-R4'")))
        Assert.Equal("N", Sql("SELECT Electronic_stock FROM Electronic WHERE Electronic_SN='K7-R4-SN'"))
    End Sub

    <Fact>
    Public Sub CreditPrintHandsTheContractToTheReport()
        SaveCredit("K7-R5")
        Using f As Frm_arcredit = OpenCredit("K7-R5")
            f.ToolStripPrint.PerformClick()
        End Using
        Dim r As StiReport = StiReport.LastReport
        Assert.EndsWith("Rep_arcredit.mrt", r.ReportFile)
        Assert.Equal(12, r.DataSources.Tables("Arcreditdetail").Rows.Count)
        Assert.Equal(2, r.DataSources.Tables("Arcreditinterest").Rows.Count)
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM Programlog WHERE Refdoc='K7-R5' AND Eventdata='P'")))
    End Sub

    <Fact>
    Public Sub CreditLookUpsFillTheFields()
        Customer("K7-RL-ID")
        Sql("INSERT INTO Personcode (Personcode, Personname) VALUES ('K7-RP', 'Seller')")
        Sql("INSERT INTO Zonecode (Zonecode, Zonedes) VALUES ('K7-RZ', 'South')")
        Sql("INSERT INTO Assetcode (Assetcode, Assetdes) VALUES ('K7-RA', 'Land title')")
        Sql("INSERT INTO Car (Car_machineno, Totalprice) VALUES ('K7-RL-M', 350000)")
        Using f As New Frm_arcredit
            f.Show()
            Seek("K7-RL-ID") : Run(f, "BtnIDCard_Click")
            Assert.Equal("Name K7-RL-ID", f.TxtArname.Text)
            Seek("K7-RP") : Run(f, "BtnPerson_Click")
            Assert.Equal("Seller", f.TxtPersonname.Text)
            Seek("K7-RZ") : Run(f, "BtnArbusiness_Click")
            Assert.Equal("South", f.TxtZonedes.Text)
            Seek("K7-RA") : Run(f, "BtnSeekAsset_Click")
            Assert.Equal("Land title", f.TxtAssetdes.Text)
            ' Stock group index 1 sends the item search to the Car table, and the price is taken
            ' from Totalprice.
            f.ComboStgroup.SelectedIndex = 1
            Seek("K7-RL-M") : Run(f, "BtnSeekRefdoc_Click")
            Assert.Equal(350000D, f.TxtPrice.Value)
            Seek("K7-RL-ID") : Run(f, "RepositoryItemButtonEdit2_ButtonClick")
            Assert.Equal("Name K7-RL-ID", f.GridViewSecure.GetFocusedRowCellValue("Secuname"))
        End Using
    End Sub

    <Fact>
    Public Sub CreditPayInstalmentsOpensTheCalculatorOnTheCredit()
        ' A 50% discount is set so the check below shows it is not taken when the account is not
        ' being closed.
        Discount(50)
        SaveCredit("K7-R6")
        Using f As Frm_arcredit = OpenCredit("K7-R6")
            f.ToolStripPaymoney.PerformClick()
        End Using
        Main().DataStatus.Text = "C"
        Run(Main(), "TimerShow_Tick")
        Using c As Frm_arcardcalulate = Main().MdiChildren.OfType(Of Frm_arcardcalulate)().Single()
            ' The calculator opens in credit mode.
            Assert.Equal("Frm_arcredit", c.TxtFrmlink.Text)
            Run(c, "Frm_arcardcalulate_Load")
            Assert.Equal("Lessee", c.TxtArname.Text)
            ' Instalments 1 to 3 of the credit: their principal and interest, no pay-off discount.
            c.TxtDaypay.DateTime = New Date(2024, 4, 10)
            c.TxtBeginpay.Value = 1 : c.TxtEndpay.Value = 3
            Run(c, "BtnCalmoney_Click")
            Assert.Equal(3D, c.TxtEndpay.Value)
            ' 3 × 1,134.72 = 3,404.16, with no pay-off discount since the account is not closed.
            Assert.Equal(3404.16D, c.TxtTotalpay.Value)
            Assert.Equal(0D, c.TxtReduceclose.Value)
        End Using
        Discount(0)
        ' The credit link does not linger after the calculator closes.
        Assert.Equal("", myFormParameterStrC)
    End Sub
#End Region

#Region "Frm_arcardcalulate"
    <Fact>
    Public Sub CalculatorAddsFinesForLateInstalmentsAndHandsTheBillOver()
        ' The fine formula is set to type 2 for this test and back to 0 afterwards.
        Sql("UPDATE Fineformula SET Finetype1 = 2")
        SaveCard("K7-P1")
        ' The calculator takes its contract from myFormParameterStrB when it is shown.
        myFormParameterStrB = "K7-P1"
        Using c As New Frm_arcardcalulate
            c.Show()
            c.TxtDaypay.DateTime = New Date(2024, 4, 10)
            c.TxtBeginpay.Value = 1 : c.TxtEndpay.Value = 3
            Run(c, "BtnCalmoney_Click")
            ' Three instalments of 1,120; 2% on each late one, compounding on the fines before it.
            Assert.Equal(3360D, c.TxtTotalpay.Value)
            Assert.Equal(68.55D, Math.Round(c.TxtTotaladjust.Value, 2))
            Assert.Equal(0D, c.TxtReduceclose.Value)
            ' The amount to pay is the instalments plus the fines.
            Assert.Equal(Math.Round(3360D + c.TxtTotaladjust.Value, 2), Math.Round(c.TxtRealpay.Value, 2))
            c.ToolStripPrint.PerformClick()
        End Using
        Sql("UPDATE Fineformula SET Finetype1 = 0")
        ' The print hands over to Frm_bill with the contract and the instalment range 1 to 3.
        Assert.Equal("Frm_bill", myFormParameterStrA)
        Assert.Equal("K7-P1", myFormParameterStrB)
        Assert.Equal("", myFormParameterStrC)
        Assert.Equal(1D, myFormParameterDecA)
        Assert.Equal(3D, myFormParameterDecB)
        ' The main window's timer is switched off again;
        ' CardPayInstalmentsOpensTheCalculatorOnTheCard shows a hand-over leaving it on.
        Main().TimerShow.Enabled = False
    End Sub

    <Fact>
    Public Sub CalculatorClosingTheAccountTakesThePayOffDiscount()
        Discount(50)
        SaveCard("K7-P2")
        myFormParameterStrB = "K7-P2"
        Using c As New Frm_arcardcalulate
            c.Show()
            c.TxtDaypay.DateTime = New Date(2024, 1, 31)
            c.TxtBeginpay.Value = 1
            c.CheckBoxClose.Checked = True
            ' Ticking close at instalment 1 extends the range to instalment 12.
            Run(c, "CheckBoxClose_Click")
            ' All twelve instalments, less half the interest still owed after the first (1,320).
            Assert.Equal(12D, c.TxtEndpay.Value)
            Assert.Equal(13440D, c.TxtTotalpay.Value)
            ' 11 instalments remain at 120 of interest each, which is 1,320. Half of that is 660,
            ' so 13,440 − 660 = 12,780 is paid.
            Assert.Equal(660D, c.TxtReduceclose.Value)
            Assert.Equal(12780D, c.TxtRealpay.Value)
        End Using
        Discount(0)
    End Sub
#End Region

End Class
