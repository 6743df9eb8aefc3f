Imports MySql.Data.MySqlClient
Partial Public Class Frm_repcarstock
    ''' <summary>
    ''' Builds the report of the checked option on the tab shown, then previews it when
    ''' mChkprintdata is "P" and opens the designer for any other value. Tab 0 (summary) and tab 1
    ''' (detail) list rows of Car with the filters of their own boxes; tab 2 sums the items by the
    ''' contract that took them out of stock (Refproduct) for the year in TxtYear.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mDataset As DataSet
        Dim mySqlStr As String = ""
        Dim myRpt As Stimulsoft.Report.StiReport
        Dim mFile As String = ""
        Dim mCondition As String = ""
        Dim mTitle As String = ""
        ' mParams holds the query values in the order their placeholders are written into
        ' mySqlStr. SqlParam appends to it and SetSqlParams binds it, so the text and the list
        ' must always grow together.
        Dim mParams As New List(Of Object)
        ' A selected index of 0 or 1 goes to the Car listing below. Any higher index takes the
        ' yearly branch. On index 1, every box and label swaps to its twin ending in 2.
        Dim mTab As Integer = TabControl.SelectedIndex
        ' Summary and detail tabs have the same filters; the boxes ending in 2 serve the detail tab.
        ' Summary and detail tabs have the same filters; the boxes ending in 2 serve the detail tab.
        Dim TxtBegin As TextBox = If(mTab = 0, TxtCodebegin, TxtCodebegin2)
        Dim TxtEnd As TextBox = If(mTab = 0, TxtCodeend, TxtCodeend2)
        Dim TxtPart As TextBox = If(mTab = 0, Txtcode3, Txtcode32)
        Dim mTxtname As TextBox = If(mTab = 0, Txtname, Txtname2)
        Dim CmbStock As ComboBox = If(mTab = 0, ComboCar_stock, ComboCar_stock2)
        Dim CmbStockend As ComboBox = If(mTab = 0, ComboCar_stockend, ComboCar_stockend2)
        Dim CmbMonth As ComboBox = If(mTab = 0, ComboMonth, ComboMonth2)
        Dim CmbGear As ComboBox = If(mTab = 0, ComboCar_gear, ComboCar_gear2)
        ' mDetail is placed in the report file name at the end of the listing branch. For example,
        ' the brand option gives "Rep_carstockbydetailbrand" on tab 1 and "Rep_carstockbybrand" on
        ' tab 0.
        Dim mDetail As String = If(mTab = 0, "", "detail")
        Dim iYear As Integer

        ' Rights are checked before any connection is made. "P" needs mCanprint and any other
        ' value needs mCandesign. A value of "N" leaves quietly, with no message.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' The provider type follows myDatabasetype: 0 is OLE DB, 1 is SQL Server and 2 is MySQL.
        ' The adapter chosen later uses the same switch, so the command and the connection match.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        myRpt = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Car is left joined to CarOwn, so a car with no CarOwn row still appears, with null
            ' owner columns. The fixed first condition lets every filter below be appended as "
            ' And ...".
            If mTab < 2 Then
                ' The owner, occupant and depositor of a car are kept in CarOwn.
                mySqlStr = "Select Car.*, CarOwn.Personocc, CarOwn.Personoccname, CarOwn.Owntitle, CarOwn.Ownname, CarOwn.Givetitle, CarOwn.Givename "
                mySqlStr = mySqlStr & " From Car Left Join CarOwn On Car.Car_machineno=CarOwn.Car_machineno Where Car.Car_machineno <> '' "
                ' Each option is a radio on tab 0 paired with its twin on tab 1, and only the
                ' first matching branch runs. If none matches, mFile stays "" and the file name is
                ' just the prefix.
                If (mTab = 0 And RadioButton1.Checked) Or (mTab = 1 And RadioButton13.Checked) Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Car_code=" & SqlParam(mParams, TxtBegin.Text) & " "
                    ' The stock status is the first character of the combo text. For example, an
                    ' item starting with "N" gives Car_stock='N'. An empty begin box drops the
                    ' code filter, so every code with that status is listed.
                    mySqlStr = mySqlStr & " And Car_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Car_code,Car.Car_machineno "
                    mFile = "part"
                    mCondition = If(mTab = 0, Lbtype, Lbtype2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStatus, LbStatus2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton1, RadioButton13).Text
                ElseIf (mTab = 0 And RadioButton2.Checked) Or (mTab = 1 And RadioButton14.Checked) Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Car_brandcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    mySqlStr = mySqlStr & " And Car_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Car_brandcode,Car.Car_machineno "
                    mFile = "brand"
                    mCondition = If(mTab = 0, LbBrand, LbBrand2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStatus, LbStatus2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton2, RadioButton14).Text
                ElseIf (mTab = 0 And RadioButton3.Checked) Or (mTab = 1 And RadioButton15.Checked) Then
                    ' The model filter is always added. With an empty name the pattern is "%%",
                    ' which matches every car whose Car_model is not null.
                    mySqlStr = mySqlStr & " And Car_model Like " & SqlParam(mParams, "%" & mTxtname.Text & "%") & " "
                    mySqlStr = mySqlStr & " And Car_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Car_model,Car.Car_machineno "
                    mFile = "model"
                    mCondition = If(mTab = 0, LbClass, LbClass2).Text & ": " & mTxtname.Text & "  " & If(mTab = 0, LbStatus, LbStatus2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton3, RadioButton15).Text
                ElseIf (mTab = 0 And RadioButton4.Checked) Or (mTab = 1 And RadioButton16.Checked) Then
                    ' The location is in the begin box and the part code in the end box.
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Car_locationcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    If TxtEnd.Text <> "" Then mySqlStr = mySqlStr & " And Car_code=" & SqlParam(mParams, TxtEnd.Text) & " "
                    ' The location option ignores the status combo and always lists stock 'N'.
                    mySqlStr = mySqlStr & " And Car_stock='N' Order By Car_locationcode,Car_code,Car.Car_machineno "
                    mFile = "location"
                    mCondition = If(mTab = 0, LbLocation, LbLocation2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, Lbtype, Lbtype2).Text & ": " & TxtEnd.Text
                    mTitle = If(mTab = 0, RadioButton4, RadioButton16).Text
                ElseIf (mTab = 0 And RadioButton5.Checked) Or (mTab = 1 And RadioButton17.Checked) Then
                    ' When both boxes are filled, Between includes both ends. When only one is
                    ' filled, the concatenation yields that value alone. For example, begin "" and
                    ' end "AB12" gives Car_regno='AB12'. When both are empty, no register filter
                    ' is added.
                    If TxtBegin.Text <> "" And TxtEnd.Text <> "" Then
                        mySqlStr = mySqlStr & " And Car_regno Between " & SqlParam(mParams, TxtBegin.Text) & " And " & SqlParam(mParams, TxtEnd.Text) & " "
                    ElseIf TxtBegin.Text <> "" Or TxtEnd.Text <> "" Then
                        mySqlStr = mySqlStr & " And Car_regno=" & SqlParam(mParams, TxtBegin.Text & TxtEnd.Text) & " "
                    End If
                    If TxtPart.Text <> "" Then mySqlStr = mySqlStr & " And Car_code=" & SqlParam(mParams, TxtPart.Text) & " "
                    ' The register option, like the status and gear options, reads its status from
                    ' CmbStockend, not from CmbStock.
                    mySqlStr = mySqlStr & " And Car_stock=" & SqlParam(mParams, Mid(CmbStockend.Text, 1, 1)) & " Order By Car_regno "
                    mFile = "regno"
                    mCondition = If(mTab = 0, LbBegin, LbBegin2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbEnd, LbEnd2).Text & ": " & TxtEnd.Text & "  " & _
                                 If(mTab = 0, Lbtype, Lbtype2).Text & ": " & TxtPart.Text & "  " & If(mTab = 0, LbStatus, LbStatus2).Text & ": " & CmbStockend.Text
                    mTitle = If(mTab = 0, RadioButton5, RadioButton17).Text
                ElseIf (mTab = 0 And RadioButton6.Checked) Or (mTab = 1 And RadioButton18.Checked) Then
                    ' Car_expmonth holds the two-digit month the combo item starts with.
                    mySqlStr = mySqlStr & " And Car_expmonth=" & SqlParam(mParams, Mid(CmbMonth.Text, 1, 2)) & " "
                    mySqlStr = mySqlStr & " And Car_stock='N' Order By Car_expday,Car.Car_machineno "
                    mFile = "expmonth"
                    mCondition = If(mTab = 0, LbMonth, LbMonth2).Text & ": " & CmbMonth.Text
                    mTitle = If(mTab = 0, RadioButton6, RadioButton18).Text
                ElseIf (mTab = 0 And RadioButton7.Checked) Or (mTab = 1 And RadioButton19.Checked) Then
                    mySqlStr = mySqlStr & " And Car_stock='N' Order By Car_code,Car.Car_machineno "
                    mFile = "all"
                    mTitle = If(mTab = 0, RadioButton7, RadioButton19).Text
                ElseIf (mTab = 0 And RadioButton8.Checked) Or (mTab = 1 And RadioButton20.Checked) Then
                    ' The occupant option adds no stock filter, so cars of every status are
                    ' listed.
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And CarOwn.Personocc=" & SqlParam(mParams, TxtBegin.Text) & " "
                    mySqlStr = mySqlStr & " Order By CarOwn.Personocc,Car.Car_machineno "
                    mFile = "occupant"
                    mCondition = If(mTab = 0, LbOwner, LbOwner2).Text & ": " & TxtBegin.Text
                    mTitle = If(mTab = 0, RadioButton8, RadioButton20).Text
                ElseIf (mTab = 0 And (RadioButton9.Checked Or RadioButton10.Checked)) Or (mTab = 1 And (RadioButton21.Checked Or RadioButton22.Checked)) Then
                    ' The owner options match the owner's name, the depositor options the giver's.
                    If (mTab = 0 And RadioButton9.Checked) Or (mTab = 1 And RadioButton21.Checked) Then
                        ' Like compares with null for cars without a CarOwn row, so those cars
                        ' never appear here, even when the name box is empty.
                        mySqlStr = mySqlStr & " And CarOwn.Ownname Like " & SqlParam(mParams, "%" & mTxtname.Text & "%") & " Order By CarOwn.Ownname,Car.Car_machineno "
                        mFile = "owner"
                        mTitle = If(mTab = 0, RadioButton9, RadioButton21).Text
                    Else
                        mySqlStr = mySqlStr & " And CarOwn.Givename Like " & SqlParam(mParams, "%" & mTxtname.Text & "%") & " Order By CarOwn.Givename,Car.Car_machineno "
                        mFile = "giver"
                        mTitle = If(mTab = 0, RadioButton10, RadioButton22).Text
                    End If
                    mCondition = If(mTab = 0, LbName, LbName2).Text & ": " & mTxtname.Text
                ElseIf (mTab = 0 And (RadioButton11.Checked Or RadioButton12.Checked)) Or (mTab = 1 And (RadioButton23.Checked Or RadioButton24.Checked)) Then
                    ' The status and gear options share this status filter. Gear then adds
                    ' Car_gear from the first character of the gear combo and puts both values in
                    ' the condition line.
                    mySqlStr = mySqlStr & " And Car_stock=" & SqlParam(mParams, Mid(CmbStockend.Text, 1, 1)) & " "
                    mCondition = If(mTab = 0, LbStatus, LbStatus2).Text & ": " & CmbStockend.Text
                    If (mTab = 0 And RadioButton12.Checked) Or (mTab = 1 And RadioButton24.Checked) Then
                        mySqlStr = mySqlStr & " And Car_gear=" & SqlParam(mParams, Mid(CmbGear.Text, 1, 1)) & " "
                        mCondition = mCondition & "  " & If(mTab = 0, LbCar_gear, LbCar_gear2).Text & ": " & CmbGear.Text
                        mFile = "gear"
                        mTitle = If(mTab = 0, RadioButton12, RadioButton24).Text
                    Else
                        mFile = "status"
                        mTitle = If(mTab = 0, RadioButton11, RadioButton23).Text
                    End If
                    mySqlStr = mySqlStr & " Order By Car_code,Car.Car_machineno "
                ElseIf mTab = 0 And RadioButton27.Checked Then
                    ' This card type option exists only on tab 0. It filters by location, status
                    ' and, unless the combo's first item (index 0) is chosen, by the first
                    ' character of the card type.
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Car_locationcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    mySqlStr = mySqlStr & " And Car_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " "
                    If ComboCardtype.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And Arcardtype=" & SqlParam(mParams, Mid(ComboCardtype.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Order By Car_locationcode,Car.Car_machineno "
                    mFile = "cardtype"
                    mCondition = LbLocation.Text & ": " & TxtBegin.Text & "  " & LbStatus.Text & ": " & CmbStock.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mTitle = RadioButton27.Text
                End If
                ' Both tabs share the prefix, so the report files must be named prefix, optional
                ' "detail", then the option key.
                mFile = "Rep_carstockby" & mDetail & mFile
            Else
                ' The stock tables have no date: an item counts in the year and month of the
                ' contract it went out on, whichever card table holds that contract.
                iYear = CInt(TxtYear.Value)
                If iYear > 2500 Then iYear = iYear - 543
                ' Options 25 and 26 give one row per month of the year. Option 26 counts only
                ' items whose Car_stock is 'Y'. Months with no matching item produce no row, so
                ' the result can have fewer than twelve rows.
                If RadioButton25.Checked Or RadioButton26.Checked Then
                    mySqlStr = "Select Month(h.Days) As Months, Count(o.Car_machineno) As Amount, Sum(o.Totalcost) As Sumcost, "
                    mySqlStr = mySqlStr & " Sum(o.Totalprice) As Sumprice, Sum(o.Profit) As Sumprofit "
                    ' The inner join drops items whose Refproduct matches no contract. Union All
                    ' keeps duplicates, so a Contractno found in more than one card table joins
                    ' the item once per occurrence.
                    mySqlStr = mySqlStr & " From Car o Inner Join " & CardSql() & " On o.Refproduct=h.Contractno "
                    mySqlStr = mySqlStr & " Where Year(h.Days)=" & SqlParam(mParams, iYear) & " "
                    If RadioButton26.Checked Then mySqlStr = mySqlStr & " And o.Car_stock='Y' "
                    mySqlStr = mySqlStr & " Group By Month(h.Days) Order By Month(h.Days) "
                    mFile = If(RadioButton25.Checked, "Rep_carstockbyanalysisprice", "Rep_carstockbyanalysisstock")
                    mTitle = If(RadioButton25.Checked, RadioButton25, RadioButton26).Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text
                Else
                    ' The same column pair is both selected and grouped, which keeps the Group By
                    ' valid. Option 28 groups by part, and otherwise the grouping is by brand.
                    Dim mCode As String = If(RadioButton28.Checked, "o.Car_code,o.Car_part", "o.Car_brandcode,o.Car_brand")
                    mySqlStr = "Select " & mCode & ", Count(o.Car_machineno) As Amount, Sum(o.Totalprice) As Sumprice "
                    mySqlStr = mySqlStr & " From Car o Inner Join " & CardSql() & " On o.Refproduct=h.Contractno "
                    mySqlStr = mySqlStr & " Where Year(h.Days)=" & SqlParam(mParams, iYear) & " "
                    ' The first item of the card status combo (index 0) means no status filter.
                    ' Any other item filters on its first character.
                    If ComboCardstatus.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And h.Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Group By " & mCode & " Order By " & mCode
                    mFile = If(RadioButton28.Checked, "Rep_carstockbyanalysispart", "Rep_carstockbyanalysisbrand")
                    mTitle = If(RadioButton28.Checked, RadioButton28, RadioButton29).Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text & "  " & LbCardstatus.Text & ": " & ComboCardstatus.Text
                End If
            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
            End Select
            ' The values are bound only once the command exists. Their order and count must match
            ' the placeholders that SqlParam wrote.
            SetSqlParams(myAdapter.SelectCommand, mParams)

            mDataset = New DataSet
            ' The table name "Car" is used for every option, including the yearly sums. The row
            ' check below and the data sources in the .mrt files rely on that name.
            myAdapter.Fill(mDataset, "Car")

            ' An empty result stops only the preview. Design mode still opens, with no rows, so
            ' the layout can be edited.
            If mChkprintdata = "P" Then
                If mDataset.Tables("Car").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Exit Sub inside Try still runs Finally, which closes the connection again.
                    ' Closing an already closed ADO.NET connection does nothing.
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The file is loaded from myReportPath plus the name built above, with ".mrt" added.
            myRpt.Load(myReportPath & "\" & mFile & ".mrt")
            myRpt.Compile()
            ' These variables are set after Compile, and the compiled report is what Show and
            ' Design use.
            myRpt("Showcondition") = mCondition
            myRpt("Companyname") = myCompanyName
            myRpt("Companytel") = myCompanyTel
            myRpt("Printname") = myUserName
            myRpt("Showtitle") = mTitle
            myRpt.RegData(mDataset)
            If mChkprintdata = "P" Then
                myRpt.Show()
            Else
                myRpt.Design()
            End If
        Catch ex As Exception
            ' Any failure is reported here with the mErrorMsg prefix, whether it comes from the
            ' connection, the SQL, or a missing or bad report file. Finally then resets the cursor
            ' and closes the connection on every path.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>The contracts of the three card tables, as one table h (Contractno, Days, Cardstatus).</summary>
    Private Function CardSql() As String
        ' The fragment starts with a space and ends with the alias h, so callers write "Inner Join
        ' " & CardSql() & " On ...". All three selects must keep the same columns in the same
        ' order for Union All.
        Return " (Select Contractno,Days,Cardstatus From Arcardhead Union All Select Contractno,Days,Cardstatus From Arcredithead " & _
               " Union All Select Contractno,Days,Cardstatus From Loancardhead) h "
    End Function

    Private Function SqlParam(ByVal mParams As List(Of Object), ByVal mValue As Object) As String
        mParams.Add(mValue)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & (mParams.Count - 1).ToString()
    End Function

    Private Sub SetSqlParams(ByVal mCommand As Object, ByVal mParams As List(Of Object))
        Dim ip As Integer
        mCommand.Parameters.Clear()
        For ip = 0 To mParams.Count - 1
            mCommand.Parameters.AddWithValue("@p" & ip.ToString(), mParams(ip))
        Next
    End Sub
End Class
