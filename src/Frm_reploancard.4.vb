Imports MySql.Data.MySqlClient
Partial Public Class Frm_reploancard
    Inherits Form

    ''' <summary>
    ''' Doubles single quotes so the value can sit inside a '...' literal. For MySQL (type 2) it
    ''' also doubles backslashes, which MySQL treats as escapes in strings by default. Nothing
    ''' becomes an empty string, so the literal reads ''. For example, A'B becomes A''B everywhere,
    ''' and a\b becomes a\\b only on MySQL.
    ''' </summary>
    Private Function SqlQuoteValue(ByVal mValue As String) As String
        ' Returning before the replacements is needed because String.Replace is an instance call
        ' and would throw NullReferenceException on Nothing. Callers such as Mid on an empty combo
        ' text pass "" rather than Nothing, and "" passes through both Replace calls unchanged.
        If mValue Is Nothing Then Return ""
        ' Neither replacement inserts the other's character, so their order does not change the
        ' result. O'K\x gives O''K\\x on MySQL and O''K\x on the other two types.
        mValue = mValue.Replace("'", "''")
        ' Only type 2 is affected. Types 0 and 1 keep backslashes as plain characters, matching
        ' the provider that the same myDatabasetype value selects in PrintData.
        If myDatabasetype = 2 Then mValue = mValue.Replace("\", "\\")
        Return mValue
    End Function

    ''' <summary>
    ''' Builds the report picked by the tab and radio button, then previews it when mChkprintdata is
    ''' "P" and opens the designer for any other value. Each branch fills a DataSet, loads its .mrt,
    ''' compiles it, sets the header variables, registers the data and shows it.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        ' Every branch assigns a new DataSet here, and the report shows whatever da holds when
        ' that branch reaches RegData. Each radio-button test below is a separate If, not an
        ' ElseIf, so if more than one button on the selected tab were checked, each branch would
        ' run in turn and rebuild da.
        Dim da As DataSet
        ' Used only by the monthly analysis. It is recreated for each of the twelve months, so one
        ' month's detail rows are never still present when the next month is summed.
        Dim da1 As DataSet
        ' Scratch row for the branches that build their tables by hand. It comes from NewRow, so
        ' it has exactly the columns that the branch's placeholder Fill created.
        Dim dr As DataRow
        ' One report object serves the whole call. Each branch calls Load on it, which replaces
        ' any layout an earlier branch loaded.
        Dim sti As Stimulsoft.Report.StiReport
        Dim mSqlstr As String
        ' Counts the contracts read into the parallel arrays. After the reader loop it equals the
        ' number of rows returned, and the For that follows runs from 0 to i - 1, so zero rows
        ' means its body never runs.
        Dim i As Integer
        Dim mRptfilename1 As String
        Dim mRptfilename2 As String
        Dim mRptfilename3 As String
        Dim mRptfilename4 As String

        ' The arrays below are filled side by side from one reader row at a time, so the same
        ' index refers to the same contract in all of them. Any array that is written in a loop
        ' must be grown to the same bound as mContractNo.
        Dim mContractNo() As String
        Dim mMaxItem() As Decimal
        Dim mInterest() As Decimal
        Dim mLoan_Pay() As Decimal
        Dim mInterest_Pay() As Decimal
        Dim mInterest_Remain() As Decimal

        ' Walks the contracts collected in the arrays. It indexes the arrays, not a DataTable, so
        ' it stays below i.
        Dim iLast As Integer

        ' Report paths are built from myReportPath plus a fixed file name. Several of these
        ' variables are reused by more than one branch for different files.
        Dim mRptfilename As String
        Dim mRptfilename11 As String
        Dim mRptfilename22 As String
        ' Row index into the per-month DataSet da1 in the monthly analysis.
        Dim iOld As Integer

        ' Month 1 to 12 for the analysis loop. The three Decimals below are reset at the top of
        ' every month, so sums never carry over from one month to the next.
        Dim iMonth As Integer
        Dim mAnalyLoanPay As Decimal
        Dim mAnalyInterestPay As Decimal
        Dim mAnaly As Decimal

        ' Status code 1 to 7 for the status count. mSumamount holds that status's count and is
        ' reset to 0 before each query.
        Dim iStatus As Integer
        Dim mSumamount As Decimal

        ' A value of "N" in mCanprint or mCandesign ends the call silently, before any connection
        ' is made.
        If mChkprintdata = "P" Then
            ' Preview is governed by mCanprint and every other mode by mCandesign, so any argument
            ' other than "P" is treated as a design request and checked against mCandesign.
            If mCanprint = "N" Then
                Exit Sub
            End If
        Else
            If mCandesign = "N" Then
                Exit Sub
            End If
        End If
        ' myDatabasetype 0 selects OleDb, 1 SqlClient and 2 MySQL. The same value chooses the
        ' adapter in every branch, so the two always match. A value outside 0 to 2 leaves myConn
        ' as it was.
        Select Case myDatabasetype
            Case 0
                ' A new connection object is created on every call and replaces whatever myConn
                ' held, so no connection state from an earlier report run carries into this one.
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        ' Created fresh for every call, so variables and data registered by an earlier run are not
        ' kept.
        sti = New Stimulsoft.Report.StiReport
        mSqlstr = ""

        Try
            ' The wait cursor stays on until the Finally block, or until a branch finds no rows.
            ' Those branches reset the cursor first, so the message box appears with the normal
            ' pointer.
            Cursor.Current = Cursors.WaitCursor

            With myConn
                ' The connection is closed first because ADO.NET does not allow ConnectionString
                ' to change while it is open.
                If .State = ConnectionState.Open Then .Close()
                ' myStrConn must be written for the provider chosen above. A string meant for
                ' another provider makes the assignment or Open throw, and the Catch reports the
                ' error.
                .ConnectionString = myStrConn
                ' A failure to open, such as an unreachable server or wrong credentials, goes
                ' straight to the Catch before any query runs or any report is shown.
                .Open()
            End With
            ' Tab 0 holds reports over the contract head table and per-contract summaries, tab 1
            ' the matching selections over View_loancard, and tab 2 the yearly analyses. Any other
            ' index runs no branch and only closes the connection.
            If TabControl.SelectedIndex = 0 Then
                ' Selects by the contract date Days between TxtDaybegin1 and TxtDayend1,
                ' optionally narrowed by card status. Both dates pass through SeekDate to become
                ' literals.
                If RadioButton1.Checked = True Then

                    ' Index 0 of the status combo means all statuses. Otherwise the first
                    ' character of its text is compared with Cardstatus.
                    If ComboCardstatus1.SelectedIndex = 0 Then
                        ' Select * returns every head column, so the layout can bind to any of
                        ' them by its own column name.
                        mSqlstr = "Select * From Loancardhead "
                        ' No space follows Between, so the text from SeekDate must carry its own
                        ' separator from the keyword.
                        mSqlstr = mSqlstr & " Where Days Between" & SeekDate(TxtDaybegin1.DateTime) & _
                        " And " & SeekDate(TxtDayend1.DateTime) & " "
                        ' Ordering by contract number fixes the order of the rows the report
                        ' receives.
                        mSqlstr = mSqlstr & " Order By Contractno"
                    Else
                        mSqlstr = "Select * From Loancardhead "
                        mSqlstr = mSqlstr & " Where Days Between" & SeekDate(TxtDaybegin1.DateTime) & _
                                     " And " & SeekDate(TxtDayend1.DateTime) & " "
                        ' Mid with start 1 and length 1 keeps only the first character, so combo
                        ' text beginning with 2 filters on Cardstatus='2'. An empty combo text
                        ' yields an empty code.
                        mSqlstr = mSqlstr & " And Cardstatus='" & SqlQuoteValue(Mid(ComboCardstatus1.Text, 1, 1)) & "' "
                        mSqlstr = mSqlstr & " Order By Contractno"
                    End If


                    ' The adapter and command types must belong to the same provider as myConn, or
                    ' Fill fails.
                    Select Case myDatabasetype
                        Case 0
                            ' OleDb is used for type 0. The command is bound to myConn, which is
                            ' already open, so Fill runs on that connection and does not open its
                            ' own.
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = _
                            New OleDb.OleDbCommand(mSqlstr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = _
                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = _
                                              New MySqlCommand(mSqlstr, myConn)
                    End Select

                    ' Each branch uses a new DataSet, so tables from another branch in the same
                    ' call never mix into this report.
                    da = New DataSet
                    ' Fill leaves an already open connection open, so myConn is still usable by
                    ' the next command.
                    myAdapter.Fill(da, "Loancardhead")

                    ' The empty check applies only to preview. Design mode goes on with an empty
                    ' table, so the layout still opens.
                    If mChkprintdata = "P" Then
                        If da.Tables("Loancardhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ' Finally closes the connection again and restores the cursor, because
                            ' it also runs on Exit Sub.
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' The path joins myReportPath and the file name with a single backslash, so
                    ' myReportPath should name the folder itself.
                    mRptfilename1 = myReportPath & "\Rep_loancardbydays.mrt"
                    sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    ' A missing .mrt under myReportPath makes Load throw, and the Catch shows the
                    ' message.
                    sti.Load(mRptfilename1)
                    ' Compile has to follow Load so that the compiled report contains the layout
                    ' just loaded. A layout whose script fails to compile throws here and is
                    ' reported through the Catch.
                    sti.Compile()
                    ' Showcondition prints the filters as the user entered them, and Showtitle
                    ' reuses the caption of the selected radio button.
                    sti("Showcondition") = LbDatebegin1.Text & ": " & TxtDaybegin1.Text & "  " & _
                                           LbDateend1.Text & ": " & TxtDayend1.Text & " " & _
                                           LbCardstatus1.Text & ": " & ComboCardstatus1.Text & " "

                    ' Companyname, Companytel and Printname come from the same globals in every
                    ' branch. Only Showcondition and Showtitle change per report, and the
                    ' status-count branch leaves Showcondition unset.
                    sti("Companyname") = myCompanyName
                    sti("Companytel") = myCompanyTel
                    sti("Printname") = myUserName
                    sti("Showtitle") = RadioButton1.Text

                    ' RegData registers each table under its name, so the name passed to Fill must
                    ' match the data source in the .mrt.
                    sti.RegData(da)
                    ' Show opens the rendered preview. Design opens the designer on the loaded
                    ' layout with this data registered, which is why design mode goes on even when
                    ' the table is empty.
                    If mChkprintdata = "P" Then
                        sti.Show()
                    Else
                        sti.Design()
                    End If
                End If

                ' Selects by card status alone. The date boxes are ignored here, and the condition
                ' line below lists only the status.
                If RadioButton2.Checked = True Then

                    ' Same status rule as above, but without any date range.
                    If ComboCardstatus1.SelectedIndex = 0 Then
                        mSqlstr = "Select * From Loancardhead "
                        ' With index 0 the whole head table is returned, ordered by contract.
                        mSqlstr = mSqlstr & " Order By Contractno"
                    Else
                        mSqlstr = "Select * From Loancardhead "
                        ' Same first-character rule as the date branch: combo text starting with 3
                        ' gives Cardstatus='3'.
                        mSqlstr = mSqlstr & " Where  Cardstatus='" & SqlQuoteValue(Mid(ComboCardstatus1.Text, 1, 1)) & "' "
                        mSqlstr = mSqlstr & " Order By Contractno"
                    End If


                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = _
                            New OleDb.OleDbCommand(mSqlstr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = _
                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = _
                                              New MySqlCommand(mSqlstr, myConn)
                    End Select

                    ' A new DataSet again, so this report's data holds only the rows of this
                    ' query.
                    da = New DataSet
                    myAdapter.Fill(da, "Loancardhead")
                    If mChkprintdata = "P" Then
                        If da.Tables("Loancardhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' A different layout file, but the table name is again Loancardhead, so this
                    ' layout's data source must use that name too.
                    mRptfilename2 = myReportPath & "\Rep_loancardbycardstatus.mrt"
                    sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    sti.Load(mRptfilename2)
                    sti.Compile()
                    ' Only the status label and text go into the condition line, matching the one
                    ' filter used.
                    sti("Showcondition") = LbCardstatus1.Text & ": " & ComboCardstatus1.Text & " "

                    sti("Companyname") = myCompanyName
                    sti("Companytel") = myCompanyTel
                    sti("Printname") = myUserName
                    sti("Showtitle") = RadioButton2.Text

                    sti.RegData(da)
                    If mChkprintdata = "P" Then
                        sti.Show()
                    Else
                        sti.Design()
                    End If

                End If

                ' The loops below run several readers in turn on this connection. It is reopened
                ' here with the current myStrConn.
                If RadioButton3.Checked = True Then

                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With

                    ' The aliases fix the column names of the table that receives the rows built
                    ' below. They must match the names assigned in the loop and the ones the .mrt
                    ' expects. Rows returned by this Fill stay in the table.
                    mSqlstr = " Select  Contractno As Contractnos,Days As Dayss,Artitle As Artitles, "
                    mSqlstr = mSqlstr & "  Arname As Arnames, Interestrate As Interestrates,Loan As Loanmoneys, "
                    mSqlstr = mSqlstr & "  Interest As SumInterest, Loan_pay As SumLoan_pay, "
                    mSqlstr = mSqlstr & "  Interest_pay As SumInterest_pay,Loan_remain As Loan_remains, "
                    mSqlstr = mSqlstr & " Interest_remain As Interest_remains,Totalremain As Totalremains,Interest_remain As SumInterest_remain "
                    ' Filtering on the literal 'Blank' means Fill normally returns only the column
                    ' layout. A contract really numbered Blank would arrive as one extra row ahead
                    ' of the rows built below.
                    mSqlstr = mSqlstr & " From View_loancard  Where Contractno ='Blank'"

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = _
                            New OleDb.OleDbCommand(mSqlstr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = _
                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = _
                                              New MySqlCommand(mSqlstr, myConn)
                    End Select

                    da = New DataSet
                    ' The table is named View_loancard. NewRow and Rows.Add in the loop look it up
                    ' by that name, and the layout receives it under that name through RegData.
                    myAdapter.Fill(da, "View_loancard")

                    ' Returns one row per contract in Loancarddetail with its highest Item and the
                    ' sums used for the totals. These go into parallel arrays that share the index
                    ' i.
                    mSqlstr = "Select  Contractno,Max(Item) As Maxitem, "
                    mSqlstr = mSqlstr & " Sum(Interest) As Interests,Sum(Loan_pay) As Loan_pays ,"
                    mSqlstr = mSqlstr & " Sum(Interest_pay) As Interest_pays,Sum(Interest_remain) As SumInterest_remains "
                    mSqlstr = mSqlstr & "  From Loancarddetail  "
                    ' Grouping gives one row per contract, and Order By makes the arrays, and so
                    ' the added report rows, follow contract order.
                    mSqlstr = mSqlstr & " Group By Contractno "
                    mSqlstr = mSqlstr & " Order By Contractno"

                    ' myCmd is reused for every reader in this method, so its provider must match
                    ' myConn.
                    With myCmd
                        ' The command is reconfigured in full before every use, because the same
                        ' myCmd object carries a different query each time.
                        .CommandType = CommandType.Text
                        .CommandText = mSqlstr
                        .Connection = myConn
                        ' This reader stays open until the Close after the loop, so no other
                        ' command may run on myConn until then.
                        mySqldr = .ExecuteReader()
                    End With

                    ' ReDim(2000) gives indices 0 to 2000, and the loop below enlarges the arrays
                    ' when more contracts are returned.
                    ReDim mContractNo(2000)
                    ReDim mMaxItem(2000)
                    ReDim mInterest(2000)
                    ReDim mLoan_Pay(2000)
                    ReDim mInterest_Pay(2000)
                    ReDim mInterest_Remain(2000)
                    ' i starts at 0, so the first contract goes to index 0 of the freshly sized
                    ' arrays.
                    i = 0

                    While mySqldr.Read()
                        ' Growth doubles the current index. At i = 2001 the arrays become 0 to
                        ' 4002, and the next growth comes at i = 4003, to 0 to 8006. All six
                        ' arrays are resized together so their bounds stay equal.
                        If i > UBound(mContractNo) Then
                            ReDim Preserve mContractNo(2 * i)
                            ReDim Preserve mMaxItem(2 * i)
                            ReDim Preserve mInterest(2 * i)
                            ReDim Preserve mLoan_Pay(2 * i)
                            ReDim Preserve mInterest_Pay(2 * i)
                            ReDim Preserve mInterest_Remain(2 * i)
                        End If
                        ' Each reader value is an Object that is converted when assigned. A
                        ' DBNull, which SQL Sum returns over only null values, cannot convert to
                        ' Decimal and sends control to the Catch.
                        mContractNo(i) = mySqldr.Item("Contractno")
                        mMaxItem(i) = mySqldr.Item("Maxitem")
                        mInterest(i) = mySqldr.Item("Interests")
                        mLoan_Pay(i) = mySqldr.Item("Loan_pays")
                        mInterest_Pay(i) = mySqldr.Item("Interest_pays")
                        ' The summed Interest_remain is kept so that SumInterest can take it out
                        ' and put back the value from the highest Item instead.
                        mInterest_Remain(i) = mySqldr.Item("SumInterest_remains")

                        ' i is incremented after all six stores, so after the loop it is the
                        ' number of contracts, not the last index.
                        i = i + 1

                    End While
                    ' The reader has to be closed before the next ExecuteReader on the same
                    ' connection. SqlClient without MARS and MySQL Connector/NET allow one open
                    ' reader per connection.
                    mySqldr.Close()
                    ' With no contracts, i is 0 and the range 0 to -1 is empty, so the table keeps
                    ' only what the placeholder Fill returned.
                    For iLast = 0 To i - 1

                        ' Each contract is fetched at its highest Item only. With a status chosen,
                        ' a contract whose view row has another Cardstatus adds no row.
                        If ComboCardstatus1.SelectedIndex = 0 Then
                            mSqlstr = "Select Contractno,Days,Artitle,Arname,Interestrate,Loan,  "
                            mSqlstr = mSqlstr & " Loan_remain,Interest_remain ,Totalremain "
                            mSqlstr = mSqlstr & " From View_loancard"
                            ' The highest Item is written into the text as a number. Contract K01
                            ' with highest item 12 produces Where Contractno='K01' And Item=12,
                            ' which selects only the view rows of that last item.
                            mSqlstr = mSqlstr & " Where  Contractno='" & SqlQuoteValue(mContractNo(iLast)) & "' And Item=" & mMaxItem(iLast) & " "
                            ' Grouping on every selected column folds identical view rows into
                            ' one, so a contract adds at most one row per distinct set of values.
                            mSqlstr = mSqlstr & " Group By Contractno,Days,Artitle,Arname,Interestrate,Loan,Loan_remain,Interest_remain ,Totalremain "
                            mSqlstr = mSqlstr & " Order By Contractno"
                        Else
                            mSqlstr = "Select Contractno,Days,Artitle,Arname,Interestrate,Loan,  "
                            mSqlstr = mSqlstr & " Loan_remain,Interest_remain ,Totalremain "
                            mSqlstr = mSqlstr & " From View_loancard"
                            mSqlstr = mSqlstr & " Where  Cardstatus='" & SqlQuoteValue(Mid(ComboCardstatus1.Text, 1, 1)) & "' "
                            mSqlstr = mSqlstr & " And  Contractno='" & SqlQuoteValue(mContractNo(iLast)) & "' And Item=" & mMaxItem(iLast) & " "
                            mSqlstr = mSqlstr & " Group By Contractno,Days,Artitle,Arname,Interestrate,Loan,Loan_remain,Interest_remain ,Totalremain "
                            mSqlstr = mSqlstr & " Order By Contractno"
                        End If

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlstr
                            .Connection = myConn
                            ' Each contract needs its own ExecuteReader. With N contracts, this
                            ' branch issues N + 2 queries in all: the placeholder, the totals and
                            ' one per contract.
                            mySqldr = .ExecuteReader()
                        End With

                        While mySqldr.Read()
                            ' NewRow takes its columns from the placeholder Fill, so only the
                            ' aliased names such as Contractnos and Dayss exist here. Writing an
                            ' unaliased view name would throw because the table has no such
                            ' column.
                            dr = da.Tables("View_loancard").NewRow()
                            dr("Contractnos") = mySqldr.Item("Contractno")
                            dr("Dayss") = mySqldr.Item("Days")
                            dr("Interestrates") = mySqldr.Item("Interestrate")
                            dr("Loanmoneys") = mySqldr.Item("Loan")
                            dr("Artitles") = mySqldr.Item("Artitle")
                            dr("Arnames") = mySqldr.Item("Arname")
                            ' SumInterest is the total interest of the contract, minus the summed
                            ' Interest_remain of all its detail rows, plus the Interest_remain on
                            ' its highest Item. For example, Interests 300, SumInterest_remains
                            ' 120 and a last-item Interest_remain of 40 give 300 - 120 + 40 = 220.
                            dr("SumInterest") = mInterest(iLast) - mInterest_Remain(iLast) + mySqldr.Item("Interest_remain")
                            ' The loan and interest payment totals come from the arrays for this
                            ' contract, not from the view row, so they cover all of the contract's
                            ' Loancarddetail rows.
                            dr("SumLoan_pay") = mLoan_Pay(iLast)
                            dr("SumInterest_pay") = mInterest_Pay(iLast)
                            ' The three remaining balances are taken from the view row at the
                            ' highest Item.
                            dr("Loan_remains") = mySqldr.Item("Loan_remain")
                            dr("Interest_remains") = mySqldr.Item("Interest_remain")
                            dr("Totalremains") = mySqldr.Item("Totalremain")
                            da.Tables("View_loancard").Rows.Add(dr)
                        End While
                        ' Closed inside the loop, before the next contract's ExecuteReader on the
                        ' same command and connection.
                        mySqldr.Close()
                    Next

                    If mChkprintdata = "P" Then
                        ' Rows are counted only after the loop, so an empty table means no
                        ' contract at its highest Item passed the filter.
                        If da.Tables("View_loancard").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' Layout for the per-contract payment summary. Its data source must be the
                    ' View_loancard table built above, with the aliased column names.
                    mRptfilename3 = myReportPath & "\Rep_loancardbypayment.mrt"
                    sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    sti.Load(mRptfilename3)
                    sti.Compile()
                    ' Only the status appears in the condition line, because the summary has no
                    ' date filter.
                    sti("Showcondition") = LbCardstatus1.Text & ": " & ComboCardstatus1.Text & " "

                    sti("Companyname") = myCompanyName
                    sti("Companytel") = myCompanyTel
                    sti("Printname") = myUserName
                    sti("Showtitle") = RadioButton3.Text

                    sti.RegData(da)
                    If mChkprintdata = "P" Then
                        sti.Show()
                    Else
                        sti.Design()
                    End If

                End If

                ' Lists single payments whose Daypay falls in the date range, optionally limited
                ' by contract number. It uses the same date boxes as the first branch.
                If RadioButton4.Checked = True Then

                    With myConn
                        If .State = ConnectionState.Open Then .Close()
                        .ConnectionString = myStrConn
                        .Open()
                    End With

                    ' The aliases set the column names the loop below writes to. Days keeps its
                    ' own name, so it is assigned as "Days".
                    mSqlstr = " Select  Contractno As Contractnos,Daypay As Daypays,Artitle As Artitles, "
                    mSqlstr = mSqlstr & " Arname As Arnames, Interestrate As Interestrates,Loan As Loanmoneys,Item As Items, "
                    mSqlstr = mSqlstr & " Loan_pay As Loan_pays,Interest_pay As Interest_pays,Totalremain As Totalremains,Days "
                    ' The literal 'Blank' again limits the Fill to the column layout in the normal
                    ' case.
                    mSqlstr = mSqlstr & " From View_loancard  Where Contractno ='Blank'"

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = _
                            New OleDb.OleDbCommand(mSqlstr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = _
                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = _
                                              New MySqlCommand(mSqlstr, myConn)
                    End Select

                    da = New DataSet
                    ' The placeholder Fill gives the table Contractnos, Daypays, Items, Loan_pays,
                    ' Interest_pays and the other aliased columns, and the payment rows below are
                    ' written into these.
                    myAdapter.Fill(da, "View_loancard")

                    ' Returns one row per contract with the highest Item among its detail rows
                    ' that have a nonzero Loan_pay.
                    mSqlstr = "Select  Contractno,Max(Item) As Maxitem "
                    mSqlstr = mSqlstr & "  From Loancarddetail  "
                    mSqlstr = mSqlstr & " Where  Loan_pay <>0 "
                    mSqlstr = mSqlstr & " Group By Contractno "
                    mSqlstr = mSqlstr & " Order By Contractno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSqlstr
                        .Connection = myConn
                        mySqldr = .ExecuteReader()
                    End With

                    ReDim mContractNo(2000)
                    ReDim mMaxItem(2000)
                    ReDim mInterest(2000)
                    ReDim mLoan_Pay(2000)
                    ReDim mInterest_Pay(2000)
                    i = 0

                    While mySqldr.Read()
                        If i > UBound(mContractNo) Then
                            ReDim Preserve mContractNo(2 * i)
                            ReDim Preserve mMaxItem(2 * i)
                        End If
                        mContractNo(i) = mySqldr.Item("Contractno")
                        mMaxItem(i) = mySqldr.Item("Maxitem")

                        i = i + 1

                    End While
                    mySqldr.Close()

                    ' Picks payments whose Daypay is in the date range and that have a positive
                    ' loan or interest payment. Grouping on every column lists identical rows
                    ' once.
                    mSqlstr = "Select Contractno,Daypay,Artitle,Arname,Interestrate,Loan,  "
                    mSqlstr = mSqlstr & " Loan_pay,Interest_pay ,Totalremain,Days "
                    mSqlstr = mSqlstr & " From View_loancard"
                    ' This filters on the payment date Daypay, not on the contract date Days as
                    ' the first branch does. The literals again come from SeekDate.
                    mSqlstr = mSqlstr & " Where Daypay Between" & SeekDate(TxtDaybegin1.DateTime) & _
                                 " And " & SeekDate(TxtDayend1.DateTime) & " "
                    ' A payment with Loan_pay 0 and Interest_pay 50 is kept, and one with both at
                    ' 0 is left out.
                    mSqlstr = mSqlstr & " And (Loan_pay >0 Or Interest_pay >0) "
                    ' With both contract boxes filled the filter is a range, with one filled it is
                    ' an exact match on that number, and with neither there is no contract filter.
                    If TxtCodebegin1.Text <> "" And TxtCodeend1.Text <> "" Then
                        ' Between on quoted values compares text, so with boxes C1 and C9, a
                        ' contract C10 falls inside the range because it sorts between them.
                        mSqlstr = mSqlstr & " And Contractno  Between '" & SqlQuoteValue(TxtCodebegin1.Text) & _
                        "' And '" & SqlQuoteValue(TxtCodeend1.Text) & "' "
                    ElseIf TxtCodebegin1.Text <> "" And TxtCodeend1.Text = "" Then
                        mSqlstr = mSqlstr & " And Contractno  = '" & SqlQuoteValue(TxtCodebegin1.Text) & "' "
                    ElseIf TxtCodebegin1.Text = "" And TxtCodeend1.Text <> "" Then
                        mSqlstr = mSqlstr & " And Contractno  = '" & SqlQuoteValue(TxtCodeend1.Text) & "' "
                    End If
                    mSqlstr = mSqlstr & " Group By Contractno,Daypay,Artitle,Arname,Interestrate,Loan,Loan_pay,Interest_pay,Totalremain,Days "
                    mSqlstr = mSqlstr & " Order By Contractno"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSqlstr
                        .Connection = myConn
                        ' Unlike the summary branch, one reader supplies all the rows here, with
                        ' no per-contract query.
                        mySqldr = .ExecuteReader()
                    End With

                    ' Each reader row becomes one report row. Values are copied as they come, so a
                    ' DBNull in the view is stored as DBNull in the table and causes no failure.
                    While mySqldr.Read()
                        dr = da.Tables("View_loancard").NewRow()
                        dr("Contractnos") = mySqldr.Item("Contractno")
                        dr("Days") = mySqldr.Item("Days")
                        dr("Daypays") = mySqldr.Item("Daypay")
                        dr("Interestrates") = mySqldr.Item("Interestrate")
                        dr("Loanmoneys") = mySqldr.Item("Loan")
                        dr("Artitles") = mySqldr.Item("Artitle")
                        dr("Arnames") = mySqldr.Item("Arname")
                        dr("Loan_pays") = mySqldr.Item("Loan_pay")
                        dr("Interest_pays") = mySqldr.Item("Interest_pay")
                        dr("Totalremains") = mySqldr.Item("Totalremain")
                        da.Tables("View_loancard").Rows.Add(dr)
                    End While
                    mySqldr.Close()

                    If mChkprintdata = "P" Then
                        If da.Tables("View_loancard").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' Layout for the payment listing. The table it receives has Daypays, Loan_pays
                    ' and Interest_pays in place of the Sum columns of the summary.
                    mRptfilename4 = myReportPath & "\Rep_loancardbydaypay.mrt"
                    sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    sti.Load(mRptfilename4)
                    sti.Compile()
                    ' The condition line shows all four filter boxes as typed, including contract
                    ' boxes left empty.
                    sti("Showcondition") = LbDatebegin1.Text & ": " & TxtDaybegin1.Text & " " & _
                                           LbDateend1.Text & ": " & TxtDayend1.Text & " " & _
                                           LbBegin1.Text & ": " & TxtCodebegin1.Text & " " & _
                                           LbEnd1.Text & ": " & TxtCodeend1.Text & " "

                    sti("Companyname") = myCompanyName
                    sti("Companytel") = myCompanyTel
                    sti("Printname") = myUserName
                    sti("Showtitle") = RadioButton4.Text

                    sti.RegData(da)
                    If mChkprintdata = "P" Then
                        sti.Show()
                    Else
                        sti.Design()
                    End If

                End If

                ' Lists head rows with one payment type. The date and contract boxes are ignored
                ' here.
                If RadioButton5.Checked = True Then

                    ' The Paytype code is the first character of the combo text. This report has
                    ' no all-types choice.
                    mSqlstr = "Select * From Loancardhead "
                    mSqlstr = mSqlstr & " Where  Paytype='" & SqlQuoteValue(Mid(ComboPaytype1.Text, 1, 1)) & "' "
                    mSqlstr = mSqlstr & " Order By Contractno"

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = _
                            New OleDb.OleDbCommand(mSqlstr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = _
                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = _
                                              New MySqlCommand(mSqlstr, myConn)
                    End Select

                    da = New DataSet
                    myAdapter.Fill(da, "Loancardhead")
                    If mChkprintdata = "P" Then
                        If da.Tables("Loancardhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' The file name variable is reused from the status branch, but here it points
                    ' to the pay-type layout.
                    mRptfilename2 = myReportPath & "\Rep_loancardbypaytype.mrt"
                    sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    sti.Load(mRptfilename2)
                    sti.Compile()
                    ' The condition line shows the pay-type label and the full combo text, not
                    ' just the one-character code used in the query.
                    sti("Showcondition") = LbPaytype1.Text & ": " & ComboPaytype1.Text & " "

                    sti("Companyname") = myCompanyName
                    sti("Companytel") = myCompanyTel
                    sti("Printname") = myUserName
                    sti("Showtitle") = RadioButton5.Text

                    sti.RegData(da)
                    If mChkprintdata = "P" Then
                        sti.Show()
                    Else
                        sti.Design()
                    End If

                End If

                ' Lists head rows in a contract-number range. As in the payment listing, the
                ' values are compared as text, not by numeric value.
                If RadioButton6.Checked = True Then

                    mSqlstr = "Select * From Loancardhead "
                    ' Both boxes are used as typed. Empty boxes give Between '' And '', which only
                    ' matches empty contract numbers.
                    mSqlstr = mSqlstr & " Where Contractno Between '" & SqlQuoteValue(TxtCodebegin1.Text) & _
                    "' And '" & SqlQuoteValue(TxtCodeend1.Text) & "' "
                    mSqlstr = mSqlstr & " Order By Contractno"

                    Select Case myDatabasetype
                        Case 0
                            myAdapter = New OleDb.OleDbDataAdapter
                            myAdapter.SelectCommand = _
                            New OleDb.OleDbCommand(mSqlstr, myConn)
                        Case 1
                            myAdapter = New SqlClient.SqlDataAdapter
                            myAdapter.SelectCommand = _
                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                        Case 2
                            myAdapter = New MySqlDataAdapter
                            myAdapter.SelectCommand = _
                                              New MySqlCommand(mSqlstr, myConn)
                    End Select

                    da = New DataSet
                    myAdapter.Fill(da, "Loancardhead")
                    If mChkprintdata = "P" Then
                        If da.Tables("Loancardhead").Rows.Count = 0 Then
                            Cursor.Current = Cursors.Default
                            MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            myConn.Close()
                            Exit Sub
                        End If
                    End If

                    ' Layout for the contract-range report. The condition line below shows both
                    ' boxes even when they are empty.
                    mRptfilename3 = myReportPath & "\Rep_loancardbycontractno.mrt"
                    sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                    sti.Load(mRptfilename3)
                    sti.Compile()
                    sti("Showcondition") = LbBegin1.Text & ": " & TxtCodebegin1.Text & "  " & _
                                           LbEnd1.Text & ": " & TxtCodeend1.Text & " "

                    sti("Companyname") = myCompanyName
                    sti("Companytel") = myCompanyTel
                    sti("Printname") = myUserName
                    sti("Showtitle") = RadioButton6.Text

                    sti.RegData(da)
                    If mChkprintdata = "P" Then
                        sti.Show()
                    Else
                        sti.Design()
                    End If

                End If
            Else
                ' Tab 1 repeats the date, status, payment-summary, pay-type and contract-range
                ' selections over View_loancard, and every branch here passes View_loancard as the
                ' table name to Fill.
                If TabControl.SelectedIndex = 1 Then
                    ' Same date-and-status filter as the head-table date report, applied to the
                    ' view with its own controls TxtDaybegin2, TxtDayend2 and ComboCardstatus2.
                    If RadioButton7.Checked = True Then
                        ' Index 0 again means all statuses, and the first character of the text is
                        ' the Cardstatus code otherwise.
                        If ComboCardstatus2.SelectedIndex = 0 Then
                            mSqlstr = "Select * From View_loancard "
                            mSqlstr = mSqlstr & " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & _
                            " And " & SeekDate(TxtDayend2.DateTime) & " "
                            mSqlstr = mSqlstr & " Order By Contractno"
                        Else
                            mSqlstr = "Select * From View_loancard "
                            mSqlstr = mSqlstr & " Where Days Between" & SeekDate(TxtDaybegin2.DateTime) & _
                                         " And " & SeekDate(TxtDayend2.DateTime) & " "
                            mSqlstr = mSqlstr & " And Cardstatus='" & SqlQuoteValue(Mid(ComboCardstatus2.Text, 1, 1)) & "' "
                            mSqlstr = mSqlstr & " Order By Contractno"
                        End If


                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = _
                                New OleDb.OleDbCommand(mSqlstr, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = _
                                                New SqlClient.SqlCommand(mSqlstr, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = _
                                                  New MySqlCommand(mSqlstr, myConn)
                        End Select

                        da = New DataSet
                        ' The view carries an Item per row, so one contract can appear several
                        ' times here, once for each matching view row.
                        myAdapter.Fill(da, "View_loancard")
                        If mChkprintdata = "P" Then
                            If da.Tables("View_loancard").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Detail layout for the date selection. The variables set below follow the
                        ' same pattern as the head-table version.
                        mRptfilename11 = myReportPath & "\Rep_loancardbydetaildays.mrt"
                        sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        sti.Load(mRptfilename11)
                        sti.Compile()
                        sti("Showcondition") = LbDatebegin2.Text & ": " & TxtDaybegin2.Text & "  " & _
                                               LbDateend2.Text & ": " & TxtDayend2.Text & " " & _
                                               LbCardstatus2.Text & ": " & ComboCardstatus2.Text & " "

                        sti("Companyname") = myCompanyName
                        sti("Companytel") = myCompanyTel
                        sti("Printname") = myUserName
                        sti("Showtitle") = RadioButton7.Text

                        sti.RegData(da)
                        If mChkprintdata = "P" Then
                            sti.Show()
                        Else
                            sti.Design()
                        End If
                    End If

                    ' Filters the view by status only. Index 0 again returns every view row
                    ' ordered by contract.
                    If RadioButton8.Checked = True Then

                        If ComboCardstatus2.SelectedIndex = 0 Then
                            mSqlstr = "Select * From View_loancard "
                            mSqlstr = mSqlstr & " Order By Contractno"
                        Else
                            mSqlstr = "Select * From View_loancard "
                            mSqlstr = mSqlstr & " Where  Cardstatus='" & SqlQuoteValue(Mid(ComboCardstatus2.Text, 1, 1)) & "' "
                            mSqlstr = mSqlstr & " Order By Contractno"
                        End If


                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = _
                                New OleDb.OleDbCommand(mSqlstr, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = _
                                                New SqlClient.SqlCommand(mSqlstr, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = _
                                                  New MySqlCommand(mSqlstr, myConn)
                        End Select

                        da = New DataSet
                        myAdapter.Fill(da, "View_loancard")
                        If mChkprintdata = "P" Then
                            If da.Tables("View_loancard").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mRptfilename22 = myReportPath & "\Rep_loancardbydetailcardstatus.mrt"
                        sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        sti.Load(mRptfilename22)
                        sti.Compile()
                        ' The condition line shows the tab 1 status label and combo text.
                        sti("Showcondition") = LbCardstatus2.Text & ": " & ComboCardstatus2.Text & " "

                        sti("Companyname") = myCompanyName
                        sti("Companytel") = myCompanyTel
                        sti("Printname") = myUserName
                        sti("Showtitle") = RadioButton8.Text

                        sti.RegData(da)
                        If mChkprintdata = "P" Then
                            sti.Show()
                        Else
                            sti.Design()
                        End If

                    End If

                    ' Builds the same per-contract totals as the head-table payment summary, but
                    ' each added row also carries the full set of contract fields from the
                    ' per-contract query.
                    If RadioButton9.Checked = True Then

                        With myConn
                            If .State = ConnectionState.Open Then .Close()
                            .ConnectionString = myStrConn
                            .Open()
                        End With

                        ' View_loancard.* supplies the raw columns written below, and the aliases
                        ' add the Sum... and ..._remains columns to the same table.
                        mSqlstr = "Select  View_loancard.*,  Interest As SumInterest, Loan_pay As SumLoan_pay, "
                        mSqlstr = mSqlstr & "  Interest_pay As SumInterest_pay,Loan_remain As Loan_remains, "
                        mSqlstr = mSqlstr & " Interest_remain As Interest_remains,Totalremain As Totalremains"
                        mSqlstr = mSqlstr & " From View_loancard  Where Contractno ='Blank'"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = _
                                                        New OleDb.OleDbCommand(mSqlstr, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = _
                                                        New SqlClient.SqlCommand(mSqlstr, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = _
                                                        New MySqlCommand(mSqlstr, myConn)
                        End Select

                        da = New DataSet
                        ' The table name View_loancard is used by NewRow in the loop and reaches
                        ' the layout through RegData.
                        myAdapter.Fill(da, "View_loancard")

                        ' Same totals query as the head-table summary: one row per contract with
                        ' its highest Item and the sums behind SumInterest, SumLoan_pay and
                        ' SumInterest_pay.
                        mSqlstr = "Select  Contractno,Max(Item) As Maxitem, "
                        mSqlstr = mSqlstr & " Sum(Interest) As Interests,Sum(Loan_pay) As Loan_pays ,"
                        mSqlstr = mSqlstr & " Sum(Interest_pay) As Interest_pays,Sum(Interest_remain) As SumInterest_remains "
                        mSqlstr = mSqlstr & "  From Loancarddetail  "
                        mSqlstr = mSqlstr & " Group By Contractno "
                        mSqlstr = mSqlstr & " Order By Contractno"

                        With myCmd
                            .CommandType = CommandType.Text
                            .CommandText = mSqlstr
                            .Connection = myConn
                            mySqldr = .ExecuteReader()
                        End With

                        ' The arrays are sized afresh for this branch, so nothing from an earlier
                        ' branch in the same call stays in them.
                        ReDim mContractNo(2000)
                        ReDim mMaxItem(2000)
                        ReDim mInterest(2000)
                        ReDim mLoan_Pay(2000)
                        ReDim mInterest_Pay(2000)
                        ReDim mInterest_Remain(2000)
                        i = 0

                        While mySqldr.Read()
                            If i > UBound(mContractNo) Then
                                ReDim Preserve mContractNo(2 * i)
                                ReDim Preserve mMaxItem(2 * i)
                                ReDim Preserve mInterest(2 * i)
                                ReDim Preserve mLoan_Pay(2 * i)
                                ReDim Preserve mInterest_Pay(2 * i)
                                ReDim Preserve mInterest_Remain(2 * i)
                            End If
                            mContractNo(i) = mySqldr.Item("Contractno")
                            mMaxItem(i) = mySqldr.Item("Maxitem")
                            mInterest(i) = mySqldr.Item("Interests")
                            mLoan_Pay(i) = mySqldr.Item("Loan_pays")
                            mInterest_Pay(i) = mySqldr.Item("Interest_pays")
                            mInterest_Remain(i) = mySqldr.Item("SumInterest_remains")

                            i = i + 1

                        End While
                        mySqldr.Close()
                        ' One query per contract again, so the number of round trips grows with
                        ' the number of contracts in Loancarddetail.
                        For iLast = 0 To i - 1

                            ' The per-contract query returns the row at the highest Item, grouped
                            ' on every column so identical rows collapse. With a status chosen,
                            ' contracts in another status add nothing.
                            If ComboCardstatus2.SelectedIndex = 0 Then
                                mSqlstr = "Select Contractno,Days,IDCard,Artitle,Arname,Cardstatus,Stgroup,Refproduct,Quan,Amount,Price,"
                                mSqlstr = mSqlstr & " Down,Loan,Interestrate,Interesttype,Paytype,Paytypedes,Personcode,Personname,"
                                mSqlstr = mSqlstr & " Zonecode,Zonedes,Salecode,Saledes,Comments,Personmoneycode,Personmoneyname,"
                                mSqlstr = mSqlstr & " Interest_remain,Loan_remain,Totalremain From View_loancard"
                                ' The contract number passes through SqlQuoteValue, so a number
                                ' containing a quote, such as A'1, still forms the valid literal
                                ' 'A''1'.
                                mSqlstr = mSqlstr & " Where  Contractno='" & SqlQuoteValue(mContractNo(iLast)) & "' And Item=" & mMaxItem(iLast) & " "
                                mSqlstr = mSqlstr & " Group By Contractno,Days,IDCard,Artitle,Arname,Cardstatus,Stgroup,Refproduct,Quan,Amount,Price,"
                                mSqlstr = mSqlstr & " Down,Loan,Interestrate,Interesttype,Paytype,Paytypedes,Personcode,Personname,"
                                mSqlstr = mSqlstr & " Zonecode,Zonedes,Salecode,Saledes,Comments,Personmoneycode,Personmoneyname,"
                                mSqlstr = mSqlstr & " Interest_remain,Loan_remain,Totalremain"
                                mSqlstr = mSqlstr & " Order By Contractno"
                            Else
                                mSqlstr = "Select Contractno,Days,IDCard,Artitle,Arname,Cardstatus,Stgroup,Refproduct,Quan,Amount,Price,"
                                mSqlstr = mSqlstr & " Down,Loan,Interestrate,Interesttype,Paytype,Paytypedes,Personcode,Personname,"
                                mSqlstr = mSqlstr & " Zonecode,Zonedes,Salecode,Saledes,Comments,Personmoneycode,Personmoneyname,"
                                mSqlstr = mSqlstr & " Interest_remain,Loan_remain,Totalremain From View_loancard"
                                mSqlstr = mSqlstr & " Where  Cardstatus='" & SqlQuoteValue(Mid(ComboCardstatus2.Text, 1, 1)) & "' "
                                mSqlstr = mSqlstr & " And  Contractno='" & SqlQuoteValue(mContractNo(iLast)) & "' And Item=" & mMaxItem(iLast) & " "
                                mSqlstr = mSqlstr & " Group By Contractno,Days,IDCard,Artitle,Arname,Cardstatus,Stgroup,Refproduct,Quan,Amount,Price,"
                                mSqlstr = mSqlstr & " Down,Loan,Interestrate,Interesttype,Paytype,Paytypedes,Personcode,Personname,"
                                mSqlstr = mSqlstr & " Zonecode,Zonedes,Salecode,Saledes,Comments,Personmoneycode,Personmoneyname,"
                                mSqlstr = mSqlstr & " Interest_remain,Loan_remain,Totalremain"
                                mSqlstr = mSqlstr & " Order By Contractno"
                            End If


                            With myCmd
                                .CommandType = CommandType.Text
                                .CommandText = mSqlstr
                                .Connection = myConn
                                mySqldr = .ExecuteReader()
                            End With

                            While mySqldr.Read()
                                dr = da.Tables("View_loancard").NewRow()
                                ' The columns keep their view names here because View_loancard.*
                                ' supplied them, unlike the aliased names in the head-table
                                ' summary.
                                dr("Contractno") = mySqldr.Item("Contractno")
                                dr("Days") = mySqldr.Item("Days")
                                dr("IDCard") = mySqldr.Item("IDCard")
                                dr("Artitle") = mySqldr.Item("Artitle")
                                dr("Arname") = mySqldr.Item("Arname")
                                dr("Cardstatus") = mySqldr.Item("Cardstatus")
                                dr("Stgroup") = mySqldr.Item("Stgroup")
                                dr("Refproduct") = mySqldr.Item("Refproduct")
                                dr("Quan") = mySqldr.Item("Quan")
                                dr("Amount") = mySqldr.Item("Amount")
                                dr("Price") = mySqldr.Item("Price")
                                dr("Down") = mySqldr.Item("Down")

                                dr("Refproduct") = mySqldr.Item("Refproduct")
                                dr("Loan") = mySqldr.Item("Loan")
                                dr("Interestrate") = mySqldr.Item("Interestrate")
                                dr("Interesttype") = mySqldr.Item("Interesttype")
                                dr("Paytype") = mySqldr.Item("Paytype")
                                dr("Paytypedes") = mySqldr.Item("Paytypedes")
                                dr("Personcode") = mySqldr.Item("Personcode")
                                dr("Personname") = mySqldr.Item("Personname")
                                dr("Zonecode") = mySqldr.Item("Zonecode")
                                dr("Zonedes") = mySqldr.Item("Zonedes")
                                dr("Salecode") = mySqldr.Item("Salecode")
                                dr("Saledes") = mySqldr.Item("Saledes")
                                dr("Comments") = mySqldr.Item("Comments")
                                dr("Personmoneycode") = mySqldr.Item("Personmoneycode")
                                dr("Personmoneyname") = mySqldr.Item("Personmoneyname")
                                ' Same derivation as in the payment summary: total interest minus
                                ' the summed Interest_remain plus the Interest_remain of the
                                ' highest Item. For example, 300 - 120 + 40 = 220.
                                dr("SumInterest") = mInterest(iLast) - mInterest_Remain(iLast) + mySqldr.Item("Interest_remain")
                                ' The payment totals again come from the arrays, so they cover all
                                ' detail rows of the contract, not only the highest Item.
                                dr("SumLoan_pay") = mLoan_Pay(iLast)
                                dr("SumInterest_pay") = mInterest_Pay(iLast)
                                dr("Loan_remains") = mySqldr.Item("Loan_remain")
                                dr("Interest_remains") = mySqldr.Item("Interest_remain")
                                dr("Totalremains") = mySqldr.Item("Totalremain")
                                da.Tables("View_loancard").Rows.Add(dr)
                            End While
                            ' Closed before the next contract's query, as in the summary branch.
                            mySqldr.Close()
                        Next


                        If mChkprintdata = "P" Then
                            If da.Tables("View_loancard").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        ' Layout for the detail payment summary. Its data source must match the
                        ' View_loancard table built here, including the added aliased Sum and
                        ' remains columns.
                        mRptfilename11 = myReportPath & "\Rep_loancardbydetailpayment.mrt"
                        sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        sti.Load(mRptfilename11)
                        sti.Compile()
                        ' Only the status appears in the condition line, because this summary has
                        ' no date or contract filter.
                        sti("Showcondition") = LbCardstatus2.Text & ": " & ComboCardstatus2.Text & " "

                        sti("Companyname") = myCompanyName
                        sti("Companytel") = myCompanyTel
                        sti("Printname") = myUserName
                        sti("Showtitle") = RadioButton9.Text

                        sti.RegData(da)
                        If mChkprintdata = "P" Then
                            sti.Show()
                        Else
                            sti.Design()
                        End If

                    End If
                    ' Filters the view by pay type. The first character of ComboPaytype2 is always
                    ' used, since there is no all-types case.
                    If RadioButton10.Checked = True Then

                        mSqlstr = "Select * From View_loancard "
                        mSqlstr = mSqlstr & " Where  Paytype='" & SqlQuoteValue(Mid(ComboPaytype2.Text, 1, 1)) & "' "
                        mSqlstr = mSqlstr & " Order By Contractno"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = _
                                New OleDb.OleDbCommand(mSqlstr, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = _
                                                New SqlClient.SqlCommand(mSqlstr, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = _
                                                  New MySqlCommand(mSqlstr, myConn)
                        End Select

                        da = New DataSet
                        myAdapter.Fill(da, "View_loancard")
                        If mChkprintdata = "P" Then
                            If da.Tables("View_loancard").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mRptfilename22 = myReportPath & "\Rep_loancardbydetailpaytype.mrt"
                        sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        sti.Load(mRptfilename22)
                        sti.Compile()
                        ' The condition line shows the tab 1 pay-type label and the full combo
                        ' text.
                        sti("Showcondition") = LbPaytype2.Text & ": " & ComboPaytype2.Text & " "

                        sti("Companyname") = myCompanyName
                        sti("Companytel") = myCompanyTel
                        sti("Printname") = myUserName
                        sti("Showtitle") = RadioButton10.Text

                        sti.RegData(da)
                        If mChkprintdata = "P" Then
                            sti.Show()
                        Else
                            sti.Design()
                        End If

                    End If
                    ' Selects a contract-number range over the view using TxtCodebegin2 and
                    ' TxtCodeend2. As on tab 0, both boxes are used as typed and compared as text.
                    If RadioButton11.Checked = True Then

                        mSqlstr = "Select * From View_loancard "
                        mSqlstr = mSqlstr & " Where Contractno Between '" & SqlQuoteValue(TxtCodebegin2.Text) & _
                        "' And '" & SqlQuoteValue(TxtCodeend2.Text) & "' "
                        mSqlstr = mSqlstr & " Order By Contractno"

                        Select Case myDatabasetype
                            Case 0
                                myAdapter = New OleDb.OleDbDataAdapter
                                myAdapter.SelectCommand = _
                                New OleDb.OleDbCommand(mSqlstr, myConn)
                            Case 1
                                myAdapter = New SqlClient.SqlDataAdapter
                                myAdapter.SelectCommand = _
                                                New SqlClient.SqlCommand(mSqlstr, myConn)
                            Case 2
                                myAdapter = New MySqlDataAdapter
                                myAdapter.SelectCommand = _
                                                  New MySqlCommand(mSqlstr, myConn)
                        End Select

                        da = New DataSet
                        myAdapter.Fill(da, "View_loancard")
                        If mChkprintdata = "P" Then
                            If da.Tables("View_loancard").Rows.Count = 0 Then
                                Cursor.Current = Cursors.Default
                                MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                myConn.Close()
                                Exit Sub
                            End If
                        End If

                        mRptfilename3 = myReportPath & "\Rep_loancardbydetailcontractno.mrt"
                        sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                        sti.Load(mRptfilename3)
                        sti.Compile()
                        sti("Showcondition") = LbBegin2.Text & ": " & TxtCodebegin2.Text & "  " & _
                                               LbEnd2.Text & ": " & TxtCodeend2.Text & " "

                        sti("Companyname") = myCompanyName
                        sti("Companytel") = myCompanyTel
                        sti("Printname") = myUserName
                        sti("Showtitle") = RadioButton11.Text

                        sti.RegData(da)
                        If mChkprintdata = "P" Then
                            sti.Show()
                        Else
                            sti.Design()
                        End If

                    End If
                Else
                    ' Tab 2 holds the two analyses. Each builds its table by hand, with a fixed
                    ' count of twelve rows and seven rows.
                    If TabControl.SelectedIndex = 2 Then
                        ' Monthly totals of loan and interest payments for one year, grouped by
                        ' Daypay.
                        If RadioButton12.Checked = True Then

                            With myConn
                                If .State = ConnectionState.Open Then .Close()
                                .ConnectionString = myStrConn
                                .Open()
                            End With

                            ' The aliases give the table the columns Months, Sumloanpay,
                            ' Suminterestpay and Totalall. The report rows are added one per month
                            ' below.
                            mSqlstr = "SELECT RefNo As Months,Loan_pay As Sumloanpay,Interest_pay As Suminterestpay, "
                            mSqlstr = mSqlstr & " Totalremain As Totalall FROM  Loancarddetail "
                            ' The literal 'XXXXBLANKXXXX' limits the Fill to the column layout,
                            ' which gives the hand-built table its four aliased columns.
                            mSqlstr = mSqlstr & " Where Contractno ='XXXXBLANKXXXX' "

                            Select Case myDatabasetype
                                Case 0
                                    myAdapter = New OleDb.OleDbDataAdapter
                                    myAdapter.SelectCommand = _
                                                            New OleDb.OleDbCommand(mSqlstr, myConn)
                                Case 1
                                    myAdapter = New SqlClient.SqlDataAdapter
                                    myAdapter.SelectCommand = _
                                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                                Case 2
                                    myAdapter = New MySqlDataAdapter
                                    myAdapter.SelectCommand = _
                                                            New MySqlCommand(mSqlstr, myConn)
                            End Select

                            da = New DataSet
                            ' The table is named Loancard, and the analysis layout's data source
                            ' must use that name.
                            myAdapter.Fill(da, "Loancard")

                            ' iYear stays 0 when the year box is blank, and the monthly query then
                            ' filters on year 0.
                            Dim iYear As Integer = 0

                            ' Trim makes a box holding only spaces count as blank, which leaves
                            ' iYear at 0.
                            If Trim(TxtYear.Text).Length > 0 Then
                                ' A year above 2500 is shifted down by 543, so 2567 becomes 2024
                                ' and 2024 stays 2024. A non-numeric entry makes CInt throw, and
                                ' the Catch shows it.
                                If CInt(TxtYear.Text) > 2500 Then
                                    iYear = CInt(TxtYear.Text) - 543
                                Else
                                    iYear = CInt(TxtYear.Text)
                                End If
                            End If

                            ' Always adds twelve rows, one per month, with zeros for months that
                            ' have no payments. The empty check below therefore never stops this
                            ' report.
                            For iMonth = 1 To 12

                                mAnaly = 0
                                mAnalyLoanPay = 0
                                mAnalyInterestPay = 0

                                ' The sums are taken in the loop below, not by SQL Sum. Every
                                ' detail row of the month is fetched, so a null value reaches CDec
                                ' instead of being ignored as Sum would ignore it.
                                mSqlstr = "Select  Loan_pay As Sumloanpay, Interest_pay As Suminterestpay  From Loancarddetail "
                                ' Month() and Year() exist in Access, SQL Server and MySQL, so the
                                ' same text runs on all three providers.
                                mSqlstr = mSqlstr & " Where Month(Daypay) = " & iMonth & " And Year(Daypay)=" & iYear & " "

                                ' The adapter is rebuilt every month because its command text
                                ' changes with iMonth.
                                Select Case myDatabasetype
                                    Case 0
                                        myAdapter = New OleDb.OleDbDataAdapter
                                        myAdapter.SelectCommand = _
                                                                New OleDb.OleDbCommand(mSqlstr, myConn)
                                    Case 1
                                        myAdapter = New SqlClient.SqlDataAdapter
                                        myAdapter.SelectCommand = _
                                                                New SqlClient.SqlCommand(mSqlstr, myConn)
                                    Case 2
                                        myAdapter = New MySqlDataAdapter
                                        myAdapter.SelectCommand = _
                                                                New MySqlCommand(mSqlstr, myConn)
                                End Select

                                da1 = New DataSet
                                ' myConn is already open, so Fill runs on it directly. The loop
                                ' below reads the table by the name Loancarddetail.
                                myAdapter.Fill(da1, "Loancarddetail")

                                ' A month with no payments returns zero rows, so the loop is
                                ' skipped and the row below records 0, 0 and 0.
                                For iOld = 0 To da1.Tables("Loancarddetail").Rows.Count - 1

                                    ' A DBNull in either column makes CDec throw, which ends the
                                    ' report through the Catch. mAnaly is recomputed from both
                                    ' running totals on each row. For example, rows of 1000/50 and
                                    ' 500/25 give 1500, 75 and 1575.
                                    mAnalyLoanPay = mAnalyLoanPay + CDec(da1.Tables("Loancarddetail").Rows(iOld).Item("Sumloanpay"))
                                    mAnalyInterestPay = mAnalyInterestPay + CDec(da1.Tables("Loancarddetail").Rows(iOld).Item("Suminterestpay"))
                                    mAnaly = mAnalyLoanPay + mAnalyInterestPay

                                Next
                                mySqldr.Close()

                                dr = da.Tables("Loancard").NewRow()
                                ' Months is RefNo under an alias, so the month number is stored in
                                ' whatever type the RefNo column has.
                                dr("Months") = iMonth
                                dr("Sumloanpay") = mAnalyLoanPay
                                ' DataTable column lookup by name ignores case when the name is
                                ' unambiguous, so this finds Suminterestpay.
                                dr("SumInterestpay") = mAnalyInterestPay
                                ' Totalall holds the month's loan plus interest payments, not the
                                ' Totalremain it was aliased from.
                                dr("Totalall") = mAnaly
                                da.Tables("Loancard").Rows.Add(dr)
                            Next

                            If mChkprintdata = "P" Then
                                If da.Tables("Loancard").Rows.Count = 0 Then
                                    Cursor.Current = Cursors.Default
                                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    myConn.Close()
                                    Exit Sub
                                End If
                            End If

                            mRptfilename = myReportPath & "\Rep_loancardbyanalysispayment.mrt"
                            sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                            sti.Load(mRptfilename)
                            sti.Compile()
                            ' The year is shown as typed, so 2567 appears in the header even
                            ' though the query used 2024.
                            sti("Showcondition") = LbYear.Text & ": " & TxtYear.Text

                            sti("Companyname") = myCompanyName
                            sti("Companytel") = myCompanyTel
                            sti("Printname") = myUserName
                            sti("Showtitle") = RadioButton12.Text

                            ' RegData passes the twelve-row Loancard table to the layout.
                            sti.RegData(da)
                            If mChkprintdata = "P" Then
                                sti.Show()
                            Else
                                sti.Design()
                            End If

                        End If

                        ' Counts the contracts in Loancardhead for each status code, one row per
                        ' code.
                        If RadioButton13.Checked = True Then

                            ' IDCard As Amount only gives the table a column named Amount. The
                            ' rows added below put the counts in it.
                            mSqlstr = "SELECT Cardstatus,IDCard As Amount"
                            mSqlstr = mSqlstr & " FROM  Loancardhead "
                            mSqlstr = mSqlstr & " Where Contractno ='XXXXBLANKXXXX' "
                            Select Case myDatabasetype
                                Case 0
                                    myAdapter = New OleDb.OleDbDataAdapter
                                    myAdapter.SelectCommand = _
                                                            New OleDb.OleDbCommand(mSqlstr, myConn)
                                Case 1
                                    myAdapter = New SqlClient.SqlDataAdapter
                                    myAdapter.SelectCommand = _
                                                            New SqlClient.SqlCommand(mSqlstr, myConn)
                                Case 2
                                    myAdapter = New MySqlDataAdapter
                                    myAdapter.SelectCommand = _
                                                            New MySqlCommand(mSqlstr, myConn)
                            End Select

                            da = New DataSet
                            ' The resulting table has only the two columns Cardstatus and Amount,
                            ' and it receives the seven rows built below.
                            myAdapter.Fill(da, "Loancard")


                            ' Always adds seven rows, for status codes 1 to 7, compared as the
                            ' text '1' to '7'.
                            For iStatus = 1 To 7

                                mSumamount = 0

                                mSqlstr = "Select  Count(Contractno) As Amount From Loancardhead "
                                ' The loop counter is joined into the text, so iStatus 3 gives
                                ' Cardstatus = '3'. Codes outside 1 to 7 are never counted.
                                mSqlstr = mSqlstr & " Where Cardstatus = '" & iStatus & "'"

                                With myCmd
                                    .CommandType = CommandType.Text
                                    .CommandText = mSqlstr
                                    .Connection = myConn
                                    ' One reader per status. Each is closed before the next
                                    ' iteration's ExecuteReader.
                                    mySqldr = .ExecuteReader()
                                End With
                                ' Count always returns exactly one row, so a status with no cards
                                ' records 0.
                                mySqldr.Read()
                                If mySqldr.HasRows = True Then
                                    ' The count is converted to Decimal on assignment and then
                                    ' stored in the Amount column, whose type comes from IDCard in
                                    ' the placeholder query.
                                    mSumamount = mySqldr.Item("Amount")
                                End If
                                mySqldr.Close()

                                dr = da.Tables("Loancard").NewRow()
                                ' Cardstatus receives the integer loop value, stored in the type
                                ' of the head table's Cardstatus column.
                                dr("Cardstatus") = iStatus
                                dr("Amount") = mSumamount
                                da.Tables("Loancard").Rows.Add(dr)
                            Next

                            ' Seven rows are always added, so this check never stops the report.
                            If mChkprintdata = "P" Then
                                If da.Tables("Loancard").Rows.Count = 0 Then
                                    Cursor.Current = Cursors.Default
                                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                    myConn.Close()
                                    Exit Sub
                                End If
                            End If

                            mRptfilename = myReportPath & "\Rep_loancardbyanalysiscardstatus.mrt"
                            sti.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
                            sti.Load(mRptfilename)
                            ' Unlike the other branches, this one does not assign Showcondition,
                            ' so it keeps the value defined in the layout file.
                            sti.Compile()

                            sti("Companyname") = myCompanyName
                            sti("Companytel") = myCompanyTel
                            sti("Printname") = myUserName
                            sti("Showtitle") = RadioButton13.Text

                            sti.RegData(da)
                            If mChkprintdata = "P" Then
                                sti.Show()
                            Else
                                sti.Design()
                            End If

                        End If
                    End If
                End If
            End If
            ' Reached only when no branch exited early or threw. The reader and the connection are
            ' closed here, and the Finally closes the connection once more.
            mySqldr.Close()
            myConn.Close()

        Catch ex As Exception
            ' Any failure ends here with the message: a missing file, a bad year, too many
            ' contracts, a DBNull or a SQL error. Show and Design come last in each branch, so
            ' nothing is displayed for a branch that failed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally

            ' Runs on every exit, including the early Exit Sub paths. It restores the cursor and
            ' closes the connection, and closing an already closed connection does nothing.
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try


    End Sub

End Class
