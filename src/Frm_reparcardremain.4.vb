' PrintData builds one of seven Stimulsoft reports from View_arcard and related views, chosen by
' whichever of RadioButton1 to RadioButton7 is checked, then previews it or opens it in the
' designer. Most blocks first fill an empty, typed DataTable from a template query. They then
' compute report rows in code, using the form's grid as a cursor over per-contract query results
' and appending one row per contract. QueryParamMark and AddQueryParam together supply parameter
' syntax for the code filters across OLE DB, SQL Server and MySQL connections. The connection,
' command, reader and adapter come from outside PrintData and are reused by every block, so each
' reader is closed before the next command runs.
Partial Public Class Frm_reparcardremain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does all its work in one Try block: a rights check, a connection opened from mySTRConn, then
    ''' one block per checked radio button that builds Mydataset, loads its .mrt layout and hands
    ''' the data to the report. An mChkprintdata of "P" previews the report with Show; any other
    ''' value opens the Stimulsoft designer, and only in the "P" case does an empty result stop the
    ''' method with mNotFoundMsg. Any exception is shown with mErrorMsg, and Finally restores the
    ''' cursor and closes myConn, also after an Exit Sub inside Try.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim Sumpay As Decimal
        Dim mSumservice As Decimal
        Dim mSumdeposit As Decimal
        Dim Mydataset As DataSet
        Dim mCommand As String
        Dim mReportFile As String
        Dim MyReport As Stimulsoft.Report.StiReport
        Dim mContractno As String
        Dim mTable As DataTable
        Dim mypayset As DataSet
        ' Each of the three contract arrays is declared with upper bound 10000, so it holds at
        ' most 10001 contract numbers; a longer list from the database raises an index error,
        ' which the Catch block shows as a message, and no report appears.
        Dim Arrreportno(10000) As String
        Dim Sumpay1 As Decimal
        Dim mrowdataPay As DataRow
        Dim mContract1 As String
        Dim Arrreportno1(10000) As String
        Dim Sumpay2 As Decimal
        Dim mrowdataPay2 As DataRow
        Dim Arrreportno2(10000) As String
        Dim mrowdataPay3 As DataRow
        Dim mContract2 As String
        Dim mDate1 As Date
        Dim mrowdataPay5 As DataRow
        Dim mContract6 As String
        Dim mrowdataPay6 As DataRow
        Dim mItem2 As Decimal
        Dim mrowdataPay4 As DataRow
        Dim mContract3 As String
        Dim mItem3 As Integer
        Dim ex As Exception
        Dim mItem4 As String
        Dim K As Integer


        ' The rights flags are checked before any database work: printing needs mCanprint and
        ' designing needs mCandesign to be anything but "N", otherwise the method returns at once
        ' without a message.
        If mChkprintdata = "P" Then                                                               'เช็คก่อนพิมพ์ข้อมูล
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' A fresh connection object matching myDatabasetype replaces myConn on each call; for any
        ' other value myConn keeps whatever object it already held. The adapters built later
        ' follow the same three-way choice, so connection and adapter types agree.
        Select Case myDatabasetype
            Case ConnState.SQLOLE
                myConn = New OleDb.OleDbConnection
            Case ConnState.SQL
                myConn = New SqlClient.SqlConnection
            Case ConnState.MySQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        mCommand = ""                                                                           'เก็บ Statement
        MyReport = New Stimulsoft.Report.StiReport                                                    'เหมือน Crystal Report
        Try
            ' The wait cursor is set inside Try so that the Finally block restores it on every way
            ' out, including errors and the early exits for empty previews.
            Cursor.Current = Cursors.WaitCursor                                                 'Set Cursor ให้เป็น hour glass
            With myConn
                ' Closing first lets the connection string be assigned, since it can only be
                ' changed on a closed connection; most report blocks repeat this close and reopen
                ' before their own queries.
                If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                .Open()                                                                         'เปิดฐานข้อมูล
            End With


            ' By-date report: one row per contract whose View_arcard rows fall between the two
            ' date boxes, holding its summed Status 'N' amounts, the adjustment from CalAdj,
            ' service charges, deposits and a grand total.
            If RadioButton1.Checked = True Then
                ' Only the path is set here; the layout is loaded after the data is built, so a
                ' layout file that cannot be read surfaces from MyReport.Load through the Catch
                ' block.
                mReportFile = myReportPath & "\Rep_arcardremainbydateline.mrt"           'ถ้าต้องการออกแบบรายงาน
                With myConn
                    If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                    .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                    .Open()                                                                         'เปิดฐานข้อมูล
                End With

                ' This template query gives mTable its column names and types; data rows arrive
                ' only for a contract numbered literally 'Blank'. Each alias copies a source
                ' column's type: Artels is typed like Arname, and Adjmoney, Servicemoney,
                ' Depositmoney and Totalalls like Paymoney, so the amounts written later fit that
                ' type.
                mCommand = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, "
                mCommand = mCommand & " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, "
                mCommand = mCommand & " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes "
                mCommand = mCommand & " From View_arcard  Where Contractno='Blank'"
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                ' mTable is the very table inside Mydataset, so the rows added to it below are
                ' what RegData later gives the report under the table name View_arcard.
                mTable = Mydataset.Tables("View_arcard")
                mContractno = ""
                ' The four conditions cover every pairing of the two combos and exclude each
                ' other, so exactly one builds mCommand: Cardstatus index 7 drops the status
                ' filter and Artype index 0 drops the type filter. For example, index 7 with index
                ' 0 lists contracts by date alone.
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    ' Mid(...,1,1) takes only the first character of the combo text as the stored
                    ' code, so each list entry must begin with its code; an empty combo text gives
                    ' '' and matches only empty codes.
                    mCommand = mCommand & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & " Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mCommand = mCommand & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' And "
                    mCommand = mCommand & "Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " Group By Contractno Order By Contractno "
                End If

                ' myCmd serves the contract list and all the small lookups below; only CommandText
                ' changes between them, and each lookup's reader is closed before the next
                ' ExecuteReader.
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' i is not declared in this method; it is reset here and afterwards holds the
                ' count of contract numbers read, which bounds the x loop below.
                i = 0
                Do While mySqldr.Read
                    Arrreportno(i) = mySqldr.Item("Contractno")
                    i = i + 1
                Loop
                ' The reader must be closed before the adapter or myCmd runs another query on the
                ' same connection, because an open reader blocks further commands on a SqlClient
                ' or MySQL connection.
                mySqldr.Close()
                ' One pass per listed contract. mTotalAdjmoney and Sumpay are reset first so no
                ' amounts carry over from the previous contract; mSumservice and mSumdeposit are
                ' overwritten by the lookups further down.
                For x = 0 To i - 1
                    mTotalAdjmoney = 0
                    Sumpay = 0


                    ' The detail query for each contract repeats the same combo pairing and
                    ' filters that put the contract on the list, so only the date window and the
                    ' Status and contract filters differ from the list query.
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                        mCommand = "Select  *  From View_arcard "
                        ' The contract list above is picked with the on-screen begin date, but
                        ' this detail query starts at myDatebegin. Amounts are therefore summed
                        ' from myDatebegin up to the end date. Only rows with Status 'N' are read,
                        ' while the list query has no Status filter, so a contract whose rows in
                        ' range carry no Status 'N' gets no report row. Order By Item sets the
                        ' order the grid walk below depends on.
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno(x) & "' "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno(x) & "' "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno(x) & "' "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno(x) & "' "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If

                    ' A new adapter is built for each contract. Fill runs on the already open
                    ' myConn and, because it finds the connection open, leaves it open for the
                    ' lookups that follow.
                    Select Case myDatabasetype
                        Case ConnState.SQLOLE
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                        Case ConnState.SQL
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                        Case ConnState.MySQL
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                    End Select
                    mypayset = New DataSet                                                         'เรียกใช้ DataSet
                    myAdapter.Fill(mypayset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp

                    ' Binding the detail rows to GridControl lets the code walk them through
                    ' GridView's focused row instead of indexing the table; Order By Item means
                    ' the first grid row has the lowest Item and the last the highest.
                    GridControl.DataSource = mypayset.Tables("View_arcard")
                    ' NewRow only makes a row with mTable's schema; it joins the table at
                    ' Rows.Add, so a contract whose detail query returns nothing gets no report
                    ' row.
                    mrowdataPay = mTable.NewRow
                    If GridView.RowCount > 0 Then
                        ' Header fields come from the last row, the one with the highest Item in
                        ' the window: for Items 4, 5 and 6, Datelines is the Dateline of Item 6.
                        ' Arnames joins Artitle and Arname with one space.
                        GridView.MoveLast()
                        mrowdataPay.Item("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mContractno = GridView.GetFocusedRowCellValue("Contractno")
                        mrowdataPay.Item("Contractnos") = mContractno
                        mrowdataPay.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        mrowdataPay.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        ' mCardFinetype is set from the contract's last row before CalAdj runs in
                        ' the loop below, and it keeps that value after this method returns.
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        ' The phone number comes from Arhistory by the row's IDCard; only the
                        ' first matching row is read, and with no match Artels is the empty
                        ' string.
                        mCommand = "Select  *  From Arhistory "
                        mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        ' Read is called before HasRows is tested; when rows exist the reader sits
                        ' on the first one, so Item("Artel") reads that row.
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mrowdataPay.Item("Artels") = mySqldr.Item("Artel")
                        Else
                            mrowdataPay.Item("Artels") = ""
                        End If
                        mySqldr.Close()
                        ' MoveFirst resets the focus for the walk; each pass reads the focused row
                        ' and MoveNext steps on, so the loop visits every row once in Item order.
                        GridView.MoveFirst()
                        For j = 0 To GridView.RowCount - 1

                            ' mItem ends as the row count: after three rows Itemremain is 3, the
                            ' number of Status 'N' rows found for the contract in the window.
                            mItem = j + 1
                            mrowdataPay.Item("Itemremain") = mItem

                            ' Sumpay is a running total and Paymoneys is overwritten each pass, so
                            ' it ends as the full sum: rows of 100, 200 and 150 give 450. A null
                            ' Paymoney cannot be converted to Decimal and raises an error that the
                            ' Catch block reports.
                            Sumpay = Sumpay + GridView.GetFocusedRowCellValue("Paymoney")
                            mrowdataPay.Item("Paymoneys") = Sumpay
                            ' CalAdj runs once per row while that row has the focus, with the end
                            ' date as argument; whatever it leaves in mTotalAdjmoney after the
                            ' last row becomes Adjmoney and enters Totalalls.
                            Call CalAdj(Txtdayend.DateTime)

                            mrowdataPay.Item("Adjmoney") = mTotalAdjmoney

                            GridView.MoveNext()
                        Next

                        '-------------------------------------------------

                        mCommand = "Select  Sum(Total) As Totals From View_service "
                        ' Service charges are summed over the whole contract where Cardtype is '1'
                        ' and Status is 'N', with no date filter, unlike the instalment amounts
                        ' above.
                        mCommand = mCommand & " Where Contractno ='" & mContractno & "'  And Cardtype='1' "

                        mCommand = mCommand & " And Status ='N' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' An aggregate with no Group By returns one row even when nothing matches,
                        ' so HasRows is true and an unmatched contract reaches the DBNull branch
                        ' and gets 0.
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Totals")) = False Then
                                mSumservice = mySqldr.Item("Totals")
                            Else
                                mSumservice = 0
                            End If
                            mrowdataPay.Item("Servicemoney") = mSumservice
                        Else
                            mrowdataPay.Item("Servicemoney") = 0.0
                        End If
                        mySqldr.Close()

                        ' The deposit lookup follows the service pattern, reading
                        ' Sum(Depositremain) for the contract with Cardtype '1' and Status 'N',
                        ' again with no date filter.
                        mCommand = "Select  Sum(Depositremain) As Depositremains From View_deposit "
                        mCommand = mCommand & " Where Contractno ='" & mContractno & "'  And Cardtype='1' "

                        mCommand = mCommand & " And Status ='N' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Depositremains")) = False Then
                                mSumdeposit = mySqldr.Item("Depositremains")
                            Else
                                mSumdeposit = 0
                            End If
                            mrowdataPay.Item("Depositmoney") = mSumdeposit
                        Else
                            mrowdataPay.Item("Depositmoney") = 0.0
                        End If
                        mySqldr.Close()

                        ' Totalalls adds instalments, adjustment and services and takes off
                        ' deposits: Sumpay 450, adjustment 30, services 20 and deposit 100 give
                        ' 450 + 30 + 20 - 100 = 400.
                        mrowdataPay.Item("Totalalls") = Sumpay + mTotalAdjmoney + mSumservice - mSumdeposit
                        ' Rows are added in list order, which the contract query sorted by
                        ' Contractno, so the report receives them sorted by contract.
                        mTable.Rows.Add(mrowdataPay)
                    End If
                Next
                ' The empty check applies only to previewing; in design mode an empty table still
                ' reaches the designer. The connection is closed here, and Finally closes it again
                ' and restores the cursor after Exit Sub.
                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub                                                                         'จบการทำงาน
                    End If
                End If
                ' The layout is loaded and compiled before the variables are assigned, so the
                ' assignments below reach the compiled report that Show uses.
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB                  'Set ภาษา
                MyReport.Load(mReportFile)                                                        'โหลดไฟล์ที่ออกแบบแล้ว
                MyReport.Compile()                                                                'Compile รายงาน

                MyReport("Companyname") = myCompanyName                                           'ส่ง Report Variable ไปที่รายงาน
                MyReport("Printname") = myUserName
                ' ShowCondition prints the filters as label: value pairs from the form's labels
                ' and boxes, so the report shows the on-screen dates, not myDatebegin.
                MyReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "  " & LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & " : " & ComboArtype.Text
                ' RegData passes the whole DataSet; the layout finds the rows under the table name
                ' View_arcard given at Fill.
                MyReport.RegData(Mydataset)                                                'โหลตารางข้อมูลเข้าไปยังรายงาน
                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            '------------------------------------------------------------------------------------------

            If RadioButton2.Checked = True Then
                ' By-person report: the by-date logic with an added Personcode Like filter from
                ' TxtCode1, applied both to the contract list and to each contract's detail query.
                mReportFile = myReportPath & "\Rep_arcardremainbyperson.mrt"           'ถ้าต้องการออกแบบรายงาน
                With myConn
                    If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                    .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                    .Open()                                                                         'เปิดฐานข้อมูล
                End With

                mCommand = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, "
                mCommand = mCommand & " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, "
                mCommand = mCommand & " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes "
                mCommand = mCommand & " From View_arcard  Where Contractno='Blank'"
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                mTable = Mydataset.Tables("View_arcard")
                mContract1 = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    ' Personcode Like takes a parameter rather than inline text; the value bound
                    ' below wraps TxtCode1 in % signs, so code 12 matches 12, 120 and A12, and an
                    ' empty box gives %% which matches every non-null code.
                    mCommand = mCommand & " And Personcode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & " Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & "  And Personcode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Personcode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Personcode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    ' Parameters is cleared before the one code parameter is added, so nothing
                    ' left from an earlier query on myCmd gets bound to this text.
                    .Parameters.Clear()
                    AddQueryParam(myCmd, "code", "%" & TxtCode1.Text & "%")
                    mySqldr = .ExecuteReader
                End With
                i = 0
                Do While mySqldr.Read
                    Arrreportno1(i) = mySqldr.Item("Contractno")
                    i = i + 1
                Loop
                mySqldr.Close()
                ' Clearing again after the list query keeps the code parameter off the Arhistory,
                ' service and deposit lookups that reuse myCmd and whose text has no markers.
                myCmd.Parameters.Clear()
                For x = 0 To i - 1
                    mTotalAdjmoney = 0
                    Sumpay1 = 0

                    ' The same four combo pairings as the list query, written with the conditions
                    ' in another order; each adds the Personcode filter, so the detail rows match
                    ' both the person code and the contract.
                    If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex <> 7 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno1(x) & "' "
                        mCommand = mCommand & "  And Personcode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno1(x) & "' "
                        mCommand = mCommand & "  And Personcode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno1(x) & "' "
                        mCommand = mCommand & "  And Personcode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno1(x) & "' "
                        mCommand = mCommand & "  And Personcode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If

                    Select Case myDatabasetype
                        Case ConnState.SQLOLE
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                        Case ConnState.SQL
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                        Case ConnState.MySQL
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                    End Select
                    ' The parameter goes on the adapter's own SelectCommand, a new command per
                    ' contract, not on myCmd. With OLE DB the marker is ? and binding is by
                    ' position; there is a single marker, so the single parameter lines up with
                    ' it.
                    AddQueryParam(myAdapter.SelectCommand, "code", "%" & TxtCode1.Text & "%")
                    mypayset = New DataSet                                                         'เรียกใช้ DataSet
                    myAdapter.Fill(mypayset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp

                    GridControl.DataSource = mypayset.Tables("View_arcard")
                    mrowdataPay2 = mTable.NewRow
                    If GridView.RowCount > 0 Then
                        GridView.MoveLast()
                        mrowdataPay2.Item("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mContract1 = GridView.GetFocusedRowCellValue("Contractno")
                        mrowdataPay2.Item("Contractnos") = mContract1
                        mrowdataPay2.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        mrowdataPay2.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        mCommand = "Select  *  From Arhistory "
                        mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mrowdataPay2.Item("Artels") = mySqldr.Item("Artel")
                        Else
                            mrowdataPay2.Item("Artels") = ""
                        End If
                        mySqldr.Close()
                        GridView.MoveFirst()
                        For j = 0 To GridView.RowCount - 1

                            mItem = j + 1
                            mrowdataPay2.Item("Itemremain") = mItem

                            ' Sumpay1 plays the part Sumpay plays in the by-date report: reset per
                            ' contract and ending as the sum of the contract's Paymoney values.
                            Sumpay1 = Sumpay1 + GridView.GetFocusedRowCellValue("Paymoney")

                            mrowdataPay2.Item("Paymoneys") = Sumpay1
                            Call CalAdj(Txtdayend.DateTime)

                            mrowdataPay2.Item("Adjmoney") = mTotalAdjmoney

                            GridView.MoveNext()
                        Next

                        '-------------------------------------------------

                        mCommand = "Select  Sum(Total) As Totals From View_service "
                        mCommand = mCommand & " Where Contractno ='" & mContract1 & "' And Cardtype='1' "

                        mCommand = mCommand & " And Status ='N' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Totals")) = False Then
                                mSumservice = mySqldr.Item("Totals")
                            Else
                                mSumservice = 0
                            End If
                            mrowdataPay2.Item("Servicemoney") = mSumservice
                        Else
                            mrowdataPay2.Item("Servicemoney") = 0.0
                        End If
                        mySqldr.Close()

                        mCommand = "Select  Sum(Depositremain) As Depositremains From View_deposit "
                        mCommand = mCommand & " Where Contractno ='" & mContract1 & "'  And Cardtype='1' "

                        mCommand = mCommand & " And Status ='N' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Depositremains")) = False Then
                                mSumdeposit = mySqldr.Item("Depositremains")
                            Else
                                mSumdeposit = 0
                            End If
                            mrowdataPay2.Item("Depositmoney") = mSumdeposit
                        Else
                            mrowdataPay2.Item("Depositmoney") = 0.0
                        End If
                        mySqldr.Close()

                        ' Same total as the by-date report, built from Sumpay1: 450 + 30 + 20 -
                        ' 100 gives 400.
                        mrowdataPay2.Item("Totalalls") = Sumpay1 + mTotalAdjmoney + mSumservice - mSumdeposit
                        mTable.Rows.Add(mrowdataPay2)
                    End If
                Next
                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub                                                                         'จบการทำงาน
                    End If
                End If
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB                  'Set ภาษา
                MyReport.Load(mReportFile)                                                        'โหลดไฟล์ที่ออกแบบแล้ว
                MyReport.Compile()                                                                'Compile รายงาน

                MyReport("Companyname") = myCompanyName                                           'ส่ง Report Variable ไปที่รายงาน
                MyReport("Printname") = myUserName
                ' This ShowCondition adds the person label with TxtCode1 and mDes joined by a
                ' hyphen; mDes is read as it stands and is not set in this method.
                MyReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "  " & LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & ": " & ComboArtype.Text & "  " & LbPerson.Text & " : " & TxtCode1.Text & "-" & mDes
                MyReport.RegData(Mydataset)                                                'โหลตารางข้อมูลเข้าไปยังรายงาน
                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            '--------------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------------

            If RadioButton3.Checked = True Then
                ' By-zone report: the by-date logic filtered by Zonecode Like the TxtCode1
                ' pattern; it reuses mContractno rather than a separate contract variable.
                mReportFile = myReportPath & "\Rep_arcardremainbyzone.mrt"           'ถ้าต้องการออกแบบรายงาน
                With myConn
                    If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                    .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                    .Open()                                                                         'เปิดฐานข้อมูล
                End With

                mCommand = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, "
                mCommand = mCommand & " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, "
                mCommand = mCommand & " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes "
                mCommand = mCommand & " From View_arcard  Where Contractno='Blank'"
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                mTable = Mydataset.Tables("View_arcard")
                mContractno = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    ' Zone codes match through the same %code% pattern, bound once per query
                    ' through the code parameter.
                    mCommand = mCommand & "  And Zonecode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & "  And Zonecode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Zonecode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno From View_arcard "
                    mCommand = mCommand & "Where Dateline Between" & SeekDate(Txtdaybegin.DateTime) & " And " & SeekDate(Txtdayend.DateTime) & " And "
                    mCommand = mCommand & "Zonecode Like " & QueryParamMark("code") & " "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & "Group By Contractno Order By Contractno "
                End If

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mCommand
                    .Connection = myConn
                    .Parameters.Clear()
                    ' As in the by-person report, the list command gets exactly one code
                    ' parameter, cleared before and after so the later lookups run without it.
                    AddQueryParam(myCmd, "code", "%" & TxtCode1.Text & "%")
                    mySqldr = .ExecuteReader
                End With
                i = 0
                Do While mySqldr.Read
                    Arrreportno2(i) = mySqldr.Item("Contractno")
                    i = i + 1
                Loop
                mySqldr.Close()
                myCmd.Parameters.Clear()
                For x = 0 To i - 1
                    mTotalAdjmoney = 0
                    Sumpay2 = 0
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno2(x) & "' "
                        mCommand = mCommand & "  And Zonecode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno2(x) & "' "
                        mCommand = mCommand & "  And Zonecode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno2(x) & "' "
                        mCommand = mCommand & "  And Zonecode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If
                    If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                        mCommand = "Select  *  From View_arcard "
                        mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                        mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                        mCommand = mCommand & " And Contractno ='" & Arrreportno2(x) & "' "
                        mCommand = mCommand & "  And Zonecode Like " & QueryParamMark("code") & " "
                        mCommand = mCommand & " And Status ='N' "
                        mCommand = mCommand & " Order By Item "
                    End If

                    Select Case myDatabasetype
                        Case ConnState.SQLOLE
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                        Case ConnState.SQL
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                        Case ConnState.MySQL
                            myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                    End Select
                    ' Each detail adapter gets its own code parameter, bound to the one marker in
                    ' its text.
                    AddQueryParam(myAdapter.SelectCommand, "code", "%" & TxtCode1.Text & "%")
                    mypayset = New DataSet                                                         'เรียกใช้ DataSet
                    myAdapter.Fill(mypayset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp

                    GridControl.DataSource = mypayset.Tables("View_arcard")
                    mrowdataPay3 = mTable.NewRow
                    If GridView.RowCount > 0 Then
                        GridView.MoveLast()
                        mrowdataPay3.Item("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mContractno = GridView.GetFocusedRowCellValue("Contractno")
                        mrowdataPay3.Item("Contractnos") = mContractno
                        mrowdataPay3.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        mrowdataPay3.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        mCommand = "Select  *  From Arhistory "
                        mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mrowdataPay3.Item("Artels") = mySqldr.Item("Artel")
                        Else
                            mrowdataPay3.Item("Artels") = ""
                        End If
                        mySqldr.Close()
                        GridView.MoveFirst()
                        For j = 0 To GridView.RowCount - 1

                            mItem = j + 1
                            mrowdataPay3.Item("Itemremain") = mItem

                            ' Sumpay2 accumulates the zone detail rows: Paymoney values of 100 and
                            ' 250 leave Paymoneys at 350.
                            Sumpay2 = Sumpay2 + GridView.GetFocusedRowCellValue("Paymoney")

                            mrowdataPay3.Item("Paymoneys") = Sumpay2
                            Call CalAdj(Txtdayend.DateTime)

                            mrowdataPay3.Item("Adjmoney") = mTotalAdjmoney

                            GridView.MoveNext()
                        Next

                        '-------------------------------------------------

                        mCommand = "Select  Sum(Total) As Totals From View_service "
                        mCommand = mCommand & " Where Contractno ='" & mContractno & "'  And Cardtype='1' "

                        mCommand = mCommand & " And Status ='N' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Totals")) = False Then
                                mSumservice = mySqldr.Item("Totals")
                            Else
                                mSumservice = 0
                            End If
                            mrowdataPay3.Item("Servicemoney") = mSumservice
                        Else
                            mrowdataPay3.Item("Servicemoney") = 0.0
                        End If
                        mySqldr.Close()

                        mCommand = "Select  Sum(Depositremain) As Depositremains From View_deposit "
                        mCommand = mCommand & " Where Contractno ='" & mContractno & "'  And Cardtype='1' "
                        mCommand = mCommand & " And Status ='N' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Depositremains")) = False Then
                                mSumdeposit = mySqldr.Item("Depositremains")
                            Else
                                mSumdeposit = 0
                            End If
                            mrowdataPay3.Item("Depositmoney") = mSumdeposit
                        Else
                            mrowdataPay3.Item("Depositmoney") = 0.0
                        End If
                        mySqldr.Close()

                        ' Total for the zone row with the same formula: Sumpay2 350, no
                        ' adjustment, services 0 and deposit 50 give a Totalalls of 300.
                        mrowdataPay3.Item("Totalalls") = Sumpay2 + mTotalAdjmoney + mSumservice - mSumdeposit
                        mTable.Rows.Add(mrowdataPay3)
                    End If
                Next
                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub                                                                         'จบการทำงาน
                    End If
                End If
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB                  'Set ภาษา
                MyReport.Load(mReportFile)                                                        'โหลดไฟล์ที่ออกแบบแล้ว
                MyReport.Compile()                                                                'Compile รายงาน

                MyReport("Companyname") = myCompanyName                                           'ส่ง Report Variable ไปที่รายงาน
                MyReport("Printname") = myUserName
                ' The zone label takes the place of the person label; otherwise the condition text
                ' matches the by-person report.
                MyReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "  " & LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & ": " & ComboArtype.Text & "  " & LbZone.Text & " : " & TxtCode1.Text & "-" & mDes
                MyReport.RegData(Mydataset)                                                'โหลตารางข้อมูลเข้าไปยังรายงาน
                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            '--------------------------------------------------------------------------------------
            If RadioButton4.Checked = True Then
                ' Summary report: one row per grouped contract with the count and total of its
                ' Status 'N' rows in the window, its highest paid Item and the date that Item was
                ' paid.
                mReportFile = myReportPath & "\Rep_arcardremainbyall.mrt"           'ถ้าต้องการออกแบบรายงาน
                With myConn
                    If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                    .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                    .Open()                                                                         'เปิดฐานข้อมูล
                End With

                ' This template has a different schema: Payday, Item and Lastdaypay in place of
                ' the money columns of the first three reports, with Lastdaypay typed like
                ' Dateline.
                mCommand = " Select Contractno As Contractnos , Arname As Arnames, Arname As Artels, Payday As Payday, Artype As Artypes, "
                mCommand = mCommand & " Item As Itemremain, Paymoney As Paymoneys, Item As Item, Dateline As Lastdaypay  "
                mCommand = mCommand & " From View_arcard  Where Contractno='Blank'"
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                mTable = Mydataset.Tables("View_arcard")
                mContract2 = ""
                ' The same four combo pairings choose the filters; here the grouping is done in
                ' SQL, so no contract list or per-contract detail query is needed.
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    ' This window runs from myDatebegin to the begin-date box, Txtdaybegin, not to
                    ' Txtdayend. The ShowCondition text for this report shows only the begin date.
                    ' Grouping by contract and customer fields gives one row per contract:
                    ' Count(Item) is the number of Status 'N' instalments in the window and
                    ' Sum(Paymoney) is their total. There is no Order By, so rows follow the order
                    ' the database returns.
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdaybegin.DateTime) & " "
                    mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdaybegin.DateTime) & " "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdaybegin.DateTime) & " "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdaybegin.DateTime) & " "
                    mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If

                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                mypayset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(mypayset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                ' The grid now holds one row per group; a contract whose customer fields differ
                ' between its rows appears once for each distinct combination.
                GridControl.DataSource = mypayset.Tables("View_arcard")
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()

                    ' Each pass turns the focused grouped row into one report row, filling names,
                    ' phone, type, Payday, count, total and the last paid instalment.
                    For j = 0 To GridView.RowCount - 1

                        mrowdataPay5 = mTable.NewRow()
                        mContract2 = GridView.GetFocusedRowCellValue("Contractno")
                        mrowdataPay5.Item("Contractnos") = mContract2
                        mrowdataPay5.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")

                        ' Phone lookup by IDCard as in the other reports; the first Arhistory row
                        ' wins, and no match gives an empty Artels.
                        mCommand = "Select  *  From Arhistory "
                        mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mrowdataPay5.Item("Artels") = mySqldr.Item("Artel")
                        Else
                            mrowdataPay5.Item("Artels") = ""
                        End If
                        mySqldr.Close()
                        mrowdataPay5.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        mrowdataPay5.Item("Payday") = GridView.GetFocusedRowCellValue("Payday")
                        ' A null count or sum falls back to 0, so these two report cells are never
                        ' DBNull.
                        If Not IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = True Then


                            mrowdataPay5.Item("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                        Else
                            mrowdataPay5.Item("Itemremain") = 0
                        End If
                        If Not IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = True Then


                            mrowdataPay5.Item("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                        Else
                            mrowdataPay5.Item("Paymoneys") = 0
                        End If

                        ' The highest Item with Status 'Y' over the whole contract, with no date
                        ' filter, is taken as the last paid instalment; a contract with no such
                        ' row yields NULL, which becomes 0.
                        mCommand = "Select  Max(Item) As Items From View_arcard "
                        mCommand = mCommand & " Where Contractno ='" & mContract2 & "' "
                        mCommand = mCommand & " And Status ='Y' "

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        ' The aggregate returns one row, so Item is set on every report row, to 0
                        ' when nothing is paid.
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Items")) = False Then
                                mItem2 = mySqldr.Item("Items")
                            Else
                                mItem2 = 0
                            End If
                            mrowdataPay5.Item("Item") = mItem2
                        Else

                        End If
                        mySqldr.Close()

                        ' The paid row at that Item supplies Daypay as Lastdaypay. If no row
                        ' matches, Lastdaypay stays DBNull; a matching row with a null Daypay gets
                        ' the current date and time.
                        mCommand = "Select  Dateline,Daypay From View_arcard "
                        mCommand = mCommand & " Where Contractno ='" & mContract2 & "' "
                        mCommand = mCommand & " And Item =" & mItem2 & " "
                        mCommand = mCommand & " And Status ='Y' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Daypay")) = False Then
                                mDate1 = mySqldr.Item("Daypay")
                            Else
                                mDate1 = Date.Now
                            End If
                            mrowdataPay5.Item("Lastdaypay") = mDate1
                        Else

                        End If
                        mySqldr.Close()

                        ' Every grouped row is added here, whereas the by-item report keeps only
                        ' rows that pass its count test.
                        mTable.Rows.Add(mrowdataPay5)
                        GridView.MoveNext()
                    Next
                End If

                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub                                                                         'จบการทำงาน
                    End If
                End If
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB                  'Set ภาษา
                MyReport.Load(mReportFile)                                                        'โหลดไฟล์ที่ออกแบบแล้ว
                MyReport.Compile()                                                                'Compile รายงาน
                MyReport("Companyname") = myCompanyName                                           'ส่ง Report Variable ไปที่รายงาน
                MyReport("Printname") = myUserName
                MyReport("ShowCondition") = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & ": " & ComboArtype.Text
                MyReport.RegData(Mydataset)                                                'โหลตารางข้อมูลเข้าไปยังรายงาน
                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            If RadioButton5.Checked = True Then
                ' By-item report: the summary columns of the previous report, counted from
                ' myDatebegin to Txtdayend and kept only when the Status 'N' count stands in the
                ' ComboChk relation to TxtItem.
                mReportFile = myReportPath & "\Rep_arcardremainbyitem.mrt"           'ถ้าต้องการออกแบบรายงาน
                With myConn
                    If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                    .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                    .Open()                                                                         'เปิดฐานข้อมูล
                End With

                mCommand = " Select Contractno As Contractnos , Arname As Arnames, Arname As Artels, Payday As Payday, Artype As Artypes, "
                mCommand = mCommand & " Item As Itemremain, Paymoney As Paymoneys, Item As Item, Dateline As Lastdaypay  "
                mCommand = mCommand & " From View_arcard  Where Contractno='Blank'"
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                mTable = Mydataset.Tables("View_arcard")
                ' mItem4 holds TxtItem's value as a String; the comparisons below set it against
                ' the grid's Itemremain count.
                mItem4 = TxtItem.Value
                mContract3 = ""
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    ' This report's window runs from myDatebegin to Txtdayend. Count(Item) per
                    ' contract is the number of Status 'N' instalments in it.
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex = 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex <> 0 Then
                    mCommand = "Select  Contractno,IDCard,Artitle,Arname,Artype,Payday , Sum(Paymoney) As Paymoneys,Count(Item) As Itemremain  "
                    mCommand = mCommand & "  From View_arcard Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(Txtdayend.DateTime) & " "
                    mCommand = mCommand & " And Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Status ='N' "
                    mCommand = mCommand & " Group By Contractno,IDCard,Artitle,Arname,Artype,Payday  "
                End If
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                mypayset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(mypayset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                GridControl.DataSource = mypayset.Tables("View_arcard")
                ' If the grouped query returns nothing, no rows are added, and a preview stops at
                ' the empty check further down.
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()

                    For j = 0 To GridView.RowCount - 1

                        ' A row is made for every grouped contract, but it joins mTable only
                        ' inside a passing comparison; a rejected row is dropped.
                        mrowdataPay4 = mTable.NewRow()
                        ' ComboChk picks the comparison: index 0 keeps counts below TxtItem, 1
                        ' above and 2 equal. With TxtItem 3 and contracts counting 2, 3 and 5,
                        ' index 0 keeps the 2, index 1 the 5 and index 2 the 3; any other index
                        ' adds no rows.
                        If ComboChk.SelectedIndex = 0 Then
                            ' The three branches differ only in this test; each builds the row the
                            ' same way and ends with its own Rows.Add.
                            If GridView.GetFocusedRowCellValue("Itemremain") < mItem4 Then
                                mContract3 = GridView.GetFocusedRowCellValue("Contractno")
                                mrowdataPay4.Item("Contractnos") = mContract3
                                mrowdataPay4.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")

                                mCommand = "Select  *  From Arhistory "
                                mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    mrowdataPay4.Item("Artels") = mySqldr.Item("Artel")
                                Else
                                    mrowdataPay4.Item("Artels") = ""
                                End If
                                mySqldr.Close()
                                mrowdataPay4.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                                mrowdataPay4.Item("Payday") = GridView.GetFocusedRowCellValue("Payday")
                                If Not IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = True Then


                                    mrowdataPay4.Item("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                                Else
                                    mrowdataPay4.Item("Itemremain") = 0
                                End If
                                If Not IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = True Then
                                    mrowdataPay4.Item("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                                Else
                                    mrowdataPay4.Item("Paymoneys") = 0
                                End If
                                ' Highest paid Item for the contract over all dates; the NULL from
                                ' a contract with nothing paid becomes 0.
                                mCommand = "Select  Max(Item) As Items From View_arcard "
                                mCommand = mCommand & " Where Contractno ='" & mContract3 & "' "
                                mCommand = mCommand & " And Status ='Y' "

                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("Items")) = False Then
                                        mItem2 = mySqldr.Item("Items")
                                    Else
                                        mItem2 = 0
                                    End If
                                    mrowdataPay4.Item("Item") = mItem2
                                Else

                                End If
                                mySqldr.Close()

                                ' Lastdaypay comes from the paid row at that Item; no match leaves
                                ' it DBNull, and a null Daypay gives the current date and time.
                                mCommand = "Select  Dateline,Daypay From View_arcard "
                                mCommand = mCommand & " Where Contractno ='" & mContract3 & "' "
                                mCommand = mCommand & " And Item =" & mItem2 & " "
                                mCommand = mCommand & " And Status ='Y' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("Daypay")) = False Then
                                        mDate1 = mySqldr.Item("Daypay")
                                    Else
                                        mDate1 = Date.Now
                                    End If
                                    mrowdataPay4.Item("Lastdaypay") = mDate1
                                Else

                                End If
                                mySqldr.Close()
                                mTable.Rows.Add(mrowdataPay4)
                            End If
                        End If
                        ' Index 1: the same row building as above, for counts greater than
                        ' TxtItem.
                        If ComboChk.SelectedIndex = 1 Then
                            If GridView.GetFocusedRowCellValue("Itemremain") > mItem4 Then
                                mContract3 = GridView.GetFocusedRowCellValue("Contractno")
                                mrowdataPay4.Item("Contractnos") = mContract3
                                mrowdataPay4.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")

                                mCommand = "Select  *  From Arhistory "
                                mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    mrowdataPay4.Item("Artels") = mySqldr.Item("Artel")
                                Else
                                    mrowdataPay4.Item("Artels") = ""
                                End If
                                mySqldr.Close()
                                mrowdataPay4.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                                mrowdataPay4.Item("Payday") = GridView.GetFocusedRowCellValue("Payday")
                                If Not IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = True Then


                                    mrowdataPay4.Item("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                                Else
                                    mrowdataPay4.Item("Itemremain") = 0
                                End If
                                If Not IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = True Then
                                    mrowdataPay4.Item("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                                Else
                                    mrowdataPay4.Item("Paymoneys") = 0
                                End If
                                mCommand = "Select  Max(Item) As Items From View_arcard "
                                mCommand = mCommand & " Where Contractno ='" & mContract3 & "' "
                                mCommand = mCommand & " And Status ='Y' "

                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("Items")) = False Then
                                        mItem2 = mySqldr.Item("Items")
                                    Else
                                        mItem2 = 0
                                    End If
                                    mrowdataPay4.Item("Item") = mItem2
                                Else

                                End If
                                mySqldr.Close()

                                mCommand = "Select  Dateline,Daypay From View_arcard "
                                mCommand = mCommand & " Where Contractno ='" & mContract3 & "' "
                                mCommand = mCommand & " And Item =" & mItem2 & " "
                                mCommand = mCommand & " And Status ='Y' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("Daypay")) = False Then
                                        mDate1 = mySqldr.Item("Daypay")
                                    Else
                                        mDate1 = Date.Now
                                    End If
                                    mrowdataPay4.Item("Lastdaypay") = mDate1
                                Else

                                End If
                                mySqldr.Close()
                                mTable.Rows.Add(mrowdataPay4)
                            End If
                        End If
                        ' Index 2: the same row building again, for counts equal to TxtItem.
                        If ComboChk.SelectedIndex = 2 Then
                            If GridView.GetFocusedRowCellValue("Itemremain") = mItem4 Then
                                mContract3 = GridView.GetFocusedRowCellValue("Contractno")
                                mrowdataPay4.Item("Contractnos") = mContract3
                                mrowdataPay4.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")

                                mCommand = "Select  *  From Arhistory "
                                mCommand = mCommand & " Where IDCard='" & GridView.GetFocusedRowCellValue("IDCard") & "' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    mrowdataPay4.Item("Artels") = mySqldr.Item("Artel")
                                Else
                                    mrowdataPay4.Item("Artels") = ""
                                End If
                                mySqldr.Close()
                                mrowdataPay4.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                                mrowdataPay4.Item("Payday") = GridView.GetFocusedRowCellValue("Payday")
                                If Not IsDBNull(GridView.GetFocusedRowCellValue("Itemremain")) = True Then


                                    mrowdataPay4.Item("Itemremain") = GridView.GetFocusedRowCellValue("Itemremain")
                                Else
                                    mrowdataPay4.Item("Itemremain") = 0
                                End If
                                If Not IsDBNull(GridView.GetFocusedRowCellValue("Paymoneys")) = True Then
                                    mrowdataPay4.Item("Paymoneys") = GridView.GetFocusedRowCellValue("Paymoneys")
                                Else
                                    mrowdataPay4.Item("Paymoneys") = 0
                                End If
                                mCommand = "Select  Max(Item) As Items From View_arcard "
                                mCommand = mCommand & " Where Contractno ='" & mContract3 & "' "
                                mCommand = mCommand & " And Status ='Y' "

                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("Items")) = False Then
                                        mItem2 = mySqldr.Item("Items")
                                    Else
                                        mItem2 = 0
                                    End If
                                    mrowdataPay4.Item("Item") = mItem2
                                Else

                                End If
                                mySqldr.Close()

                                mCommand = "Select  Dateline,Daypay From View_arcard "
                                mCommand = mCommand & " Where Contractno ='" & mContract3 & "' "
                                mCommand = mCommand & " And Item =" & mItem2 & " "
                                mCommand = mCommand & " And Status ='Y' "
                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mCommand
                                    .Connection = myConn
                                    mySqldr = .ExecuteReader
                                End With
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    If IsDBNull(mySqldr.Item("Daypay")) = False Then
                                        mDate1 = mySqldr.Item("Daypay")
                                    Else
                                        mDate1 = Date.Now
                                    End If
                                    mrowdataPay4.Item("Lastdaypay") = mDate1
                                Else

                                End If
                                mySqldr.Close()
                                mTable.Rows.Add(mrowdataPay4)
                            End If
                        End If
                        ' MoveNext sits outside the ComboChk tests, so the walk advances whether
                        ' or not the row was kept.
                        GridView.MoveNext()
                    Next
                End If

                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub                                                                         'จบการทำงาน
                    End If
                End If
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB                  'Set ภาษา
                MyReport.Load(mReportFile)                                                        'โหลดไฟล์ที่ออกแบบแล้ว
                MyReport.Compile()                                                                'Compile รายงาน
                MyReport("Companyname") = myCompanyName                                           'ส่ง Report Variable ไปที่รายงาน
                MyReport("Printname") = myUserName
                ' The condition text starts with the ComboChk relation and the TxtItem value, then
                ' the end date, status and type.
                MyReport("ShowCondition") = LbChk.Text & ": " & ComboChk.Text & " " & TxtItem.Value & "  " & LbEndday.Text & " : " & Txtdayend.Text & "  " & LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & ": " & ComboArtype.Text

                MyReport.RegData(Mydataset)                                                'โหลตารางข้อมูลเข้าไปยังรายงาน

                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            '--------------------------------------------------------------------------------------
            If RadioButton6.Checked = True Then
                ' Loan-balance report: one row per contract with the balances recorded on its last
                ' paid instalment, or with the contract's full amounts when no paid row is found.
                ' It has no date filter and does not reopen the connection, using it as earlier
                ' steps left it open.
                mReportFile = myReportPath & "\Rep_arcardremainbyloan.mrt"           'ถ้าต้องการออกแบบรายงาน

                ' Template columns for this report are Dayss, Item, Daypay and the four balance
                ' columns, each typed from its source column.
                mCommand = " Select Contractno As Contractnos , Arname As Arnames,Days As Dayss, Payday As Payday, "
                mCommand = mCommand & " Item As Item, Daypay As Daypay, Loan_remain As Loan_remains,Interres_remain As Interres_remains, "
                mCommand = mCommand & " Tax_remain As Tax_remains, All_remain As All_remains, Artype As Artype "
                mCommand = mCommand & " From View_arcard  Where Contractno='Blank'"
                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                mTable = Mydataset.Tables("View_arcard")
                ' Only Cardstatus and Artype filter the contract list here; grouping over contract
                ' and customer fields with Order By Contractno gives one sorted row per
                ' combination.
                If ComboCardstatus.SelectedIndex <> 7 And ComboArtype.SelectedIndex = 0 Then
                    mCommand = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    mCommand = mCommand & "  From View_arcard "
                    mCommand = mCommand & " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    mCommand = mCommand & " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex = 7 Then
                    mCommand = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    mCommand = mCommand & "  From View_arcard "
                    mCommand = mCommand & " Where Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    mCommand = mCommand & " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex = 0 And ComboCardstatus.SelectedIndex = 7 Then
                    mCommand = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    mCommand = mCommand & "  From View_arcard "
                    mCommand = mCommand & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    mCommand = mCommand & " Order By Contractno"
                End If
                If ComboArtype.SelectedIndex <> 0 And ComboCardstatus.SelectedIndex <> 7 Then
                    mCommand = "Select Contractno,Artitle,Arname,Days, Artype,Payday "
                    mCommand = mCommand & "  From View_arcard "
                    mCommand = mCommand & " Where Cardstatus ='" & Mid(ComboCardstatus.Text, 1, 1) & "' "
                    mCommand = mCommand & " And Artype ='" & Mid(ComboArtype.Text, 1, 1) & "' "
                    mCommand = mCommand & " Group By Contractno,Artitle,Arname,Days, Artype, Payday "
                    mCommand = mCommand & " Order By Contractno"
                End If

                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                mypayset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(mypayset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp
                GridControl.DataSource = mypayset.Tables("View_arcard")
                If GridView.RowCount > 0 Then
                    GridView.MoveFirst()
                    For j = 0 To GridView.RowCount - 1

                        mrowdataPay6 = mTable.NewRow

                        mContract6 = GridView.GetFocusedRowCellValue("Contractno")
                        mrowdataPay6.Item("Contractnos") = mContract6
                        mrowdataPay6.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        mrowdataPay6.Item("Dayss") = GridView.GetFocusedRowCellValue("Days")
                        mrowdataPay6.Item("Artype") = GridView.GetFocusedRowCellValue("Artype")
                        mrowdataPay6.Item("Payday") = GridView.GetFocusedRowCellValue("Payday")

                        ' Highest Item with Status 'Y' for the contract; NULL becomes 0 in mItem3,
                        ' which then selects the row for the balance lookup.
                        mCommand = "Select  Max(Item) As Items "
                        mCommand = mCommand & " From View_arcard "
                        mCommand = mCommand & " Where Contractno ='" & mContract6 & "' "
                        mCommand = mCommand & " And Status ='Y' "

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Items")) = False Then
                                mItem3 = mySqldr.Item("Items")
                            Else
                                mItem3 = 0
                            End If
                            mrowdataPay6.Item("Item") = mItem3
                        Else
                            mrowdataPay6.Item("Item") = 0.0
                        End If
                        mySqldr.Close()

                        ' The paid row at mItem3 holds the balances left after that instalment;
                        ' when it exists, all five values are copied as they are, nulls included.
                        mCommand = "Select  Daypay,Loan_remain,Interres_remain,Tax_remain,All_remain "
                        mCommand = mCommand & " From View_arcard "
                        mCommand = mCommand & " Where Contractno ='" & mContract6 & "' "
                        mCommand = mCommand & " And  Item =" & mItem3 & " "
                        mCommand = mCommand & " And Status ='Y' "


                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            mrowdataPay6.Item("Daypay") = mySqldr.Item("Daypay")
                            mrowdataPay6.Item("Loan_remains") = mySqldr.Item("Loan_remain")
                            mrowdataPay6.Item("Interres_remains") = mySqldr.Item("Interres_remain")
                            mrowdataPay6.Item("Tax_remains") = mySqldr.Item("Tax_remain")
                            mrowdataPay6.Item("All_remains") = mySqldr.Item("All_remain")
                        Else
                            ' No paid row at mItem3, as when nothing is paid and mItem3 is 0: the
                            ' reader is closed before the fallback query, and the balances come
                            ' from the contract's full amounts instead.
                            mySqldr.Close()

                            ' Without Group By or Order By this returns every row of the contract,
                            ' and only the first one the database returns is read; its Loan,
                            ' Interesting, Vat and Totalall become the remaining balances.
                            mCommand = "Select  Daypay,Loan,Interesting,Vat,Totalall "
                            mCommand = mCommand & " From View_arcard "
                            mCommand = mCommand & " Where Contractno ='" & mContract6 & "' "

                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mCommand
                                .Connection = myConn
                                mySqldr = .ExecuteReader
                            End With
                            mySqldr.Read()
                            If mySqldr.HasRows = True Then
                                If IsDBNull(mySqldr.Item("Daypay")) = False Then
                                    ' Daypay is written as text and only when not null; otherwise
                                    ' the cell stays DBNull.
                                    mrowdataPay6.Item("Daypay") = mySqldr.Item("Daypay").ToString
                                End If
                                mrowdataPay6.Item("Loan_remains") = mySqldr.Item("Loan")
                                mrowdataPay6.Item("Interres_remains") = mySqldr.Item("Interesting")
                                mrowdataPay6.Item("Tax_remains") = mySqldr.Item("Vat")
                                mrowdataPay6.Item("All_remains") = mySqldr.Item("Totalall")
                            Else
                                ' A contract with no rows at all in this fallback gets zero
                                ' balances and no Daypay.
                                mrowdataPay6.Item("Loan_remains") = 0.0
                                mrowdataPay6.Item("Interres_remains") = 0.0
                                mrowdataPay6.Item("Tax_remains") = 0.0
                                mrowdataPay6.Item("All_remains") = 0.0
                            End If

                        End If
                        ' Closes whichever reader is open at this point: the paid-row reader, or
                        ' in the fallback path the second reader.
                        mySqldr.Close()
                        mCommand = "Select  Max(Item) As Items "
                        mCommand = mCommand & " From View_arcard "
                        mCommand = mCommand & " Where Contractno ='" & mContract6 & "' "
                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mCommand
                            .Connection = myConn
                            mySqldr = .ExecuteReader
                        End With
                        mySqldr.Read()
                        If mySqldr.HasRows = True Then
                            If IsDBNull(mySqldr.Item("Items")) = False Then
                                K = mySqldr.Item("Items")
                            Else
                                K = 0
                            End If
                        Else
                            K = 0
                        End If
                        mySqldr.Close()


                        ' Rows join mTable in the grouped query's order, sorted by contract.
                        mTable.Rows.Add(mrowdataPay6)
                        GridView.MoveNext()
                    Next
                End If
                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub
                    End If
                End If
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                MyReport.Load(mReportFile)
                MyReport.Compile()

                MyReport("Companyname") = myCompanyName
                MyReport("Printname") = myUserName
                ' Only status and type appear in the condition, as this report uses no dates.
                MyReport("ShowCondition") = LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & " : " & ComboArtype.Text
                MyReport.RegData(Mydataset)
                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            '--------------------------------------------------------------------------------------
            If RadioButton7.Checked = True Then
                ' Invoice report: the raw Status 'N' rows with Cardstatus '1' in the window,
                ' optionally limited to a contract range, each given the customer's address, phone
                ' and the contract's total in words.
                mReportFile = myReportPath & "\Rep_arcardremainbyinvoice.mrt"           'ถ้าต้องการออกแบบรายงาน
                With myConn
                    If .State = ConnectionState.Open Then .Close()                                  'ถ้าคอนเนคชั่นเปิดอยู่ให้ปิด
                    .ConnectionString = mySTRConn                                                   'เชื่อมต่อฐานข้อมูล
                    .Open()                                                                         'เปิดฐานข้อมูล
                End With
                ' View_arcard.* keeps every column, and four extra columns are aliased from Arname
                ' only to reserve text columns that the loop below fills: Araddr1, Araddr2, Artel
                ' and Thaibaht.
                mCommand = " SELECT View_arcard.*, Arname AS Araddr1, Arname AS Araddr2, Arname AS Artel, Arname As Thaibaht "
                mCommand = mCommand & " FROM View_arcard "
                ' The window runs from myDatebegin to the TxtDays box.
                mCommand = mCommand & " Where Dateline Between" & SeekDate(myDatebegin) & " And " & SeekDate(TxtDays.DateTime) & " "
                ' Contract filter: both boxes give a Between range, one box gives an exact match,
                ' and neither gives no contract filter. For A001 and A050 the range runs from A001
                ' to A050 in the database's text ordering.
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mCommand = mCommand & " And Contractno Between " & QueryParamMark("code1") & " And " & QueryParamMark("code2") & " "
                Else
                    If TxtCode1.Text = "" And TxtCode2.Text <> "" Then
                        mCommand = mCommand & " And Contractno=" & QueryParamMark("code2") & " "
                    ElseIf TxtCode1.Text <> "" And TxtCode2.Text = "" Then
                        mCommand = mCommand & " And Contractno=" & QueryParamMark("code1") & " "
                    End If
                End If
                ' Cardstatus is fixed to '1' here and the status and type combos are not applied
                ' to this query, although ShowCondition prints their text.
                mCommand = mCommand & " And Cardstatus ='1' "
                mCommand = mCommand & " And Status ='N' "
                ' Sorting by contract, then Item and Dateline keeps each contract's rows together
                ' and in Item order for the layout.
                mCommand = mCommand & " Order By Contractno,Item,Dateline "

                Select Case myDatabasetype
                    Case ConnState.SQLOLE
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mCommand, myConn)
                    Case ConnState.SQL
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mCommand, myConn)
                    Case ConnState.MySQL
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mCommand, myConn)
                End Select
                ' Parameters are added only for non-empty boxes and code1 before code2, which
                ' matches the order of the markers in the text; with OLE DB the ? markers bind by
                ' position, so this order matters.
                If TxtCode1.Text <> "" Then AddQueryParam(myAdapter.SelectCommand, "code1", TxtCode1.Text)
                If TxtCode2.Text <> "" Then AddQueryParam(myAdapter.SelectCommand, "code2", TxtCode2.Text)
                Mydataset = New DataSet                                                         'เรียกใช้ DataSet
                myAdapter.Fill(Mydataset, "View_arcard")                                        'Fill ข้อมูลที่อ่าน เก็บใส่ Temp

                ' The empty check comes before the per-row loop here, so an empty preview stops
                ' before any lookup runs.
                If mChkprintdata = "P" Then
                    If Mydataset.Tables("View_arcard").Rows.Count = 0 Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        myConn.Close()
                        Exit Sub                                                                         'จบการทำงาน
                    End If
                End If

                ' The progress bar runs from 0 to the row count; Value takes each row index and is
                ' set to Maximum once the loop ends.
                ProgressBar.Value = 0
                ProgressBar.Maximum = Mydataset.Tables("View_arcard").Rows.Count
                ' The loop writes straight into the filled rows; i, the counter shared with the
                ' other blocks, serves here as the row index.
                For i = 0 To Mydataset.Tables("View_arcard").Rows.Count - 1


                    mCommand = "Select * From Arhistory "
                    ' Address and phone come from the first Arhistory row for the row's IDCard;
                    ' with no match the three cells get empty strings.
                    mCommand = mCommand & " Where IDCard ='" & Mydataset.Tables("View_arcard").Rows(i).Item("IDCard") & "' "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mCommand
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        Mydataset.Tables("View_arcard").Rows(i).Item("Araddr1") = mySqldr.Item("Araddr1")
                        Mydataset.Tables("View_arcard").Rows(i).Item("Araddr2") = mySqldr.Item("Araddr2")
                        Mydataset.Tables("View_arcard").Rows(i).Item("Artel") = mySqldr.Item("Artel")
                    Else
                        Mydataset.Tables("View_arcard").Rows(i).Item("Araddr1") = ""
                        Mydataset.Tables("View_arcard").Rows(i).Item("Araddr2") = ""
                        Mydataset.Tables("View_arcard").Rows(i).Item("Artel") = ""
                    End If
                    mySqldr.Close()

                    ' The words are for the contract's whole Status 'N' total in the window, not
                    ' for this row: rows of 100 and 200 under one contract both get the words for
                    ' 300. The sum is recomputed for every row of the same contract.
                    mCommand = " SELECT Sum(Paymoney) As Paymoneys  FROM View_arcard "
                    mCommand = mCommand & " Where Dateline Between " & SeekDate(myDatebegin) & " And " & SeekDate(TxtDays.DateTime) & " "
                    mCommand = mCommand & " And Contractno='" & Mydataset.Tables("View_arcard").Rows(i).Item("Contractno") & "' "
                    mCommand = mCommand & " And Status ='N' "
                    ' With Group By, a contract with no matching rows returns no row at all, so
                    ' HasRows is false and Thaibaht becomes empty.
                    mCommand = mCommand & " Group By Contractno "

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mCommand
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If IsDBNull(mySqldr.Item("Paymoneys")) = False Then
                            ' A myLanguage of "TH" selects ThaiBaht; any other value uses EngBaht
                            ' with the main and sub currency names.
                            If myLanguage = "TH" Then
                                Mydataset.Tables("View_arcard").Rows(i).Item("Thaibaht") = ThaiBaht(mySqldr.Item("Paymoneys"))
                            Else
                                Mydataset.Tables("View_arcard").Rows(i).Item("Thaibaht") = EngBaht(mySqldr.Item("Paymoneys"), myMaincurrency, mySubcurrency)
                            End If
                        Else
                            Mydataset.Tables("View_arcard").Rows(i).Item("Thaibaht") = ""
                        End If

                    Else
                        Mydataset.Tables("View_arcard").Rows(i).Item("Thaibaht") = ""
                    End If
                    mySqldr.Close()

                    ProgressBar.Value = i

                Next
                ProgressBar.Value = ProgressBar.Maximum
                MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB                  'Set ภาษา
                MyReport.Load(mReportFile)                                                        'โหลดไฟล์ที่ออกแบบแล้ว
                MyReport.Compile()                                                                'Compile รายงาน

                MyReport("Companyname") = myCompanyName                                           'ส่ง Report Variable ไปที่รายงาน
                ' The invoice layout also receives the company address, phone, tax number and
                ' branch code, set after Compile like the other variables.
                MyReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
                MyReport("Companytel") = myCompanyTel                                             'ส่ง Report Variable ไปที่รายงาน
                MyReport("Companytax") = myCompanyTax                                             'ส่ง Report Variable ไปที่รายงาน
                MyReport("Companybranchcode") = myCompanyBranchcode                               'ส่ง Report Variable ไปที่รายงาน
                MyReport("Printname") = myUserName
                ' The condition text shows the TxtDays date together with the status and type
                ' combos.
                MyReport("ShowCondition") = LbDays.Text & ": " & TxtDays.Text & "  " & LbStatus.Text & " :  " & ComboCardstatus.Text & "  " & LbTrans.Text & ": " & ComboArtype.Text
                MyReport.RegData(Mydataset)                                                'โหลตารางข้อมูลเข้าไปยังรายงาน

                If mChkprintdata = "P" Then
                    MyReport.Show()                                                               'จอภาพตัวอย่าง
                Else
                    MyReport.Design()                                                             'Design
                End If
            End If
            ' Normal-path close; Finally closes again, so the connection ends closed on every
            ' path.
            myConn.Close()
        Catch ex
            ' Any failure in the queries, the layout loading or the row building lands here, with
            ' the exception text appended to mErrorMsg; Finally still runs afterwards.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            ' Finally runs on success, on error and after each Exit Sub inside Try, so the wait
            ' cursor is always reset.
            Cursor.Current = Cursors.Default                                                    'Set Cursor ให้กลับสู่สภาพเดิม
            myConn.Close()                                                                      'ปิดฐานข้อมูล
        End Try

    End Sub

    Private Function QueryParamMark(ByVal mName As String) As String
        If myDatabasetype = ConnState.SQLOLE Then Return "?"
        Return "@" & mName
    End Function

    Private Sub AddQueryParam(ByVal mCmd As IDbCommand, ByVal mName As String, ByVal mValue As Object)
        Dim mParam As IDbDataParameter = mCmd.CreateParameter()
        mParam.ParameterName = "@" & mName
        mParam.Value = mValue
        mCmd.Parameters.Add(mParam)
    End Sub

End Class
