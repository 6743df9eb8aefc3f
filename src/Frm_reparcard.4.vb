Imports MySql.Data.MySqlClient
Partial Public Class Frm_reparcard
    ''' <summary>
    ''' Builds the report of the checked option on the tab shown, then previews it when
    ''' mChkprintdata is "P" and opens the designer for any other value. Tab 0 lists the contracts
    ''' (Arcardhead), tab 1 their instalments (View_arcard) with the same filters in the boxes ending
    ''' in 2, and tab 2 sums them for the year, day or card status given.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim mDataset As DataSet
        Dim mySqlStr As String = ""
        Dim myRpt As Stimulsoft.Report.StiReport
        Dim mFile As String = ""
        Dim mCondition As String = ""
        Dim mTitle As String = ""
        Dim mParams As New List(Of Object)
        ' Tabs 0 and 1 share one builder for their lists; any other tab builds one of the
        ' summaries.
        Dim mTab As Integer = TabControl.SelectedIndex
        ' mOption ends as the index of the checked button. The same index selects both the title
        ' and the entry of mName used in the file name.
        Dim mOption As Integer = -1
        Dim k As Integer
        Dim iYear As Integer
        ' Options in the same place on tab 0 and tab 1 make the same report, on the contracts or on
        ' their instalments.
        Dim mRadio() As RadioButton
        ' The file name is built from these suffixes. For example, tab 0 with option 0 gives
        ' "Rep_arcardbydays", and tab 1 with option 4 gives "Rep_arcardbydetailcontract".
        Dim mName() As String = {"days", "cardstatus", "idcard", "stgroup", "contract", "dateline", "person", "sale", "zone", "taxcalctype"}
        ' The filter controls are picked for the tab shown, so one block of SQL building serves
        ' both tab 0 and tab 1.
        Dim TxtBegin As DevExpress.XtraEditors.DateEdit = If(mTab = 0, Txtdaybegin, Txtdaybegin2)
        Dim TxtEnd As DevExpress.XtraEditors.DateEdit = If(mTab = 0, Txtdayend, Txtdayend2)
        Dim TxtCodeA As TextBox = If(mTab = 0, TxtCode1, TxtCode12)
        Dim TxtCodeB As TextBox = If(mTab = 0, TxtCode2, TxtCode22)
        Dim CmbArtype As ComboBox = If(mTab = 0, ComboArtype, ComboArtype2)
        Dim CmbCardstatus As ComboBox = If(mTab = 0, ComboCardstatus, ComboCardstatus2)
        Dim CmbStgroup As ComboBox = If(mTab = 0, ComboStgroup, ComboStgroup2)
        Dim CmbTaxcalctype As ComboBox = If(mTab = 0, ComboTaxcalctype, ComboTaxcalctype2)
        ' mDays and mCodes are the condition texts for the date-range and code-range options,
        ' built from that tab's labels.
        Dim mDays As String = If(mTab = 0, LbBeginday, LbBeginday2).Text & ": " & TxtBegin.Text & "  " & If(mTab = 0, LbEndday, LbEndday2).Text & ": " & TxtEnd.Text & "  "
        Dim mCodes As String = If(mTab = 0, LbBegincode, LbBegincode2).Text & ": " & TxtCodeA.Text & "  " & If(mTab = 0, LbEndcode, LbEndcode2).Text & ": " & TxtCodeB.Text & "  "

        If mTab = 0 Then
            mRadio = {RadioButton1, RadioButton2, RadioButton3, RadioButton4, RadioButton5, RadioButton6, RadioButton7, RadioButton8, RadioButton9, RadioButton26}
        Else
            mRadio = {RadioButton10, RadioButton11, RadioButton12, RadioButton13, RadioButton14, RadioButton15, RadioButton16, RadioButton17, RadioButton18, RadioButton27}
        End If
        For k = 0 To mRadio.Length - 1
            If mRadio(k).Checked = True Then mOption = k
        Next

        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is created here. The command is built later together with the
        ' adapter.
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

            If mTab < 2 Then
                ' The base condition on Contractno lets every filter that follows simply begin
                ' with " And ".
                mySqlStr = "Select * From " & If(mTab = 0, "Arcardhead", "View_arcard") & " Where Contractno <> '' "
                mTitle = mRadio(mOption).Text
                mFile = "Rep_arcardby" & If(mTab = 0, "", "detail") & mName(mOption)
                Select Case mOption
                    ' Options 0 and 9 filter on the contract day. Option 9 adds the tax
                    ' calculation type, taken as the first character of its combo text. Option 1
                    ' has no case of its own: its filtering comes from the shared card-status
                    ' filter below.
                    Case 0, 9
                        mySqlStr = mySqlStr & " And Days Between " & SqlParam(mParams, TxtBegin.DateTime.Date) & " And " & SqlParam(mParams, TxtEnd.DateTime.Date) & " "
                        mCondition = mDays
                        If mOption = 9 Then
                            mySqlStr = mySqlStr & " And Taxcalctype=" & SqlParam(mParams, Mid(CmbTaxcalctype.Text, 1, 1)) & " "
                            mCondition = mCondition & If(mTab = 0, LbTaxcalctype, LbTaxcalctype2).Text & ": " & CmbTaxcalctype.Text & "  "
                        End If
                    Case 2
                        mySqlStr = mySqlStr & CodeSql(mParams, "IDCard", TxtCodeA.Text, TxtCodeB.Text)
                        mCondition = mCodes
                    Case 3
                        mySqlStr = mySqlStr & " And Stgroup=" & SqlParam(mParams, Mid(CmbStgroup.Text, 1, 1)) & " "
                        mCondition = If(mTab = 0, LbType, LbType2).Text & ": " & CmbStgroup.Text & "  "
                    Case 4
                        ' An empty contract number applies no contract filter.
                        If TxtCodeA.Text <> "" Then mySqlStr = mySqlStr & " And Contractno=" & SqlParam(mParams, TxtCodeA.Text) & " "
                        mCondition = If(mTab = 0, LbContractno, LbContractno2).Text & ": " & TxtCodeA.Text & "  "
                    Case 5
                        ' A contract runs out on the due date of its last instalment.
                        mySqlStr = mySqlStr & " And Contractno In (Select Contractno From Arcarddetail Group By Contractno "
                        mySqlStr = mySqlStr & " Having Max(Dateline) Between " & SqlParam(mParams, TxtBegin.DateTime.Date) & " And " & SqlParam(mParams, TxtEnd.DateTime.Date) & ") "
                        mCondition = mDays
                    Case 6
                        mySqlStr = mySqlStr & CodeSql(mParams, "Personcode", TxtCodeA.Text, TxtCodeB.Text)
                        mCondition = mCodes
                    Case 7
                        mySqlStr = mySqlStr & CodeSql(mParams, "Salecode", TxtCodeA.Text, TxtCodeB.Text)
                        mCondition = mCodes
                    Case 8
                        mySqlStr = mySqlStr & CodeSql(mParams, "Zonecode", TxtCodeA.Text, TxtCodeB.Text)
                        mCondition = mCodes
                End Select
                ' Every option but the hirer-code range also offers the tax and card-status
                ' filters: "ALL" (index 0 and index 7) applies none.
                If mOption <> 2 Then
                    ' For option 1, mCondition is still empty at this point, so the report shows
                    ' only the tax and status texts.
                    If CmbArtype.SelectedIndex <> 0 Then mySqlStr = mySqlStr & " And Artype=" & SqlParam(mParams, Mid(CmbArtype.Text, 1, 1)) & " "
                    If CmbCardstatus.SelectedIndex <> 7 Then mySqlStr = mySqlStr & " And Cardstatus=" & SqlParam(mParams, Mid(CmbCardstatus.Text, 1, 1)) & " "
                    mCondition = mCondition & If(mTab = 0, LbTranstax, LbTranstax2).Text & ": " & CmbArtype.Text & "  " & If(mTab = 0, LbStatus, LbStatus2).Text & ": " & CmbCardstatus.Text
                End If
                ' Instalment lists are sorted by contract, then by instalment number.
                mySqlStr = mySqlStr & If(mTab = 0, " Order By Contractno ", " Order By Contractno,Item ")
            Else
                ' The year is read only while its box is shown; otherwise iYear stays 0. A year
                ' above 2500 is reduced by 543, so 2566 becomes 2023. Text that is not a number
                ' raises an error, which the Catch block shows.
                If TxtYear.Visible = True Then
                    iYear = CInt(TxtYear.Text)
                    If iYear > 2500 Then iYear = iYear - 543
                End If
                If RadioButton19.Checked = True Then
                    ' Gives one row per month of the contract day in that year, with the number of
                    ' contracts and the sums of Loan, Interesting and Totalall.
                    mySqlStr = "Select Month(Days) As Months, Count(Contractno) As Amount, Sum(Loan) As Sumloan, Sum(Interesting) As Suminteresting, "
                    mySqlStr = mySqlStr & " Sum(Totalall) As Sumtotalall From Arcardhead Where Year(Days)=" & SqlParam(mParams, iYear) & " "
                    mySqlStr = mySqlStr & " Group By Month(Days) Order By Month(Days) "
                    mFile = "Rep_arcardbyanalysisyear"
                    mTitle = RadioButton19.Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text
                ElseIf RadioButton20.Checked = True Then
                    ' How many running contracts owe one, two, ... instalments due by the day given.
                    mySqlStr = "Select Itemremain, Count(Contractno) As Amount From (Select Contractno, Count(Item) As Itemremain From View_arcard "
                    mySqlStr = mySqlStr & " Where Status='N' And Cardstatus='1' And Dateline <= " & SqlParam(mParams, TxtDay.DateTime.Date) & " "
                    mySqlStr = mySqlStr & " Group By Contractno) t Group By Itemremain Order By Itemremain "
                    mFile = "Rep_arcardbyanalysisitem"
                    mTitle = RadioButton20.Text
                    mCondition = LbDay.Text & ": " & TxtDay.Text
                ElseIf RadioButton21.Checked = True Then
                    ' Gives one row per month of the due date in that year, with the number of
                    ' instalments and their Paymoney.
                    mySqlStr = "Select Month(Dateline) As Months, Count(Item) As Amount, Sum(Paymoney) As Paymoneys From View_arcard "
                    mySqlStr = mySqlStr & " Where Year(Dateline)=" & SqlParam(mParams, iYear) & " Group By Month(Dateline) Order By Month(Dateline) "
                    mFile = "Rep_arcardbyanalysisincome"
                    mTitle = RadioButton21.Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text
                ElseIf RadioButton22.Checked = True Then
                    ' This summary has no filter, and its condition text stays empty.
                    mySqlStr = "Select Status, Count(Item) As Amount, Sum(Paymoney) As Paymoneys From View_arcard Group By Status Order By Status "
                    mFile = "Rep_arcardbyanalysispayment"
                    mTitle = RadioButton22.Text
                ElseIf RadioButton23.Checked = True Then
                    ' Status 'Y' instalments of the chosen card status, grouped by the year and
                    ' month of Daypay.
                    mySqlStr = "Select Year(Daypay) As Years, Month(Daypay) As Months, Count(Item) As Amount, Sum(Paymoney) As Paymoneys From View_arcard "
                    mySqlStr = mySqlStr & " Where Status='Y' And Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus3.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Group By Year(Daypay), Month(Daypay) Order By Year(Daypay), Month(Daypay) "
                    mFile = "Rep_arcardbyanalysisrecv"
                    mTitle = RadioButton23.Text
                    mCondition = LbStatus3.Text & ": " & ComboCardstatus3.Text
                ElseIf RadioButton24.Checked = True Then
                    mySqlStr = "Select Month(Days) As Months, Count(Contractno) As Amount From Arcardhead "
                    mySqlStr = mySqlStr & " Where Year(Days)=" & SqlParam(mParams, iYear) & " And Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus3.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Group By Month(Days) Order By Month(Days) "
                    mFile = "Rep_arcardbyanalysiscardstatus"
                    mTitle = RadioButton24.Text
                    mCondition = LbYear.Text & ": " & TxtYear.Text & "  " & LbStatus3.Text & ": " & ComboCardstatus3.Text
                ElseIf RadioButton25.Checked = True Then
                    ' Counts the contracts of the chosen card status in each Stgroup.
                    mySqlStr = "Select Stgroup, Count(Contractno) As Amount From Arcardhead Where Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus3.Text, 1, 1)) & " "
                    mySqlStr = mySqlStr & " Group By Stgroup Order By Stgroup "
                    mFile = "Rep_arcardbyanalysisstgroup"
                    mTitle = RadioButton25.Text
                    mCondition = LbStatus3.Text & ": " & ComboCardstatus3.Text
                End If
            End If

            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    ' The command gets only the SQL here. SetSqlParams then attaches the values
                    ' collected in mParams.
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(mySqlStr, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(mySqlStr, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySqlStr, myConn)
            End Select
            SetSqlParams(myAdapter.SelectCommand, mParams)

            mDataset = New DataSet
            ' The table is named View_arcard for tab 1 and Arcardhead for every other tab,
            ' including the summaries. These are the names the templates read.
            myAdapter.Fill(mDataset, If(mTab = 1, "View_arcard", "Arcardhead"))

            If mChkprintdata = "P" Then
                ' An empty result only stops the preview. The designer still opens, with no data.
                If mDataset.Tables(0).Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' The connection is closed here before leaving, and the Finally block closes
                    ' it again.
                    myConn.Close()
                    Exit Sub
                End If
            End If

            myRpt.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The report is compiled before its variables are set, then the dataset is registered.
            myRpt.Load(myReportPath & "\" & mFile & ".mrt")
            myRpt.Compile()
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
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A code range: both boxes give Between, one box an exact match, none no filter.
    ''' </summary>
    Private Function CodeSql(ByVal mParams As List(Of Object), ByVal mField As String, ByVal mBegin As String, ByVal mEnd As String) As String
        ' Example: begin "A" and end "C" give Between "A" and "C". If only the end holds "C", the
        ' concatenation of an empty begin with "C" gives an exact match on "C".
        If mBegin <> "" And mEnd <> "" Then
            Return " And " & mField & " Between " & SqlParam(mParams, mBegin) & " And " & SqlParam(mParams, mEnd) & " "
        ElseIf mBegin <> "" Or mEnd <> "" Then
            Return " And " & mField & "=" & SqlParam(mParams, mBegin & mEnd) & " "
        End If
        Return ""
    End Function

    Private Function SqlParam(ByVal mParams As List(Of Object), ByVal mValue As Object) As String
        ' The value's position in the list gives its placeholder: the first value is @p0. With
        ' OleDb every placeholder is "?", so the list order must follow the order of the SQL text.
        mParams.Add(mValue)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & (mParams.Count - 1).ToString()
    End Function

    Private Sub SetSqlParams(ByVal mCommand As Object, ByVal mParams As List(Of Object))
        Dim ip As Integer
        ' The names "@p" plus the index match those SqlParam returned. OleDb ignores the names and
        ' binds by position, so the list order must equal the order of the "?" placeholders.
        mCommand.Parameters.Clear()
        For ip = 0 To mParams.Count - 1
            mCommand.Parameters.AddWithValue("@p" & ip.ToString(), mParams(ip))
        Next
    End Sub
End Class
