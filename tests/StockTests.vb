Imports System.Reflection
Imports Stimulsoft.Report

' Stock: Frm_car, Frm_other, Frm_property, Frm_assetcode and their look-ups, driven through the
' forms' own handlers against the test database. Keys start with "S1" so the rows of one test never
' meet another's.
Public Class StockTests
    Inherits FormDriver

    ' A picture file as a person picks it (the grids show the picked file).
    Private Shared ReadOnly Pic As String = IO.Path.Combine(IO.Path.GetTempPath(), "S1-pic.png")

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this constructor runs before each one.
    ''' Everything in it must therefore be repeatable against a database that already holds its
    ''' rows.
    ''' </summary>
    Public Sub New()
        TestDb.Use()
        ' The globals are set again on every construction because every test class shares them.
        ' UtilityTests, for one, sets myUserCode to "U18" inside a test.
        myUserCode = "" : mySeekauto = "Y" : myClearText = "Y" : myLanguage = "TH" : myFormParameterStrA = ""
        ' INSERT IGNORE skips a row whose key is already there, so second and later runs leave
        ' these look-up rows as the first run made them. The look-up tests below search for
        ' exactly these codes.
        Sql("INSERT IGNORE INTO Accessorycode (Accscode, Accsdes, Accscount) VALUES ('S1-A', 'กันชน', 'ชิ้น')")
        Sql("INSERT IGNORE INTO Car_part (Car_code, Car_part) VALUES ('S1-CP', 'รถเก๋ง')")
        Sql("INSERT IGNORE INTO Car_brand (Car_brandcode, Car_brand) VALUES ('S1-CB', 'ฮอนด้า')")
        Sql("INSERT IGNORE INTO Locationcode (Locationcode, Locationdes) VALUES ('S1-L', 'โกดัง')")
        ' The same IDCard S1-ID backs the person look-up on Frm_car and the owner look-up on
        ' Frm_property, which reads back Araddr2 'ที่อยู่ 2'.
        Sql("INSERT IGNORE INTO Arhistory (IDCard, Artitle, Arname, Araddr1, Araddr2, Artel) VALUES ('S1-ID', 'นาย', 'เจ้าของ', 'ที่อยู่ 1', 'ที่อยู่ 2', '0800')")
        ' Contract S1-K in Arcardhead answers contract type index 0, and S1-LK in Loancardhead
        ' answers the loan type at index 2. Both point to S1-ID.
        Sql("INSERT IGNORE INTO Arcardhead (Contractno, IDCard, Arname) VALUES ('S1-K', 'S1-ID', 'เจ้าของ')")
        Sql("INSERT IGNORE INTO Loancardhead (Contractno, IDCard, Arname) VALUES ('S1-LK', 'S1-ID', 'เจ้าของ')")
        Sql("INSERT IGNORE INTO Other_part (Other_code, Other_part) VALUES ('S1-OP', 'ทองคำ')")
        Sql("INSERT IGNORE INTO Other_brand (Other_brandcode, Other_brand) VALUES ('S1-OB', 'ตราช้าง')")
        Sql("INSERT IGNORE INTO Property_part (Property_code, Property_part) VALUES ('S1-PP', 'ที่ดินเปล่า')")
        Sql("INSERT IGNORE INTO Landzone (Landzone, Landdes) VALUES ('S1-Z', 'เขตเมือง')")
        ' The picture file is made once in the temp folder and reused by every test. A 4 x 4 PNG
        ' gives the picture rows an existing file to point at.
        If Not IO.File.Exists(Pic) Then
            Using b As New Bitmap(4, 4)
                b.Save(Pic, Drawing.Imaging.ImageFormat.Png)
            End Using
        End If
    End Sub

#Region "Frm_car"
    ' A car as a person enters it: details, costs, one picture, one accessory (2 x 150) and the owner.
    Private Function NewCar(no As String) As Frm_car
        ' Show raises the form's Load event, so the fields are filled after whatever it sets up,
        ' in the order a person would meet them.
        Dim f As New Frm_car
        f.Show()
        f.TxtCar_machineno.Text = no : f.TxtCar_model.Text = "City" : f.TxtCar_regno.Text = "กข 1234"
        ' Assigning Value in code raises no Leave event, so the cost handler is run by hand. The
        ' costs add to 40000 + 500 = 40500, the total cost checked in
        ' CarAccessoryAmountAndGridKeys.
        f.TxtCar_cost.Value = 40000 : f.TxtOther_cost.Value = 500 : Run(f, "TxtCar_cost_Leave")
        ' The total price is followed by its own Leave handler, giving the profit 50000 - 40000 -
        ' 500 = 9500 that the save test reads back.
        f.TxtTotalprice.Value = 50000 : Run(f, "TxtTotalprice_Leave")
        ' Row 0 of each grid takes the single picture and the single accessory.
        f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturedes"), "หน้ารถ")
        f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturepath"), Pic)
        f.GridViewCaraccs.SetRowCellValue(0, f.GridViewCaraccs.Columns("Accscode"), "S1-A")
        ' Quantity 2 at price 150 gives the amount 300 that the save test reads from Caraccs.
        f.GridViewCaraccs.SetRowCellValue(0, f.GridViewCaraccs.Columns("Accsquan"), 2D)
        f.GridViewCaraccs.SetRowCellValue(0, f.GridViewCaraccs.Columns("Accsprice"), 150D)
        f.TxtOwnname.Text = "เจ้าของเดิม"
        ' The form is returned shown and unsaved. The caller owns it and must dispose it, as every
        ' caller here does with Using.
        Return f
    End Function

    ''' <summary>
    ''' Using closes and disposes the form right after the click, so the checks that follow see only
    ''' what the save wrote to the database.
    ''' </summary>
    Private Sub SaveCar(no As String)
        Using f As Frm_car = NewCar(no)
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub CarSaveWritesCarPictureAccessoryAndOwner()
        SaveCar("S1-C1")
        ' 9500 is the total price less both costs: 50000 - 40000 - 500.
        Assert.Equal(9500D, CDec(Sql("SELECT Profit FROM Car WHERE Car_machineno='S1-C1'")))
        Assert.Equal(Pic, Sql("SELECT Picturepath FROM Carpicture WHERE Car_machineno='S1-C1' AND Item=1"))
        Assert.Equal(300D, CDec(Sql("SELECT Accsamount FROM Caraccs WHERE Car_machineno='S1-C1' AND Accscode='S1-A'")))
        ' NewCar never sets Accsdes. 'กันชน' comes from the Accessorycode row S1-A made in the
        ' constructor.
        Assert.Equal("กันชน", Sql("SELECT Accsdes FROM Caraccs WHERE Car_machineno='S1-C1'"))
        Assert.Equal("เจ้าของเดิม", Sql("SELECT Ownname FROM CarOwn WHERE Car_machineno='S1-C1'"))
        ' Exactly one log row with event "A" is expected for the key, so a save that logs twice
        ' fails here.
        Assert.Equal(1L, Logged("Frm_car", "S1-C1", "A"))
    End Sub

    <Fact>
    Public Sub CarOpenAndChange()
        SaveCar("S1-C2")
        Using f As New Frm_car
            f.Show()
            ' Typing the key and running its Leave handler is how an existing car is opened; the
            ' form then shows edit mode "E".
            f.TxtCar_machineno.Text = "S1-C2"
            Run(f, "TxtCar_machineno_Leave")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("City", f.TxtCar_model.Text)
            Assert.Equal("เจ้าของเดิม", f.TxtOwnname.Text)
            ' One accessory row is back on screen, matching the one that was saved.
            Assert.Equal(1, f.GridViewCaraccs.RowCount)
            f.TxtCar_model.Text = "Jazz" : f.TxtGivename.Text = "ผู้รับ"
            f.ToolStripSave.PerformClick()
            ' After an edited save, the form is back in add mode "A".
            Assert.Equal("A", ChkMode(f.Text))
        End Using
        Assert.Equal("Jazz", Sql("SELECT Car_model FROM Car WHERE Car_machineno='S1-C2'"))
        Assert.Equal("ผู้รับ", Sql("SELECT Givename FROM CarOwn WHERE Car_machineno='S1-C2'"))
        ' There is still one accessory row after the edit, so saving an edit does not add a second
        ' copy of the car's accessories.
        Assert.Equal(1L, Count("Caraccs", "Car_machineno", "S1-C2"))
        Assert.Equal(1L, Logged("Frm_car", "S1-C2", "E"))
    End Sub

    <Fact>
    Public Sub CarDelete()
        SaveCar("S1-C3")
        Using f As New Frm_car
            f.Show()
            ' The key is typed but its Leave handler is not run, so the delete works from the
            ' typed key alone.
            f.TxtCar_machineno.Text = "S1-C3"
            f.ToolStripDel.PerformClick()
        End Using
        ' All four tables keyed by the machine number must have lost the car's rows.
        For Each t In {"Car", "Carpicture", "Caraccs", "CarOwn"}
            Assert.Equal(0L, Count(t, "Car_machineno", "S1-C3"))
        Next
        Assert.Equal(1L, Logged("Frm_car", "S1-C3", "D"))
    End Sub

    <Fact>
    Public Sub CarPrint()
        SaveCar("S1-C4")
        Using f As New Frm_car
            f.Show()
            f.TxtCar_machineno.Text = "S1-C4"
            f.ToolStripPrint.PerformClick()
        End Using
        ' The report file and its data tables are read after the click from StiReport.LastReport.
        ' One row each in Caraccs and CarOwn matches the one accessory and one owner saved.
        Assert.EndsWith("Rep_car.mrt", StiReport.LastReport.ReportFile)
        Assert.Equal(1, StiReport.LastReport.DataSources.Tables("Caraccs").Rows.Count)
        Assert.Equal(1, StiReport.LastReport.DataSources.Tables("CarOwn").Rows.Count)
        Assert.Equal(1L, Logged("Frm_car", "S1-C4", "P"))
    End Sub

    <Fact>
    Public Sub CarLookUps()
        Using f As New Frm_car
            f.Show()
            ' Each look-up is given the code to pick. The check is the description field that the
            ' pick fills in.
            LookUp(f, "BtnSeekCar_code_Click", "S1-CP")
            Assert.Equal("รถเก๋ง", f.TxtCar_part.Text)
            LookUp(f, "BtnSeekCar_brandcode_Click", "S1-CB")
            Assert.Equal("ฮอนด้า", f.TxtCar_brand.Text)
            LookUp(f, "BtnSeekCar_locationcode_Click", "S1-L")
            Assert.Equal("โกดัง", f.TxtCar_locationdes.Text)
            LookUp(f, "BtnSeekPersonocc_Click", "S1-ID")
            Assert.Equal("เจ้าของ", f.TxtPersonoccname.Text)
            ' Index 0 of ComboArcardtype reads contract S1-K from Arcardhead. Index 2, used in
            ' LoanContractsAreLookedUpAsLoans, reads Loancardhead instead.
            f.ComboArcardtype.SelectedIndex = 0
            LookUp(f, "BtnSeekArcard_Click", "S1-K")
            Assert.Equal("S1-K", f.TxtRefproduct.Text)
            ' The accessory pick also sets the quantity to 1, which is checked next.
            LookUp(f, "RepositoryItemAccscode_ButtonClick", "S1-A")
            Assert.Equal("กันชน", f.GridViewCaraccs.GetRowCellValue(0, "Accsdes"))
            Assert.Equal(1D, CDec(f.GridViewCaraccs.GetRowCellValue(0, "Accsquan")))
        End Using
        ' BtnSeekCar_Click needs a saved car to list, so S1-C5 is saved after the first form is
        ' closed.
        SaveCar("S1-C5")
        Using f As New Frm_car
            f.Show()
            LookUp(f, "BtnSeekCar_Click", "S1-C5")
            Assert.Equal("City", f.TxtCar_model.Text)
        End Using
    End Sub

    ' In Thai culture (as the program runs) a car's registration date comes back as it was saved.
    <Fact>
    Public Sub CarRegistrationDateComesBackInThaiCulture()
        ' The thread culture is kept here and put back in Finally, so later tests on the same
        ' thread do not run in th-TH, even when an assert fails.
        Dim mCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' th-TH uses the Thai Buddhist calendar by default, in which 2026 is year 2569. A date
        ' turned into text under one calendar and read back under the other would move by 543
        ' years.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("th-TH")
        Try
            Using f As Frm_car = NewCar("S1-C7")
                ' The date is set after NewCar and before the save. The reopened form must show
                ' the same Gregorian date.
                f.TxtCar_regis.DateTime = New Date(2026, 12, 15)
                f.ToolStripSave.PerformClick()
            End Using
            Using f As New Frm_car
                f.Show()
                f.TxtCar_machineno.Text = "S1-C7"
                Run(f, "TxtCar_machineno_Leave")
                Assert.Equal(New Date(2026, 12, 15), f.TxtCar_regis.DateTime)
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = mCulture
        End Try
    End Sub

    ' An accessory row's amount is quantity times price whichever of the two is typed last; a key
    ' pressed in the accessory grid acts once (F12 turns the mode over once).
    <Fact>
    Public Sub CarAccessoryAmountAndGridKeys()
        Using f As Frm_car = NewCar("S1-C6")
            ' 300 is the 2 x 150 entered by NewCar.
            Assert.Equal(300D, CDec(f.GridViewCaraccs.GetRowCellValue(0, "Accsamount")))
            ' Changing only the quantity recomputes the amount: 3 x 150 = 450.
            f.GridViewCaraccs.SetRowCellValue(0, f.GridViewCaraccs.Columns("Accsquan"), 3D)
            Assert.Equal(450D, CDec(f.GridViewCaraccs.GetRowCellValue(0, "Accsamount")))
            ' Total cost stays at 40500, the car cost 40000 plus the other cost 500, so the
            ' accessory amount of 450 is not part of it.
            Assert.Equal(40500D, f.TxtTotalcost.Value)
            ' The key is sent to the first DataGridView inside GridControlCaraccs by invoking its
            ' protected OnKeyDown through reflection, as a single press would reach it.
            Dim grid As Control = f.GridControlCaraccs.Controls.OfType(Of DataGridView)().First()
            grid.GetType().GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New KeyEventArgs(Keys.F12)})
            ' A key handled twice would turn the mode over twice and leave it where it started, so
            ' "E" here shows a single turn.
            Assert.Equal("E", ChkMode(f.Text))
        End Using
    End Sub

    ' Picking an accessory code again on a row of 2 x 150 makes it 1 x 150.
    <Fact>
    Public Sub CarAccessoryCodePickedAgainRecalculatesAmount()
        Using f As Frm_car = NewCar("S1-C8")
            ' On the 2 x 150 row from NewCar, the pick resets the quantity to 1 and the amount
            ' follows: 1 x 150 = 150.
            LookUp(f, "RepositoryItemAccscode_ButtonClick", "S1-A")
            Assert.Equal(1D, CDec(f.GridViewCaraccs.GetRowCellValue(0, "Accsquan")))
            Assert.Equal(150D, CDec(f.GridViewCaraccs.GetRowCellValue(0, "Accsamount")))
        End Using
    End Sub

    ' An accessory whose amount cell is left empty does not stop the edit; the amount is stored as 0.
    <Fact>
    Public Sub CarEditWithAnEmptyAccessoryAmount()
        SaveCar("S1-C9")
        Using f As New Frm_car
            f.Show()
            f.TxtCar_machineno.Text = "S1-C9"
            Run(f, "TxtCar_machineno_Leave")
            ' DBNull is what an emptied cell holds. The save must still write the model change and
            ' store the amount as 0.
            f.GridViewCaraccs.SetRowCellValue(0, f.GridViewCaraccs.Columns("Accsamount"), DBNull.Value)
            f.TxtCar_model.Text = "Jazz"
            f.ToolStripSave.PerformClick()
        End Using
        Assert.Equal("Jazz", Sql("SELECT Car_model FROM Car WHERE Car_machineno='S1-C9'"))
        Assert.Equal(0D, CDec(Sql("SELECT Accsamount FROM Caraccs WHERE Car_machineno='S1-C9'")))
    End Sub

    ' A car without an owner row shows empty owner fields, not the car shown before.
    <Fact>
    Public Sub CarWithoutOwnerRowShowsNoOwner()
        SaveCar("S1-C10")
        SaveCar("S1-C11")
        ' The owner row of S1-C11 is removed directly in the database, so the car exists without
        ' one.
        Sql("DELETE FROM CarOwn WHERE Car_machineno='S1-C11'")
        ' Msgs is cleared here, so anything collected during the two saves does not count against
        ' the empty check below.
        Msgs.Clear()
        Using f As New Frm_car
            f.Show()
            ' S1-C10 is opened first so that its owner name is on screen. Opening S1-C11 must then
            ' clear that name rather than leave it.
            f.TxtCar_machineno.Text = "S1-C10"
            Run(f, "TxtCar_machineno_Leave")
            f.TxtCar_machineno.Text = "S1-C11"
            Run(f, "TxtCar_machineno_Leave")
            Assert.Equal("", f.TxtOwnname.Text)
            Assert.Empty(Msgs)
        End Using
    End Sub

    ' Quotes in the machine number, a text, a picture description and the owner's name are saved
    ' as typed.
    <Fact>
    Public Sub CarSavesTextsWithQuotes()
        ' Each apostrophe would end a single-quoted SQL literal. The checks below pass only if the
        ' key, model, picture description and owner name all come back unchanged.
        Using f As Frm_car = NewCar("S1-C'5")
            f.TxtCar_model.Text = "O'Brien" : f.TxtOwnname.Text = "O'Neil"
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturedes"), "รถ'หน้า")
            f.ToolStripSave.PerformClick()
        End Using
        ' The read-back passes the key as @p0, so the test's own query needs no quoting of it.
        Assert.Equal("O'Brien", Sql("SELECT Car_model FROM Car WHERE Car_machineno=@p0", "S1-C'5"))
        Assert.Equal("รถ'หน้า", Sql("SELECT Picturedes FROM Carpicture WHERE Car_machineno=@p0", "S1-C'5"))
        Assert.Equal("O'Neil", Sql("SELECT Ownname FROM CarOwn WHERE Car_machineno=@p0", "S1-C'5"))
    End Sub
#End Region

#Region "Frm_other"
    ''' <summary>
    ''' Price 1500 and cost 1200 give the profit 300 checked below. As on Frm_car, the Leave handler
    ''' is run by hand because setting Value raises no event.
    ''' </summary>
    Private Sub SaveOther(id As String)
        Using f As New Frm_other
            f.Show()
            f.TxtOtherID.Text = id : f.TxtOtherdes1.Text = "สร้อยคอ"
            f.TxtOther_cost.Value = 1200 : f.TxtOther_price.Value = 1500 : Run(f, "TxtOther_price_Leave")
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturedes"), "รูป 1")
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturepath"), Pic)
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub OtherSaveOpenChangeDelete()
        SaveOther("S1-O1")
        ' Profit 300 is the price less the cost: 1500 - 1200.
        Assert.Equal(300D, CDec(Sql("SELECT Profit FROM Other WHERE OtherID='S1-O1'")))
        Assert.Equal(1L, Count("Otherpicture", "OtherID", "S1-O1"))
        Using f As New Frm_other
            f.Show()
            f.TxtOtherID.Text = "S1-O1"
            Run(f, "TxtOtherID_Leave")
            Assert.Equal("สร้อยคอ", f.TxtOtherdes1.Text)
            Assert.Equal(1, f.GridView.RowCount)
            f.TxtOtherdes1.Text = "แหวน"
            ' The edit is saved in the same form instance. The key is then typed again so that the
            ' toolbar delete has the item to remove.
            f.ToolStripSave.PerformClick()
            Assert.Equal("แหวน", Sql("SELECT Otherdes1 FROM Other WHERE OtherID='S1-O1'"))
            f.TxtOtherID.Text = "S1-O1"
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, Count("Other", "OtherID", "S1-O1"))
        Assert.Equal(0L, Count("Otherpicture", "OtherID", "S1-O1"))
        ' One log row each is expected for the add, the edit and the delete of S1-O1.
        For Each ev In {"A", "E", "D"}
            Assert.Equal(1L, Logged("Frm_other", "S1-O1", ev))
        Next
    End Sub

    <Fact>
    Public Sub OtherPrintAndLookUps()
        SaveOther("S1-O2")
        Using f As New Frm_other
            f.Show()
            ' BtnSeek_Click with S1-O2 opens the item that the print below works on, and the print
            ' is logged against it.
            LookUp(f, "BtnSeek_Click", "S1-O2")
            Assert.Equal("สร้อยคอ", f.TxtOtherdes1.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_Other.mrt", StiReport.LastReport.ReportFile)
            Assert.Equal(1, StiReport.LastReport.DataSources.Tables("Otherpicture").Rows.Count)
        End Using
        Using f As New Frm_other
            f.Show()
            LookUp(f, "BtnSeekOther_code_Click", "S1-OP")
            Assert.Equal("ทองคำ", f.TxtOther_part.Text)
            LookUp(f, "BtnSeekOther_brandcode_Click", "S1-OB")
            Assert.Equal("ตราช้าง", f.TxtOther_brand.Text)
            LookUp(f, "BtnSeekOther_locationcode_Click", "S1-L")
            Assert.Equal("โกดัง", f.TxtOther_locationdes.Text)
        End Using
        Assert.Equal(1L, Logged("Frm_other", "S1-O2", "P"))
    End Sub

    ' In a culture with a decimal comma an edit keeps a fractional cost, and a picture row whose
    ' description was cleared is left out instead of failing the edit.
    <Fact>
    Public Sub OtherEditInACommaCulture()
        ' The item is saved before the culture changes, so only the edit runs under de-DE.
        SaveOther("S1-O3")
        Dim mCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE writes 1200.5 as "1200,5". A value passed through text with the other separator
        ' rule would change or fail to parse.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Using f As New Frm_other
                f.Show()
                f.TxtOtherID.Text = "S1-O3"
                Run(f, "TxtOtherID_Leave")
                ' Only the cost changes and the price stays at 1500, so the profit becomes 1500 -
                ' 1200.5 = 299.5.
                f.TxtOther_cost.Value = 1200.5D : Run(f, "TxtOther_price_Leave")
                ' BtnAdd_Click adds a second picture row at index 1, which gets a path but a
                ' cleared description. Only the first row may be stored.
                Run(f, "BtnAdd_Click")
                f.GridView.SetRowCellValue(1, f.GridView.Columns("Picturepath"), Pic)
                f.GridView.SetRowCellValue(1, f.GridView.Columns("Picturedes"), DBNull.Value)
                f.ToolStripSave.PerformClick()
            End Using
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = mCulture
        End Try
        Assert.Equal(1200.5D, CDec(Sql("SELECT Other_cost FROM Other WHERE OtherID='S1-O3'")))
        Assert.Equal(299.5D, CDec(Sql("SELECT Profit FROM Other WHERE OtherID='S1-O3'")))
        Assert.Equal(1L, Count("Otherpicture", "OtherID", "S1-O3"))
    End Sub
#End Region

#Region "Frm_property"
    ''' <summary>
    ''' Cost 800000 and price 1000000 give the profit 200000 checked in PropertySaveOpenChange.
    ''' </summary>
    Private Sub SaveProperty(id As String)
        Using f As New Frm_property
            f.Show()
            f.TxtPropertyID.Text = id : f.TxtProperty_no.Text = "1234" : f.TxtLanddes1.Text = "ติดถนน"
            f.TxtProperty_cost.Value = 800000 : f.TxtProperty_price.Value = 1000000 : Run(f, "TxtProperty_price_Leave")
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturedes"), "โฉนด")
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturepath"), Pic)
            f.ToolStripSave.PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub PropertySaveOpenChange()
        SaveProperty("S1-P1")
        Assert.Equal(200000D, CDec(Sql("SELECT Profit FROM Property WHERE PropertyID='S1-P1'")))
        Using f As New Frm_property
            f.Show()
            f.TxtPropertyID.Text = "S1-P1"
            Run(f, "TxtPropertyID_Leave")
            Assert.Equal("E", ChkMode(f.Text))
            Assert.Equal("ติดถนน", f.TxtLanddes1.Text)
            ' Raising the price to 1100000 gives a profit of 1100000 - 800000 = 300000 after the
            ' save.
            f.TxtLanddes1.Text = "ริมน้ำ" : f.TxtProperty_price.Value = 1100000 : Run(f, "TxtProperty_price_Leave")
            f.GridView.SetRowCellValue(0, f.GridView.Columns("Picturedes"), "โฉนดใหม่")
            f.ToolStripSave.PerformClick()
            Assert.Equal("A", ChkMode(f.Text))
        End Using
        Assert.Equal("ริมน้ำ", Sql("SELECT Landdes1 FROM Property WHERE PropertyID='S1-P1'"))
        Assert.Equal(300000D, CDec(Sql("SELECT Profit FROM Property WHERE PropertyID='S1-P1'")))
        ' The description is changed on the one existing picture row, and there must still be
        ' exactly one picture row afterwards.
        Assert.Equal("โฉนดใหม่", Sql("SELECT Picturedes FROM Propertypicture WHERE PropertyID='S1-P1'"))
        Assert.Equal(1L, Count("Propertypicture", "PropertyID", "S1-P1"))
        Assert.Equal(1L, Logged("Frm_property", "S1-P1", "E"))
    End Sub

    <Fact>
    Public Sub PropertyDeleteFromTheToolbar()
        SaveProperty("S1-P2")
        Using f As New Frm_property
            f.Show()
            f.TxtPropertyID.Text = "S1-P2"
            ' As with the car, the delete runs on the typed key without opening the item first.
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, Count("Property", "PropertyID", "S1-P2"))
        Assert.Equal(0L, Count("Propertypicture", "PropertyID", "S1-P2"))
        Assert.Equal(1L, Logged("Frm_property", "S1-P2", "D"))
    End Sub

    <Fact>
    Public Sub PropertyPrintAndLookUps()
        SaveProperty("S1-P3")
        Using f As New Frm_property
            f.Show()
            LookUp(f, "BtnSeek_Click", "S1-P3")
            Assert.Equal("1234", f.TxtProperty_no.Text)
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_property.mrt", StiReport.LastReport.ReportFile)
            ' One Property row in the report, for the single item opened.
            Assert.Equal(1, StiReport.LastReport.DataSources.Tables("Property").Rows.Count)
        End Using
        Using f As New Frm_property
            f.Show()
            LookUp(f, "BtnSeekProperty_code_Click", "S1-PP")
            Assert.Equal("ที่ดินเปล่า", f.TxtProperty_part.Text)
            ' The zone pick fills TxtLanddes, and the owner pick fills the address lines from
            ' Arhistory row S1-ID.
            LookUp(f, "BtnSeekLandzone_brandcode_Click", "S1-Z")
            Assert.Equal("เขตเมือง", f.TxtLanddes.Text)
            LookUp(f, "BtnSeekOwncode_Click", "S1-ID")
            Assert.Equal("ที่อยู่ 2", f.TxtOwnaddr2.Text)
        End Using
        Assert.Equal(1L, Logged("Frm_property", "S1-P3", "P"))
    End Sub

    ' An owner whose second address line and phone are NULL is filled in without an error.
    <Fact>
    Public Sub PropertyOwnerWithoutSecondAddressOrPhone()
        ' S1-ID2 is made with NULL Araddr2 and Artel, and INSERT IGNORE keeps re-runs from failing
        ' on the key.
        Sql("INSERT IGNORE INTO Arhistory (IDCard, Artitle, Arname, Araddr1, Araddr2, Artel) VALUES ('S1-ID2', 'นาง', 'เจ้าของ 2', 'ที่อยู่ 1', NULL, NULL)")
        Using f As New Frm_property
            f.Show()
            ' Here the owner is filled by typing the ID and leaving the box, not through the
            ' look-up dialog.
            f.TxtOwncode.Text = "S1-ID2" : Run(f, "TxtOwncode_Leave")
            Assert.Equal("เจ้าของ 2", f.TxtOwnname.Text)
            Assert.Empty(Msgs)
        End Using
    End Sub
