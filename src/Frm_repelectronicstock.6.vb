Imports MySql.Data.MySqlClient
Partial Public Class Frm_repelectronicstock
    ''' <summary>
    ''' Builds the report of the checked option on the tab shown, then previews it when
    ''' mChkprintdata is "P" and opens the designer for any other value. Tab 0 (summary) and tab 1
    ''' (detail) list rows of Electronic with the filters of their own boxes; tab 2 sums the items by the
    ''' contract that took them out of stock (Refproduct) for the year in TxtYear.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Filled by the adapter further down and handed to the report, whichever tab is shown.
        Dim mDataset As DataSet
        Dim mySqlStr As String = ""
        Dim myRpt As Stimulsoft.Report.StiReport
        Dim mFile As String = ""
        Dim mCondition As String = ""
        Dim mTitle As String = ""
        ' Collects the values bound to the query in the order SqlParam hands out placeholders.
        ' SetSqlParams later adds them in that same order, which OleDb needs because its ? marks
        ' are matched by position, not by name.
        Dim mParams As New List(Of Object)
        ' Index 0 is the summary tab, 1 the detail tab and 2 the yearly analysis tab. For tab 2
        ' the boxes picked below are the detail ones, but that branch reads none of them.
        Dim mTab As Integer = TabControl.SelectedIndex
        ' Summary and detail tabs have the same filters; the boxes ending in 2 serve the detail tab.
        Dim TxtBegin As TextBox = If(mTab = 0, TxtCodebegin1, TxtCodebegin2)
        Dim TxtEnd As TextBox = If(mTab = 0, TxtCodeend1, TxtCodeend2)
        Dim CmbStock As ComboBox = If(mTab = 0, ComboStock1, ComboStock2)
        Dim CmbStatus As ComboBox = If(mTab = 0, ComboStatus1, ComboStatus2)
        ' Goes into the report file name, so the same option loads Rep_electronicstockbypart on
        ' the summary tab and Rep_electronicstockbydetailpart on the detail tab.
        Dim mDetail As String = If(mTab = 0, "", "detail")
        Dim iYear As Integer

        ' Rights are checked before any connection is made. With mCanprint "N" no preview opens,
        ' with mCandesign "N" no designer opens, and the method does nothing else.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Every call puts a new connection of the configured provider in myConn: 0 gives OleDb, 1
        ' the SqlClient provider, 2 MySQL. The adapter chosen after the query is built follows the
        ' same number.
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
                ' Closes first if needed, so the connection string is assigned on a closed
                ' connection and then opened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Tabs 0 and 1 list stock rows; any other tab index takes the yearly analysis branch.
            If mTab < 2 Then
                ' Rows with an empty serial are left out, and this fixed first term lets every
                ' filter below begin with And.
                mySqlStr = "Select * From Electronic Where Electronic_SN <> '' "
                If (mTab = 0 And RadioButton1.Checked) Or (mTab = 1 And RadioButton8.Checked) Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Electronic_code=" & SqlParam(mParams, TxtBegin.Text) & " "
                    ' Only the first character of the stock combo is compared: a combo text "N
                    ' ..." filters on Electronic_stock='N'. The part code filter before it is
                    ' dropped when the begin box is empty.
                    mySqlStr = mySqlStr & " And Electronic_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Electronic_code,Electronic_SN "
                    mFile = "part"
                    ' mCondition is the filter line printed on the report. It holds label and
                    ' value pairs separated by two spaces, taken from the boxes of the tab shown.
                    mCondition = If(mTab = 0, LbPdtype1, LbPdtype2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStock1, LbStock2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton1, RadioButton8).Text
                ElseIf (mTab = 0 And RadioButton2.Checked) Or (mTab = 1 And RadioButton9.Checked) Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Electronic_brandcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    mySqlStr = mySqlStr & " And Electronic_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Electronic_brandcode,Electronic_SN "
                    mFile = "brand"
                    mCondition = If(mTab = 0, LbPdbrand1, LbPdbrand2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStock1, LbStock2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton2, RadioButton9).Text
                ElseIf (mTab = 0 And RadioButton3.Checked) Or (mTab = 1 And RadioButton10.Checked) Then
                    ' The model is typed, not looked up, so any part of it matches.
                    mySqlStr = mySqlStr & " And Electronic_model Like " & SqlParam(mParams, "%" & TxtBegin.Text & "%") & " "
                    mySqlStr = mySqlStr & " And Electronic_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " Order By Electronic_model,Electronic_SN "
                    mFile = "model"
                    mCondition = If(mTab = 0, LbPdclass1, LbPdclass2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbStock1, LbStock2).Text & ": " & CmbStock.Text
                    mTitle = If(mTab = 0, RadioButton3, RadioButton10).Text
                ElseIf (mTab = 0 And RadioButton4.Checked) Or (mTab = 1 And RadioButton11.Checked) Then
                    ' The location is in the begin box and the part code in the end box.
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Electronic_locationcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    If TxtEnd.Text <> "" Then mySqlStr = mySqlStr & " And Electronic_code=" & SqlParam(mParams, TxtEnd.Text) & " "
                    ' This option fixes the stock flag at 'N' and ignores the stock combo.
                    mySqlStr = mySqlStr & " And Electronic_stock='N' Order By Electronic_locationcode,Electronic_code,Electronic_SN "
                    mFile = "location"
                    mCondition = If(mTab = 0, LbPlace1, LbPlace2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbPdtype1, LbPdtype2).Text & ": " & TxtEnd.Text
                    mTitle = If(mTab = 0, RadioButton4, RadioButton11).Text
                ElseIf (mTab = 0 And RadioButton5.Checked) Or (mTab = 1 And RadioButton12.Checked) Then
                    ' Both boxes filled gives an inclusive range, such as A100 to A199. With one
                    ' box filled, joining it to the empty one yields its text unchanged, so begin
                    ' "" and end "A150" match A150 only. With both empty, the serial is not
                    ' filtered.
                    If TxtBegin.Text <> "" And TxtEnd.Text <> "" Then
                        mySqlStr = mySqlStr & " And Electronic_SN Between " & SqlParam(mParams, TxtBegin.Text) & " And " & SqlParam(mParams, TxtEnd.Text) & " "
                    ElseIf TxtBegin.Text <> "" Or TxtEnd.Text <> "" Then
                        mySqlStr = mySqlStr & " And Electronic_SN=" & SqlParam(mParams, TxtBegin.Text & TxtEnd.Text) & " "
                    End If
                    mySqlStr = mySqlStr & " And Electronic_stock='N' Order By Electronic_SN "
                    mFile = "sn"
                    mCondition = If(mTab = 0, LbBegin1, LbBegin2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbEnd1, LbEnd2).Text & ": " & TxtEnd.Text
                    mTitle = If(mTab = 0, RadioButton5, RadioButton12).Text
                ElseIf (mTab = 0 And RadioButton6.Checked) Or (mTab = 1 And RadioButton13.Checked) Then
                    ' The stock flag is the only filter here, so mCondition stays empty for this
                    ' report.
                    mySqlStr = mySqlStr & " And Electronic_stock='N' Order By Electronic_code,Electronic_SN "
                    mFile = "all"
                    mTitle = If(mTab = 0, RadioButton6, RadioButton13).Text
                ElseIf (mTab = 0 And RadioButton7.Checked) Or (mTab = 1 And RadioButton14.Checked) Then
                    ' The part code of this option is kept in the end box.
                    If TxtEnd.Text <> "" Then mySqlStr = mySqlStr & " And Electronic_code=" & SqlParam(mParams, TxtEnd.Text) & " "
                    ' Unlike the part code, the status filter is always added, using the first
                    ' character of the status combo.
                    mySqlStr = mySqlStr & " And Electronic_status=" & SqlParam(mParams, Mid(CmbStatus.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " And Electronic_stock='N' Order By Electronic_status,Electronic_SN "
                    mFile = "status"
                    mCondition = If(mTab = 0, LbPdtype1, LbPdtype2).Text & ": " & TxtEnd.Text & "  " & If(mTab = 0, LbStatus1, LbStatus2).Text & ": " & CmbStatus.Text
                    mTitle = If(mTab = 0, RadioButton7, RadioButton14).Text
                ElseIf mTab = 0 And RadioButton27.Checked Then
                    If TxtBegin.Text <> "" Then mySqlStr = mySqlStr & " And Electronic_locationcode=" & SqlParam(mParams, TxtBegin.Text) & " "
                    mySqlStr = mySqlStr & " And Electronic_stock=" & SqlParam(mParams, Mid(CmbStock.Text, 1, 1)) & " "
                    ' Index 0 of the card-type combo adds no card-type filter; any other entry
                    ' filters Arcardtype on its first character. Only the summary tab has this
                    ' option.
                    If ComboCardtype.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And Arcardtype=" & SqlParam(mParams, Mid(ComboCardtype.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Order By Electronic_locationcode,Electronic_SN "
                    mFile = "cardtype"
                    mCondition = LbPlace1.Text & ": " & TxtBegin.Text & "  " & LbStock1.Text & ": " & CmbStock.Text & "  " & LbCardtype.Text & ": " & ComboCardtype.Text
                    mTitle = RadioButton27.Text
                End If
                ' Joins the prefix, the tab part and the option part. On the detail tab the model
                ' option gives Rep_electronicstockbydetailmodel, which is loaded below with .mrt
                ' added.
                mFile = "Rep_electronicstockby" & mDetail & mFile
            Else
                ' The stock tables have no date: an item counts in the year and month of the
                ' contract it went out on, whichever card table holds that contract.
                iYear = CInt(TxtYear.Value)
                ' A year above 2500 is lowered by 543 before the query, so 2567 is queried as 2024
                ' while 2024 stays as it is.
                If iYear > 2500 Then iYear = iYear - 543
                ' Both monthly options share one query. RadioButton16 only adds a stock filter,
                ' and the file and title follow whichever of the two is checked.
                If RadioButton15.Checked Or RadioButton16.Checked Then
                    mySqlStr = "Select Month(h.Days) As Months, Count(o.Electronic_SN) As Amount, Sum(o.Electronic_cost) As Sumcost, "
                    mySqlStr = mySqlStr & " Sum(o.Electronic_price) As Sumprice, Sum(o.Profit) As Sumprofit "
                    ' Inner join: an item whose Refproduct matches no Contractno in the card
                    ' tables is not counted. An item matches once for each card row that carries
                    ' its contract number.
                    mySqlStr = mySqlStr & " From Electronic o Inner Join " & CardSql() & " On o.Refproduct=h.Contractno "
                    mySqlStr = mySqlStr & " Where Year(h.Days)=" & SqlParam(mParams, iYear) & " "
                    If RadioButton16.Checked Then mySqlStr = mySqlStr & " And o.Electronic_stock='Y' "
                    ' Months with no item produce no row. A year with items only in March and May
                    ' returns two rows, each with its count and sums.
                    mySqlStr = mySqlStr & " Group By Month(h.Days) Order By Month(h.Days) "
                    mFile = If(RadioButton15.Checked, "Rep_electronicstockbyanalysisprice", "Rep_electronicstockbyanalysisstock")
                    mTitle = If(RadioButton15.Checked, RadioButton15, RadioButton16).Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text
                Else
                    ' RadioButton28 groups by part code and name, otherwise by brand code and
                    ' name. The same column list feeds Select, Group By and Order By, so the three
                    ' always agree.
                    Dim mCode As String = If(RadioButton28.Checked, "o.Electronic_code,o.Electronic_part", "o.Electronic_brandcode,o.Electronic_brand")
                    mySqlStr = "Select " & mCode & ", Count(o.Electronic_SN) As Amount, Sum(o.Electronic_price) As Sumprice "
                    mySqlStr = mySqlStr & " From Electronic o Inner Join " & CardSql() & " On o.Refproduct=h.Contractno "
                    mySqlStr = mySqlStr & " Where Year(h.Days)=" & SqlParam(mParams, iYear) & " "
                    ' Index 0 of the card status combo means no status filter; other entries match
                    ' h.Cardstatus on their first character.
                    If ComboCardstatus.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And h.Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Group By " & mCode & " Order By " & mCode
                    mFile = If(RadioButton28.Checked, "Rep_electronicstockbyanalysispart", "Rep_electronicstockbyanalysisbrand")
                    mTitle = If(RadioButton28.Checked, RadioButton28, RadioButton29).Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text & "  " & LbCardstatus.Text & ": " & ComboCardstatus.Text
                End If
            End If

            ' The adapter type has to match the connection type created above, because its command
            ' is built on myConn.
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
            ' Runs only after the SQL text is complete, since each SqlParam call made while
            ' building it added one value to mParams.
            SetSqlParams(myAdapter.SelectCommand, mParams)

            mDataset = New DataSet
            ' The result table is named Electronic on every tab, the aggregate queries included,
            ' so the empty check below reads the table by that name.
            myAdapter.Fill(mDataset, "Electronic")

            ' Only the preview stops on an empty result; the designer opens even with no rows.
            ' Finally still runs after this Exit Sub and closes the connection again.
            If mChkprintdata = "P" Then
                If mDataset.Tables("Electronic").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The .mrt file is looked up in myReportPath under the name built above.
            myRpt.Load(myReportPath & "\" & mFile & ".mrt")
            myRpt.Compile()
            ' Report variables are set after Compile. Every report this form loads gets the same
            ' five names.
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
            ' A failure in opening, querying, loading or showing ends here with the exception text
            ' appended to mErrorMsg; nothing is retried.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            ' Runs on success, on error and on the early exit alike, restoring the cursor and
            ' closing the connection.
            myConn.Close()
        End Try
    End Sub

    ''' <summary>The contracts of the three card tables, as one table h (Contractno, Days, Cardstatus).</summary>
    Private Function CardSql() As String
        ' Union All stacks the three tables without removing equal rows. Every analysis query
        ' expects the alias h and these three column names.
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
    ''' mCommand is declared Object, so Parameters and AddWithValue are resolved at run time and
    ''' serve the OleDb, SqlClient and MySQL commands alike.
    ''' </summary>
    Private Sub SetSqlParams(ByVal mCommand As Object, ByVal mParams As List(Of Object))
        Dim ip As Integer
        ' Clearing first leaves the command holding only this call's values.
        mCommand.Parameters.Clear()
        For ip = 0 To mParams.Count - 1
            ' The names @p0, @p1 and so on match the placeholders SqlParam returned. For OleDb the
            ' SQL text carries only ?, so the order of adding gives each mark its value.
            mCommand.Parameters.AddWithValue("@p" & ip.ToString(), mParams(ip))
        Next
    End Sub
End Class
