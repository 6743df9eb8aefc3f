Imports Stimulsoft.Report

' Registration books and deposits: Frm_vehiclereg, Frm_open, Frm_recv, Frm_deposit and their look-ups,
' driven through the forms' own handlers against the test database. Keys start with "B9" so the rows of
' one test never meet another's.
Public Class BooksTests
    Inherits FormDriver

    ''' <summary>
    ''' xUnit builds a new BooksTests for each test, so this runs before every test. It points the
    ''' data layer at the test database first, then resets the shared session globals the forms
    ''' read. A value one test changed, such as myClearText, which SaveOpen and SaveRecv switch to
    ''' "N", therefore never carries into the next test.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        myUserCode = "" : mySeekauto = "Y" : myClearText = "Y" : myLanguage = "TH" : myFormParameterStrA = ""
        myRunDoc = "Y" : myCompanyBranchcode = ""
        ' Frm_deposit writes its language file at its first load; one left by an older build of the
        ' form would list the wrong grid.
        IO.File.Delete(Application.StartupPath & "\Language\Frm_deposit.ns")
        ' The seed runs again for every test. INSERT IGNORE lets the later runs skip rows whose
        ' keys already exist instead of failing, so the look-up rows stay the same from test to
        ' test.
        Sql("INSERT IGNORE INTO Car_part (Car_code, Car_part) VALUES ('B9-CP', 'รถกระบะ')")
        Sql("INSERT IGNORE INTO Car_brand (Car_brandcode, Car_brand) VALUES ('B9-CB', 'อีซูซุ')")
        ' Two places are needed. B9-L1 is where SaveBook files a book and where SaveRecv puts it
        ' back, and B9-L2 is where SaveOpen sends it. A book's Locationcode therefore shows which
        ' kind of document moved it last.
        Sql("INSERT IGNORE INTO Locationcode (Locationcode, Locationdes) VALUES ('B9-L1', 'ตู้เซฟ'), ('B9-L2', 'ธนาคาร')")
        Sql("INSERT IGNORE INTO Reasoncode (Reasoncode, Reasondes) VALUES ('B9-R', 'ส่งโอน')")
        Sql("INSERT IGNORE INTO Personcode (Personcode, Personname) VALUES ('B9-P', 'พนักงานเดินเอกสาร')")
        ' This one customer is the book owner and occupant, the opener in OpenChangeDeletePrint
        ' and the holder of every seeded contract. Its first address line is what SaveDeposit
        ' expects the deposit form to show after the contract search.
        Sql("INSERT IGNORE INTO Arhistory (IDCard, Artitle, Arname, Arbirthday, Araddr1, Araddr2, Artel) VALUES ('B9-ID', 'นาง', 'ผู้เช่า', '1980-01-02', 'ที่อยู่ 1', 'ที่อยู่ 2', '0811')")
        ' These contracts have a Payround of 1000. B9-K1 answers the first card type of the
        ' vehicle form's contract search, and B9-D1 and B9-D2 answer the first card type of the
        ' deposit form.
        For Each k In {"B9-K1", "B9-D1", "B9-D2"}
            Sql("INSERT IGNORE INTO Arcardhead (Contractno, Days, IDCard, Artitle, Arname, Artype, Taxtype, Payround) VALUES (@p0, '2024-03-01', 'B9-ID', 'นาง', 'ผู้เช่า', '1', '1', 1000)", k)
        Next
        ' These contracts have a Monthpayment of 500. B9-K2 answers the second card type of the
        ' vehicle search, and B9-D3 and B9-D4 answer the second card type of the deposit form.
        ' With 700 deposited and 100 used, B9-D3 keeps 600, which covers the 500.
        For Each k In {"B9-K2", "B9-D3", "B9-D4"}
            Sql("INSERT IGNORE INTO Arcredithead (Contractno, Days, IDCard, Artitle, Arname, Artype, Taxtype, Monthpayment) VALUES (@p0, '2024-03-02', 'B9-ID', 'นาง', 'ผู้เช่า', '1', '1', 500)", k)
        Next
        ' The third contract table is reached by the third card type in VehicleregLookUpsAndPrint.
        Sql("INSERT IGNORE INTO Loancardhead (Contractno, Days, IDCard, Artitle, Arname) VALUES ('B9-K3', '2024-03-03', 'B9-ID', 'นาง', 'ผู้เช่า')")
    End Sub

#Region "Frm_vehiclereg"
    ' A registration book as a person enters it, with its look-ups.
    Private Sub SaveBook(no As String)
        ' Each code box is followed by its Leave handler. The part, brand, place and owner names
        ' that VehicleregSave finds stored are the descriptions of these codes, filled in by those
        ' handlers. A code set without its Leave would leave those names unfilled.
        Using f As New Frm_vehiclereg
            f.Show()
            f.TxtVehicle_machineno.Text = no : f.TxtVehicle_regno.Text = "กข " & no : f.TxtVehicle_model.Text = "D-Max"
            f.TxtVehicle_code.Text = "B9-CP" : Run(f, "TxtVehicle_code_Leave")
            f.TxtVehicle_brandcode.Text = "B9-CB" : Run(f, "TxtVehicle_brandcode_Leave")
            f.TxtLocationcode.Text = "B9-L1" : Run(f, "TxtVehicle_locationcode_Leave")
            f.TxtVehicle_ownercode.Text = "B9-ID" : Run(f, "TxtVehicle_ownercode_Leave")
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub VehicleregSave()
        ' A new book is stored as in stock ("I"), carries the descriptions of the seeded codes,
        ' and leaves one add entry ("A") in the log.
        SaveBook("B9-V1")
        Assert.Equal("รถกระบะ", Sql("SELECT Vehicle_part FROM Vehiclereg WHERE Vehicle_machineno='B9-V1'"))
        Assert.Equal("อีซูซุ", Sql("SELECT Vehicle_brand FROM Vehiclereg WHERE Vehicle_machineno='B9-V1'"))
        Assert.Equal("ตู้เซฟ", Sql("SELECT Locationdes FROM Vehiclereg WHERE Vehicle_machineno='B9-V1'"))
        Assert.Equal("ผู้เช่า", Sql("SELECT Vehicle_ownername FROM Vehiclereg WHERE Vehicle_machineno='B9-V1'"))
        Assert.Equal("I", Sql("SELECT Status FROM Vehiclereg WHERE Vehicle_machineno='B9-V1'"))
        Assert.Equal(1L, Logged("Frm_vehiclereg", "B9-V1", "A"))
    End Sub

    <Fact>
    Public Sub VehicleregOpenChangeDelete()
        SaveBook("B9-V2")
        Using f As New Frm_vehiclereg
            f.Show()
            ' The look-up opens the saved book and turns the form to edit mode, with the model as
            ' SaveBook typed it.
            LookUp(f, "BtnSeekvehicle_Click", "B9-V2")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("D-Max", f.TxtVehicle_model.Text)
            f.TxtVehicle_model.Text = "MU-X"
            ' BtnCopyOwn_Click copies the owner into the occupant, so the occupant saved next is
            ' the owner's name.
            Run(f, "BtnCopyOwn_Click")
            f.ToolStripSave.PerformClick()
            Assert.Equal("MU-X", Sql("SELECT Vehicle_model FROM Vehiclereg WHERE Vehicle_machineno='B9-V2'"))
            Assert.Equal("ผู้เช่า", Sql("SELECT Vehicle_occupant FROM Vehiclereg WHERE Vehicle_machineno='B9-V2'"))
            ' With myClearText at "Y" the save empties the form. The book is loaded again by its
            ' number so that the delete button has a record to remove.
            f.TxtVehicle_machineno.Text = "B9-V2" : Run(f, "TxtVehicle_machineno_Leave")
            f.ToolStripDel.PerformClick()
        End Using
        ' The delete removes the row, and the change and the delete each leave exactly one log
        ' entry.
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Vehiclereg WHERE Vehicle_machineno='B9-V2'")))
        Assert.Equal(1L, Logged("Frm_vehiclereg", "B9-V2", "E"))
        Assert.Equal(1L, Logged("Frm_vehiclereg", "B9-V2", "D"))
    End Sub

    ' A book with NULL texts opens whole; one with a NULL date stops loading and stays in Add.
    <Fact>
    Public Sub VehicleregWithNullColumnsOpens()
        SaveBook("B9-V5")
        Sql("UPDATE Vehiclereg SET Comments=NULL, Vehicle_addr2=NULL WHERE Vehicle_machineno='B9-V5'")
        ' Messages raised by SaveBook are dropped, so the checks below count only those of the two
        ' loads.
        Msgs.Clear()
        Using f As New Frm_vehiclereg
            f.Show()
            ' Text typed before the load shows that a NULL comment overwrites the box with ""
            ' rather than leaving the old text.
            f.TxtComments.Text = "ก่อนหน้า"
            f.TxtVehicle_machineno.Text = "B9-V5" : Run(f, "TxtVehicle_machineno_Leave")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("", f.TxtComments.Text)
            Assert.Empty(Msgs)
            ' Clearing sends the form back to add mode before the second load. A NULL due date
            ' then stops that load with one message, and the form stays in "A".
            f.ToolStripClear.PerformClick()
            Sql("UPDATE Vehiclereg SET Dateline=NULL WHERE Vehicle_machineno='B9-V5'")
            f.TxtVehicle_machineno.Text = "B9-V5" : Run(f, "TxtVehicle_machineno_Leave")
            Assert.Equal("A", ChkMode(f.Text))
            Assert.Single(Msgs)
        End Using
    End Sub

    <Fact>
    Public Sub VehicleregLookUpsAndPrint()
        ' The book is withdrawn once and received once, so its history holds two lines. The
        ' report's Vehicleregdetail table counts those lines below.
        SaveBook("B9-V3")
        SaveOpen("B9-VO3", "B9-V3")
        SaveRecv("B9-VR3", "B9-VO3")
        Using f As New Frm_vehiclereg
            f.Show()
            f.TxtVehicle_machineno.Text = "B9-V3" : Run(f, "TxtVehicle_machineno_Leave")
            LookUp(f, "BtnSeekVehicle_code_Click", "B9-CP")
            LookUp(f, "BtnSeekVehicle_brandcode_Click", "B9-CB")
            LookUp(f, "BtnSeekVehicle_locationcode_Click", "B9-L2")
            Assert.Equal("ธนาคาร", f.TxtLocationdes.Text)
            LookUp(f, "BtnVehicle_ownercode_Click", "B9-ID")
            LookUp(f, "BtnVehicle_occupantcode_Click", "B9-ID")
            Assert.Equal("ผู้เช่า", f.TxtVehicle_occupant.Text)
            ' The card-type combo chooses the contract table the search reads: index 0 finds
            ' B9-K1, index 1 finds B9-K2 and index 2 finds B9-K3. For k = "2" the index is 1 and
            ' the reference becomes B9-K2.
            For Each k In {"1", "2", "3"}
                f.ComboArcardtype.SelectedIndex = CInt(k) - 1
                LookUp(f, "BtnSeekArcard_Click", "B9-K" & k)
                Assert.Equal("B9-K" & k, f.TxtRefproduct.Text)
            Next
            ' The print hands one book row and its two history lines to Rep_vehiclereg.mrt.
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_vehiclereg.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(1, StiReport.LastReport.DataSources.Tables("Vehiclereg").Rows.Count)
            Assert.Equal(2, StiReport.LastReport.DataSources.Tables("Vehicleregdetail").Rows.Count)
        End Using
        ' No message raised anywhere in the test may contain the form's failure wording.
        Assert.Empty(Msgs.Where(Function(m) m.Contains("ไม่สามารถ")))
    End Sub
#End Region

#Region "Frm_open and Frm_recv"
    Private Shared Function Book(no As String, field As String) As Object
        Return Sql("SELECT " & field & " FROM Vehiclereg WHERE Vehicle_machineno=@p0", no)
    End Function

    ' A withdrawal of one book as a person makes it: reason, opener, the book from the search and its
    ' new place, a fee; doc "" takes the next number.
    Private Function SaveOpen(doc As String, ParamArray nos() As String) As String
        ' Each book takes grid row i. The focused row is moved first so that both look-ups land in
        ' that row. A fee of 300 then goes into its Amount, so the total is 300 per book, for
        ' example 600 for two.
        Using f As New Frm_open
            f.Show()
            If doc = "" Then Run(f, "BtnRundoc_Click") Else f.TxtDocno.Text = doc
            LookUp(f, "BtnSeekReasoncode_Click", "B9-R")
            Assert.Equal("ส่งโอน", f.TxtReasondes.Text)
            LookUp(f, "BtnSeekOpencode_Click", "B9-P")
            For i As Integer = 0 To nos.Length - 1
                f.GridView.FocusedRowHandle = i
                LookUp(f, "RpVehicle_machineno_ButtonClick", nos(i))
                LookUp(f, "RpLocationcode_ButtonClick", "B9-L2")
                f.GridView.SetRowCellValue(i, f.GridView.Columns("Amount"), 300D)
            Next
            Assert.Equal(300D * nos.Length, f.TxtTotalall.Value)
            ' The save normally clears the form. With myClearText at "N" the number stays in
            ' TxtDocno and can be returned, including a number taken from the run. The flag goes
            ' back to "Y" straight after, for the test's later saves.
            myClearText = "N"
            f.ToolStripSave.PerformClick()
            myClearText = "Y"
            Return f.TxtDocno.Text
        End Using
    End Function

    ' A receipt of the books of a withdrawal, found through the withdrawal search.
    Private Function SaveRecv(doc As String, openDoc As String, Optional keep As Integer = 9) As String
        ' keep limits how many of the withdrawal's rows are received. Rows are removed at handle
        ' keep until the count is down to keep. With keep = 1 and two books, row 1 goes and only
        ' the first book is received; the default of 9 keeps any withdrawal made here whole.
        Using f As New Frm_recv
            f.Show()
            If doc = "" Then Run(f, "BtnRundoc_Click") Else f.TxtDocno.Text = doc
            LookUp(f, "BtnSeekReasoncode_Click", "B9-R")
            LookUp(f, "BtnSeekRecv_Click", "B9-P")
            Assert.Equal("พนักงานเดินเอกสาร", f.TxtRecvname.Text)
            LookUp(f, "BtnSeekRefdoc_Click", openDoc, "RadioButton2")
            Assert.Equal(openDoc, f.TxtRefdoc.Text)
            Do While f.GridView.RowCount > keep
                f.GridView.FocusedRowHandle = keep : Run(f, "BtnRemoveItem_Click")
            Loop
            ' Every remaining row is sent to B9-L1, so a received book is back at the place
            ' SaveBook gave it.
            For i As Integer = 0 To f.GridView.RowCount - 1
                f.GridView.FocusedRowHandle = i
                LookUp(f, "RpLocation_ButtonClick", "B9-L1")
            Next
            myClearText = "N"
            f.ToolStripSave.PerformClick()
            myClearText = "Y"
            Return f.TxtDocno.Text
        End Using
    End Function

    <Fact>
    Public Sub OpenSave()
        SaveBook("B9-O1")
        ' The run is read before the save. The number taken is "OP" plus RunDigit of the next
        ' value, and the counter in Docno rises by exactly one.
        Dim run As Integer = CInt(Sql("SELECT Opendocrun FROM Docno"))
        Dim doc As String = SaveOpen("", "B9-O1")
        Assert.Equal("OP" & RunDigit(run + 1), doc)
        Assert.Equal(run + 1, CInt(Sql("SELECT Opendocrun FROM Docno")))
        Assert.Equal("พนักงานเดินเอกสาร", Sql("SELECT Openname FROM Openhead WHERE Docno=@p0", doc))
        Assert.Equal(300D, CDec(Sql("SELECT Totalall FROM Openhead WHERE Docno=@p0", doc)))
        Assert.Equal("ธนาคาร", Sql("SELECT Locationdes FROM Opendetail WHERE Docno=@p0", doc))
        ' The withdrawal marks the book out ("O"), records itself in Refoutdoc, and moves the book
        ' to the place picked in the grid.
        Assert.Equal("O", Book("B9-O1", "Status"))
        Assert.Equal(doc, Book("B9-O1", "Refoutdoc"))
        Assert.Equal("B9-L2", Book("B9-O1", "Locationcode"))
        Assert.Equal(1L, Logged("Frm_open", doc, "A"))
    End Sub

    <Fact>
    Public Sub OpenChangeDeletePrint()
        SaveBook("B9-O2")
        SaveOpen("B9-OD2", "B9-O2")
        Using f As New Frm_open
            f.Show()
            LookUp(f, "BtnSeek_Click", "B9-OD2", "RadioButton2")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("B9-O2", f.GridView.GetRowCellValue(0, "Vehicle_machineno"))
            ' With the second opener type, the search finds B9-ID, which exists only as a
            ' customer. The stored opener name becomes that customer's name rather than the staff
            ' name SaveOpen used.
            f.ComboOpentype.SelectedIndex = 1
            LookUp(f, "BtnSeekOpencode_Click", "B9-ID")
            f.TxtComments.Text = "ส่งธนาคาร"
            f.ToolStripSave.PerformClick()
            Assert.Equal("ส่งธนาคาร", Sql("SELECT Comments FROM Openhead WHERE Docno='B9-OD2'"))
            Assert.Equal("ผู้เช่า", Sql("SELECT Openname FROM Openhead WHERE Docno='B9-OD2'"))
            Assert.Equal("O", Book("B9-O2", "Status"))
            ' The save cleared the form, so the withdrawal is reloaded by its number before the
            ' print and the delete.
            f.TxtDocno.Text = "B9-OD2" : Run(f, "TxtDocno_Leave")
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_open.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(1, StiReport.LastReport.DataSources.Tables(0).Rows.Count)
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Opendetail WHERE Docno='B9-OD2'")))
        ' Deleting the book's only withdrawal puts it back in stock and empties its Refoutdoc.
        Assert.Equal("I", Book("B9-O2", "Status"))
        Assert.Equal("", Book("B9-O2", "Refoutdoc"))
        Assert.Equal(1L, Logged("Frm_open", "B9-OD2", "E"))
        Assert.Equal(1L, Logged("Frm_open", "B9-OD2", "D"))
    End Sub

    ' A book that is out moved on by a second withdrawal (its engine number typed in the grid): deleting
    ' that withdrawal leaves the book out under the first one.
    <Fact>
    Public Sub OpenDeleteOfLaterWithdrawalKeepsBookOut()
        SaveBook("B9-O3")
        SaveOpen("B9-OD3", "B9-O3")
        Using f As New Frm_open
            f.Show()
            f.TxtDocno.Text = "B9-OD4"
            LookUp(f, "BtnSeekReasoncode_Click", "B9-R")
            LookUp(f, "BtnSeekOpencode_Click", "B9-P")
            f.GridView.FocusedRowHandle = 0
            ' The engine number goes straight into the cell rather than through the row's look-up,
            ' and the book is already out under B9-OD3.
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Vehicle_machineno"), "B9-O3")
            LookUp(f, "RpLocationcode_ButtonClick", "B9-L1")
            f.ToolStripSave.PerformClick()
            ' The later withdrawal takes over Refoutdoc. After that withdrawal is deleted, the
            ' book falls back to B9-OD3 and stays out.
            Assert.Equal("B9-OD4", Book("B9-O3", "Refoutdoc"))
            f.TxtDocno.Text = "B9-OD4" : Run(f, "TxtDocno_Leave")
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal("O", Book("B9-O3", "Status"))
        Assert.Equal("B9-OD3", Book("B9-O3", "Refoutdoc"))
    End Sub

    <Fact>
    Public Sub RecvSave()
        SaveBook("B9-R1")
        SaveOpen("B9-RO1", "B9-R1")
        Dim run As Integer = CInt(Sql("SELECT Recvdocrun FROM Docno"))
        ' The receipt number is "RC" plus RunDigit of the next Recvdocrun, taken because doc is
        ' "".
        Dim doc As String = SaveRecv("", "B9-RO1")
        Assert.Equal("RC" & RunDigit(run + 1), doc)
        Assert.Equal("B9-RO1", Sql("SELECT Refdoc FROM Recvhead WHERE Docno=@p0", doc))
        ' SaveRecv types no amounts, so the receipt's total of 300 is the fee on the withdrawal's
        ' one line.
        Assert.Equal(300D, CDec(Sql("SELECT Totalall FROM Recvhead WHERE Docno=@p0", doc)))
        ' The receipt puts the book back in stock, records itself in Refindoc, and returns the
        ' book to B9-L1.
        Assert.Equal("I", Book("B9-R1", "Status"))
        Assert.Equal(doc, Book("B9-R1", "Refindoc"))
        Assert.Equal("B9-L1", Book("B9-R1", "Locationcode"))
        Assert.Equal(1L, Logged("Frm_recv", doc, "A"))
    End Sub

    <Fact>
    Public Sub RecvChangeDeletePrint()
        SaveBook("B9-R2")
        SaveOpen("B9-RO2", "B9-R2")
        SaveRecv("B9-RD2", "B9-RO2")
        Using f As New Frm_recv
            f.Show()
            LookUp(f, "BtnSeek_Click", "B9-RD2", "RadioButton2")
            Assert.Equal("E", ChkMode(f.Text))
            f.TxtComments.Text = "รับคืน"
            f.ToolStripSave.PerformClick()
            Assert.Equal("รับคืน", Sql("SELECT Comments FROM Recvhead WHERE Docno='B9-RD2'"))
            Assert.Equal("B9-RO2", Sql("SELECT Refdoc FROM Recvhead WHERE Docno='B9-RD2'"))
            Assert.Equal("I", Book("B9-R2", "Status"))
            ' The save cleared the form, so the receipt is reloaded before the print and the
            ' delete.
            f.TxtDocno.Text = "B9-RD2" : Run(f, "TxtDocno_Leave")
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_recv.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(1, StiReport.LastReport.DataSources.Tables(0).Rows.Count)
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Recvhead WHERE Docno='B9-RD2'")))
        ' Deleting the receipt returns the book to the state the withdrawal gave it: out, with no
        ' Refindoc, at B9-L2.
        Assert.Equal("O", Book("B9-R2", "Status"))
        Assert.Equal("", Book("B9-R2", "Refindoc"))
        Assert.Equal("B9-L2", Book("B9-R2", "Locationcode"))
        Assert.Equal(1L, Logged("Frm_recv", "B9-RD2", "E"))
        Assert.Equal(1L, Logged("Frm_recv", "B9-RD2", "D"))
    End Sub

    ' A book already back in stock typed into a later receipt: deleting that receipt leaves the book in
    ' under its own receipt.
    <Fact>
    Public Sub RecvDeleteOfLaterReceiptKeepsBookIn()
        SaveBook("B9-R5") : SaveBook("B9-R6")
        SaveOpen("B9-RO5", "B9-R5")
        SaveRecv("B9-RR5", "B9-RO5")
        SaveOpen("B9-RO6", "B9-R6")
        Using f As New Frm_recv
            f.Show()
            f.TxtDocno.Text = "B9-RR6"
            LookUp(f, "BtnSeekReasoncode_Click", "B9-R")
            LookUp(f, "BtnSeekRecv_Click", "B9-P")
            LookUp(f, "BtnSeekRefdoc_Click", "B9-RO6", "RadioButton2")
            ' A second row is added after the one row that B9-RO6 brings in. B9-R5, already
            ' received under B9-RR5, is typed into it.
            Run(f, "BtnAddItem_Click")
            f.GridView.SetRowCellValue(1, f.GridView.Columns("Vehicle_machineno"), "B9-R5")
            f.ToolStripSave.PerformClick()
            Assert.Equal("B9-RR6", Book("B9-R5", "Refindoc"))
            f.TxtDocno.Text = "B9-RR6" : Run(f, "TxtDocno_Leave")
            f.ToolStripDel.PerformClick()
        End Using
        ' After the delete, B9-R5 is in stock again under B9-RR5. It is neither sent back out nor
        ' left with an empty Refindoc.
        Assert.Equal("I", Book("B9-R5", "Status"))
        Assert.Equal("B9-RR5", Book("B9-R5", "Refindoc"))
    End Sub

    ' Leaving the withdrawal number of a receipt that is open for change keeps it: the receipt that
    ' already holds that withdrawal is the one on screen.
    <Fact>
    Public Sub RecvChangeKeepsItsOwnRefdoc()
        SaveBook("B9-R3")
        SaveOpen("B9-RO3", "B9-R3")
        SaveRecv("B9-RD3", "B9-RO3")
        Using f As New Frm_recv
            f.Show()
            f.TxtDocno.Text = "B9-RD3" : Run(f, "TxtDocno_Leave")
            ' Leaving the reference box on a loaded receipt runs the check for a receipt that
            ' already holds B9-RO3. That receipt is B9-RD3 itself, so the reference is kept.
            Run(f, "TxtRefdoc_Leave")
            Assert.Equal("B9-RO3", f.TxtRefdoc.Text)
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("B9-RO3", Sql("SELECT Refdoc FROM Recvhead WHERE Docno='B9-RD3'"))
        ' Saving the receipt unchanged leaves the book at the B9-L1 the first save gave it.
        Assert.Equal("B9-L1", Book("B9-R3", "Locationcode"))
    End Sub

    ' A withdrawal that a receipt already holds is refused to a second receipt.
    <Fact>
    Public Sub RecvRefusesWithdrawalAlreadyReceived()
        SaveBook("B9-R4")
        SaveOpen("B9-RO4", "B9-R4")
        SaveRecv("B9-RD4", "B9-RO4")
        Using f As New Frm_recv
            f.Show()
            ' In a new form the same check finds B9-RD4. It empties the box and names that receipt
            ' in its message.
            f.TxtRefdoc.Text = "B9-RO4" : Run(f, "TxtRefdoc_Leave")
            Assert.Equal("", f.TxtRefdoc.Text)
            Assert.Contains(Msgs, Function(m) m.Contains("B9-RD4"))
        End Using
    End Sub

    ' A book dropped from an older receipt takes the state of its latest document: received again.
    <Fact>
    Public Sub RecvDropFromOlderReceiptKeepsBookIn()
        ' B9-SA1 sends both books out and B9-SA2 receives both. B9-SA3 then sends B9-S1 out again
        ' and B9-SA4 receives it. B9-S1 is row 0 of B9-SA2, the receipt edited below.
        SaveBook("B9-S1") : SaveBook("B9-S2")
        SaveOpen("B9-SA1", "B9-S1", "B9-S2")
        SaveRecv("B9-SA2", "B9-SA1")
        SaveOpen("B9-SA3", "B9-S1")
        SaveRecv("B9-SA4", "B9-SA3")
        Using f As New Frm_recv
            f.Show()
            f.TxtDocno.Text = "B9-SA2" : Run(f, "TxtDocno_Leave")
            f.GridView.FocusedRowHandle = 0 : Run(f, "BtnRemoveItem_Click")
            f.ToolStripSave.PerformClick()
        End Using
        ' Only B9-S2 remains on B9-SA2. B9-S1 stays in stock under its later receipt B9-SA4
        ' instead of going back out under B9-SA3.
        Assert.Equal("B9-S2", Sql("SELECT Vehicle_machineno FROM Recvdetail WHERE Docno='B9-SA2'"))
        Assert.Equal("I", Book("B9-S1", "Status"))
        Assert.Equal("B9-SA4", Book("B9-S1", "Refindoc"))
    End Sub

    ' A book dropped from an older withdrawal takes the state of its latest document: out again.
    <Fact>
    Public Sub OpenDropFromOlderWithdrawalKeepsBookOut()
        SaveBook("B9-S3") : SaveBook("B9-S4")
        ' B9-SB2 receives only row 0, B9-S3 (keep = 1), so B9-S4 stays out under B9-SB1. B9-SB3
        ' then sends B9-S3 out again, and row 0 of B9-SB1, removed below, is B9-S3.
        SaveOpen("B9-SB1", "B9-S3", "B9-S4")
        SaveRecv("B9-SB2", "B9-SB1", 1)
        SaveOpen("B9-SB3", "B9-S3")
        Using f As New Frm_open
            f.Show()
            f.TxtDocno.Text = "B9-SB1" : Run(f, "TxtDocno_Leave")
            f.GridView.FocusedRowHandle = 0 : Run(f, "BtnRemoveItem_Click")
            f.ToolStripSave.PerformClick()
        End Using
        ' B9-S4, still on B9-SB1, is untouched. B9-S3 keeps B9-SB3 as its withdrawal.
        Assert.Equal("O", Book("B9-S4", "Status"))
        Assert.Equal("O", Book("B9-S3", "Status"))
        Assert.Equal("B9-SB3", Book("B9-S3", "Refoutdoc"))
    End Sub
#End Region

#Region "Frm_deposit"
    ' A deposit as a person enters it: the contract from the search of its card type, one deposit of
    ' which some is already used, one reference.
    Private Sub SaveDeposit(k As String, type As Integer, deposit As Decimal)
        Using f As New Frm_deposit
            f.Show()
            ' No message may come up while the form loads; the constructor deleted the language
            ' file, so this load writes it afresh.
            Assert.Empty(Msgs)
            ' The card-type index picks the contract table the search reads, and it becomes the
            ' stored Cardtype. Index 0 is saved as "1" (B9-D1) and index 1 as "2" (B9-D4).
            f.ComboCardtype.SelectedIndex = type
            LookUp(f, "BtnSeek_Click", k)
            Assert.Equal("ที่อยู่ 1", f.TxtAraddr1.Text)
            f.GridViewDetail.FocusedRowHandle = 0
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Part"), "เงินมัดจำ")
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Deposit"), deposit)
            ' 100 of the deposit is marked as used, so the remainder is the deposit less 100: 800
            ' gives 700, 700 gives 600 and 200 gives 100.
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Cutdeposit"), 100D)
            Assert.Equal(deposit - 100D, f.TxtTotalremain.Value)
            f.GridViewRef.SetRowCellValue(0, f.GridViewRef.Columns("RefNo"), "BR-" & k)
            f.GridViewRef.SetRowCellValue(0, f.GridViewRef.Columns("Itemcut"), 1D)
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub DepositSave()
        SaveDeposit("B9-D1", 0, 800D)
        Assert.Equal("1", Sql("SELECT Cardtype FROM Deposithead WHERE Contractno='B9-D1'"))
        ' Payround is the hire-purchase contract's 1000, and the detail line keeps 800 − 100 =
        ' 700.
        Assert.Equal(1000D, CDec(Sql("SELECT Payround FROM Deposithead WHERE Contractno='B9-D1'")))
        Assert.Equal(700D, CDec(Sql("SELECT Depositremain FROM Depositdetail WHERE Contractno='B9-D1'")))
        Assert.Equal("BR-B9-D1", Sql("SELECT RefNo FROM Depositref WHERE Contractno='B9-D1'"))
        Assert.Equal(1L, Logged("Frm_deposit", "B9-D1", "A"))
        ' One message comes up over the whole test. Here 700 is below the 1000 instalment, unlike
        ' B9-D3 in DepositHandsOverToBill.
        Assert.Single(Msgs)
    End Sub

    <Fact>
    Public Sub DepositOpenChangeDeletePrint()
        SaveDeposit("B9-D2", 0, 800D)
        Using f As New Frm_deposit
            f.Show()
            f.TxtContractno.Text = "B9-D2" : Run(f, "TxtContractno_Leave")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal(700D, f.TxtTotalremain.Value)
            ' A new line with 200 deposited and nothing used adds to the remainder: 700 + 200 =
            ' 900. The same 900 is the sum stored over the two lines.
            Run(f, "BtnAddDetail_Click")
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Deposit"), 200D)
            Assert.Equal(900D, f.TxtTotalremain.Value)
            f.ToolStripSave.PerformClick()
            Assert.Equal(900D, CDec(Sql("SELECT SUM(Depositremain) FROM Depositdetail WHERE Contractno='B9-D2'")))
            f.TxtContractno.Text = "B9-D2" : Run(f, "TxtContractno_Leave")
            ' With ChkSelect cleared before printing, the report's detail table carries both
            ' lines.
            f.ChkSelect.Checked = False
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_deposit.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(2, StiReport.LastReport.DataSources.Tables("Depositdetail").Rows.Count)
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM Depositdetail WHERE Contractno='B9-D2'")))
        Assert.Equal(1L, Logged("Frm_deposit", "B9-D2", "E"))
        Assert.Equal(1L, Logged("Frm_deposit", "B9-D2", "D"))
    End Sub

    ' Deposits that cover a payment lead, on Yes, to the bill of the contract, paid from the deposit.
    <Fact>
    Public Sub DepositHandsOverToBill()
        SaveDeposit("B9-D3", 1, 700D)
        ' With 600 left against the credit contract's 500 instalment, the save opens one Frm_bill
        ' as a child of the main window. That bill is filled with the contract and its card-type
        ' index, and myFormParameterStrD is left empty.
        Dim bill As Frm_bill = Main().MdiChildren.OfType(Of Frm_bill)().Single()
        Assert.Equal("B9-D3", bill.TxtContractno.Text)
        Assert.Equal(1, bill.ComboCardtype.SelectedIndex)
        Assert.Equal("", myFormParameterStrD)
        bill.Close()
    End Sub

    ' A credit card's deposit opened by its number and saved again stays a credit card's deposit.
    <Fact>
    Public Sub DepositChangeKeepsCardtype()
        SaveDeposit("B9-D4", 1, 200D)
        Using f As New Frm_deposit
            f.Show()
            ' The deposit is opened by contract number alone, without the card-type combo the
            ' search used, yet the stored Cardtype stays "2".
            f.TxtContractno.Text = "B9-D4" : Run(f, "TxtContractno_Leave")
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("2", Sql("SELECT Cardtype FROM Deposithead WHERE Contractno='B9-D4'"))
    End Sub
#End Region

End Class