#End Region

    ' A loan contract (type 3) picked for a car, other item or property is read from Loancardhead.
    <Fact>
    Public Sub LoanContractsAreLookedUpAsLoans()
        ' The one CType gives the array literal Form as its dominant element type, since three
        ' different form classes on their own have none to infer.
        For Each f As Form In {New Frm_car, CType(New Frm_other, Form), New Frm_property}
            Using f
                f.Show()
                ' Controls are found by name, searching nested containers, because the loop sees
                ' each form only as Form. Index 2 is contract type 3.
                CType(f.Controls.Find("ComboArcardtype", True)(0), ComboBox).SelectedIndex = 2
                LookUp(f, "BtnSeekArcard_Click", "S1-LK")
                Assert.Equal("S1-LK", f.Controls.Find("TxtRefproduct", True)(0).Text)
            End Using
        Next
    End Sub

#Region "Frm_assetcode"
    <Fact>
    Public Sub AssetcodeSaveOpenChangeDeletePrint()
        ' One form instance carries the code through add, open, edit, print and delete, in that
        ' order.
        Using f As New Frm_assetcode
            f.Show()
            f.TxtAssetcode.Text = "S1-AS" : f.TxtAssetdes.Text = "รถยนต์"
            f.ToolStripSave.PerformClick()
            Assert.Equal("รถยนต์", Sql("SELECT Assetdes FROM Assetcode WHERE Assetcode='S1-AS'"))
            LookUp(f, "BtnSeek_Click", "S1-AS")
            ' Picking the saved code opens it in edit mode "E".
            Assert.Equal("E", ChkMode(f.Text))
            f.TxtAssetdes.Text = "รถจักรยานยนต์"
            f.ToolStripSave.PerformClick()
            Assert.Equal("รถจักรยานยนต์", Sql("SELECT Assetdes FROM Assetcode WHERE Assetcode='S1-AS'"))
            f.ToolStripPrint.PerformClick()
            Assert.EndsWith("Rep_assetcode.mrt", StiReport.LastReport.ReportFile)
            ' Only at least one row is required, so other asset codes in the table do not fail the
            ' test.
            Assert.True(StiReport.LastReport.DataSources.Tables("Assetcode").Rows.Count >= 1)
            ' The code is typed again before the delete, as in the Other test.
            f.TxtAssetcode.Text = "S1-AS"
            f.ToolStripDel.PerformClick()
        End Using
        Assert.Equal(0L, Count("Assetcode", "Assetcode", "S1-AS"))
    End Sub
