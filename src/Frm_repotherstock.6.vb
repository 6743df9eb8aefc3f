Imports MySql.Data.MySqlClient
Partial Public Class Frm_repotherstock
    ''' <summary>
    ''' Builds the report of the checked option on the tab shown, then previews it when
    ''' mChkprintdata is "P" and opens the designer for any other value. Tab 0 (summary) and tab 1
    ''' (detail) list rows of Other with the filters of their own boxes; tab 2 sums the items by the
    ''' contract that took them out of stock (Refproduct) for the year in TxtYear.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Receives the rows of the query below and is handed to the report.
        Dim mDataset As DataSet
        Dim mySqlStr As String = ""
        Dim myRpt As Stimulsoft.Report.StiReport
        Dim mFile As String = ""
        Dim mCondition As String = ""
        Dim mTitle As String = ""
        ' Filled as the SQL text grows, one value per SqlParam call. The order must match the
        ' placeholders, because OleDb binds its ? marks by position.
        Dim mParams As New List(Of Object)
        ' 0 is the summary tab, 1 the detail tab and 2 the analysis tab. On tab 2 the boxes chosen
        ' below are the detail ones, but that branch does not read them.
        Dim mTab As Integer = TabControl.SelectedIndex
        ' Summary and detail tabs have the same filters; the boxes ending in 2 serve the detail tab.
        Dim TxtBegin As TextBox = If(mTab = 0, TxtCodebegin1, TxtCodebegin2)
        Dim TxtEnd As TextBox = If(mTab = 0, TxtCodeend1, TxtCodeend2)
        Dim CmbStock As ComboBox = If(mTab = 0, ComboStock1, ComboStock2)
        Dim CmbStatus As ComboBox = If(mTab = 0, ComboStatus1, ComboStatus2)
        ' Becomes part of the report file name, so the detail tab loads files named
        ' Rep_otherstockbydetail... and the summary tab files without that word.
        Dim mDetail As String = If(mTab = 0, "", "detail")
        Dim iYear As Integer

        ' Without the matching right the method leaves at once, before opening a connection.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' myDatabasetype picks the provider: 0 OleDb, 1 SqlClient, 2 MySQL. The adapter chosen
        ' later uses the same numbering.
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
                ' Closing first means the connection string is only assigned to a closed
                ' connection.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Tabs 0 and 1 list rows of Other; any other index runs the yearly analysis.
            If mTab < 2 Then
                ' Rows with an empty OtherID are skipped, and the fixed first term lets every
                ' added filter start with And.
                mySqlStr = "Select * From Other Where OtherID <> '' "
                If (mTab = 0 And RadioButton1.Checked) Or (mTab = 1 And RadioButton6.Checked) Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Other_code=" & SqlParam(mParams, TxtBegin.Text) & " "
                    ' The stock combo counts by its first character only, e.g. a text starting
                    ' with "Y" filters Other_stock='Y'. An empty begin box drops the part code
                    ' filter.
                    mySqlStr = mySqlStr & " And Other_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Other_code,OtherID "
                    mFile = "part"
                    mCondition = If(mTab = 0, LbPdtype1, LbPdtype2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStock1, LbStock2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton1, RadioButton6).Text
                ElseIf (mTab = 0 And (RadioButton2.Checked Or RadioButton13.Checked)) Or (mTab = 1 And RadioButton7.Checked) Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Other_locationcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    ' Stock filter from the combo's first character; for the card-type option it
                    ' is also applied.
                    mySqlStr = mySqlStr & " And Other_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " "
                    mFile = "location"
                    mCondition = If(mTab = 0, LbPlace1, LbPlace2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStock1, LbStock2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton2, RadioButton7).Text
                    ' The card-type option is the location report narrowed to one card type.
                    If mTab = 0 And RadioButton13.Checked Then
                        ' Card-type index 0 adds no filter, and any other entry filters Arcardtype
                        ' on its first character. The report file, title and condition switch to
                        ' the card-type ones either way.
                        If ComboCardtype.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And Arcardtype=" & SqlParam(mParams, Mid(ComboCardtype.Text, 1, 1)) & " "
                        mFile = "cardtype"
                        mCondition = mCondition & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                        mTitle = RadioButton13.Text
                    End If
                    ' Order By is appended only after the card-type test, so a card-type filter
                    ' still lands inside the Where clause.
                    mySqlStr = mySqlStr & " Order By Other_locationcode,OtherID "
                ElseIf (mTab = 0 And RadioButton3.Checked) Or (mTab = 1 And RadioButton8.Checked) Then
                    ' Both boxes give an inclusive OtherID range. One box alone gives an exact
                    ' match, because the empty box adds nothing to the joined text: begin "X10"
                    ' and end "" match X10 only.
                    If TxtBegin.Text <> "" And TxtEnd.Text <> "" Then
                        mySqlStr = mySqlStr & " And OtherID Between " & SqlParam(mParams, TxtBegin.Text) & " And " & SqlParam(mParams, TxtEnd.Text) & " "
                    ElseIf TxtBegin.Text <> "" Or TxtEnd.Text <> "" Then
                        mySqlStr = mySqlStr & " And OtherID=" & SqlParam(mParams, TxtBegin.Text & TxtEnd.Text) & " "
                    End If
                    ' Unlike the status and all options, this one takes the stock flag from the
                    ' combo.
                    mySqlStr = mySqlStr & " And Other_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By OtherID "
                    mFile = "code"
                    mCondition = If(mTab = 0, LbBegin1, LbBegin2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbEnd1, LbEnd2).Text & ": " & TxtEnd.Text & "  " & If(mTab = 0, LbStock1, LbStock2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton3, RadioButton8).Text
                ElseIf (mTab = 0 And RadioButton4.Checked) Or (mTab = 1 And RadioButton9.Checked) Then
                    ' Only the stock flag 'N' filters here, and mCondition stays empty.
                    mySqlStr = mySqlStr & " And Other_stock='N' Order By Other_code,OtherID "
                    mFile = "all"
                    mTitle = If(mTab = 0, RadioButton4, RadioButton9).Text
                ElseIf (mTab = 0 And RadioButton5.Checked) Or (mTab = 1 And RadioButton10.Checked) Then
                    ' The part code of this option is kept in the end box.
                    If TxtEnd.Text <> "" Then mySqlStr = mySqlStr & " And Other_code=" & SqlParam(mParams, TxtEnd.Text) & " "
                    ' The status filter is always added, using the first character of the status
                    ' combo; the part code filter above it needs a filled end box.
                    mySqlStr = mySqlStr & " And Other_status=" & SqlParam(mParams, Mid(CmbStatus.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " And Other_stock='N' Order By Other_status,OtherID "
                    mFile = "status"
                    mCondition = If(mTab = 0, LbPdtype1, LbPdtype2).Text & ": " & TxtEnd.Text & "  " & If(mTab = 0, LbStatus1, LbStatus2).Text & ": " & CmbStatus.Text
                    mTitle = If(mTab = 0, RadioButton5, RadioButton10).Text
                End If
                ' Card type exists only on the summary tab, where mDetail is empty, so it loads
                ' Rep_otherstockbycardtype; the location option on the detail tab loads
                ' Rep_otherstockbydetaillocation.
                mFile = "Rep_otherstockby" & mDetail & mFile
            Else
                ' The stock tables have no date: an item counts in the year and month of the
                ' contract it went out on, whichever card table holds that contract.
                iYear = CInt(TxtYear.Value)
                ' Years above 2500 are lowered by 543, so 2566 is queried as 2023; smaller years
                ' pass unchanged.
                If iYear > 2500 Then iYear = iYear - 543
                ' One monthly query serves both options. RadioButton12 only adds the stock 'Y'
                ' filter and picks its own file and title.
                If RadioButton11.Checked Or RadioButton12.Checked Then
                    mySqlStr = "Select Month(h.Days) As Months, Count(o.OtherID) As Amount, Sum(o.Other_cost) As Sumcost, "
                    mySqlStr = mySqlStr & " Sum(o.Other_price) As Sumprice, Sum(o.Profit) As Sumprofit "
                    ' Items whose Refproduct finds no contract in h are left out. An item counts
                    ' once for every card row with its contract number.
                    mySqlStr = mySqlStr & " From Other o Inner Join " & CardSql() & " On o.Refproduct=h.Contractno "
                    mySqlStr = mySqlStr & " Where Year(h.Days)=" & SqlParam(mParams, iYear) & " "
                    If RadioButton12.Checked Then mySqlStr = mySqlStr & " And o.Other_stock='Y' "
                    ' Months with no matching items return no row, so the result can have fewer
                    ' than twelve rows.
                    mySqlStr = mySqlStr & " Group By Month(h.Days) Order By Month(h.Days) "
                    mFile = If(RadioButton11.Checked, "Rep_otherstockbyanalysisprice", "Rep_otherstockbyanalysisstock")
                    mTitle = If(RadioButton11.Checked, RadioButton11, RadioButton12).Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text
                Else
                    ' RadioButton14 groups by part code and name, otherwise by brand code and
                    ' name. The one list is reused for Select, Group By and Order By.
                    Dim mCode As String = If(RadioButton14.Checked, "o.Other_code,o.Other_part", "o.Other_brandcode,o.Other_brand")
                    mySqlStr = "Select " & mCode & ", Count(o.OtherID) As Amount, Sum(o.Other_price) As Sumprice "
                    mySqlStr = mySqlStr & " From Other o Inner Join " & CardSql() & " On o.Refproduct=h.Contractno "
                    mySqlStr = mySqlStr & " Where Year(h.Days)=" & SqlParam(mParams, iYear) & " "
                    ' Index 0 of the card status combo means any status; other entries filter
                    ' h.Cardstatus on their first character.
                    If ComboCardstatus.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And h.Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Group By " & mCode & " Order By " & mCode
                    mFile = If(RadioButton14.Checked, "Rep_otherstockbyanalysispart", "Rep_otherstockbyanalysisbrand")
                    mTitle = If(RadioButton14.Checked, RadioButton14, RadioButton15).Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text & "  " & LbCardstatus.Text & ": " & ComboCardstatus.Text
                End If
            End If

            ' The command is built on myConn, so the adapter's provider follows the same
            ' myDatabasetype as the connection.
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
            ' Called once the SQL text is final, so every placeholder in it has its value in
            ' mParams.
            SetSqlParams(myAdapter.SelectCommand, mParams)

            mDataset = New DataSet
            ' Named Other for every tab, the aggregates included; the empty check below reads that
            ' table.
            myAdapter.Fill(mDataset, "Other")

            ' Only the preview is cancelled when no row is found; the designer still opens.
            ' Finally runs after this Exit Sub as well.
            If mChkprintdata = "P" Then
                If mDataset.Tables("Other").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' Loads the .mrt file from myReportPath under the name built for the chosen option.
            myRpt.Load(myReportPath & "\" & mFile & ".mrt")
            myRpt.Compile()
            ' Variables are assigned after Compile; every report of this form receives the same
            ' five values.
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
            ' Any failure from connecting to showing ends here, with the exception text appended
            ' to mErrorMsg.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs after success, failure or early exit, restoring the cursor and closing the
            ' connection.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>The contracts of the three card tables, as one table h (Contractno, Days, Cardstatus).</summary>
    Private Function CardSql() As String
        ' Union All keeps every row of the three tables. The analysis queries rely on the alias h
        ' and the columns Contractno, Days and Cardstatus.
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

    ''' <summary>
    ''' Takes Object, so Parameters and AddWithValue are found at run time on whichever provider's
    ''' command is passed.
    ''' </summary>
    Private Sub SetSqlParams(ByVal mCommand As Object, ByVal mParams As List(Of Object))
        Dim ip As Integer
        mCommand.Parameters.Clear()
        For ip = 0 To mParams.Count - 1
            ' Each name @pN matches the placeholder SqlParam gave the Nth value. For OleDb only
            ' the order of adding counts, as the text holds bare ? marks.
            mCommand.Parameters.AddWithValue("@p" & ip.ToString(), mParams(ip))
        Next
    End Sub
End Class