#End Region

    ' Each of these look-ups lists its table, searches by code or by description and hands
    ' back the code of the double-clicked row; closing without a pick hands back "".
    <Fact>
    Public Sub NewLookUpsListSearchAndPick()
        ' Each entry holds the dialog type, a description to search for and the code the dialog
        ' must hand back, all taken from rows made in the constructor.
        For Each c In {({GetType(Frm_seekaccessorycode), "กันชน", "S1-A"}), ({GetType(Frm_seekotherpart), "ทองคำ", "S1-OP"}),
                       ({GetType(Frm_seekotherbrand), "ตราช้าง", "S1-OB"}), ({GetType(Frm_seekpropertypart), "ที่ดินเปล่า", "S1-PP"}),
                       ({GetType(Frm_seeklandzone), "เขตเมือง", "S1-Z"})}
            ' A leftover value is planted first, so showing the dialog must clear the shared
            ' result to "".
            myFormParameterStrA = "old"
            Using d As Form = CType(Activator.CreateInstance(CType(c(0), Type)), Form)
                d.Show()
                Assert.Equal("", myFormParameterStrA)
                ' RadioButton2 is checked, the description is typed and the search is run. Exactly
                ' one row must match before the double-click picks it.
                CType(d.Controls.Find("RadioButton2", True)(0), RadioButton).Checked = True
                CType(d.Controls.Find("TxtSeek", True)(0), TextBox).Text = CStr(c(1))
                Run(d, "BtnSeek_Click")
                ' GridView is a non-public property, so it is read through reflection.
                Dim gv = CType(d.GetType().GetProperty("GridView", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(d), DevExpress.XtraGrid.Views.Grid.GridView)
                Assert.Equal(1, gv.RowCount)
                Run(d, "GridView_DoubleClick")
                Assert.Equal(CStr(c(2)), myFormParameterStrA)
            End Using
        Next
    End Sub

End Class
