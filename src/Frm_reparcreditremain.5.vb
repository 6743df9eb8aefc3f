Imports MySql.Data.MySqlClient
Partial Public Class Frm_reparcreditremain
    ''' <summary>
    ''' Builds the report of the checked option on the credit cards (View_arcredit), as
    ''' Frm_reparcardremain does for the fixed-rate cards, then previews it when mChkprintdata is "P"
    ''' and opens the designer for any other value. Options 1 to 6 fill a template table (the
    ''' 'Blank' query gives its columns) one row per contract; 7 to 9 list the instalments.
    ''' </summary>
    Private Sub PrintData(ByVal mChkprintdata As String)
        Dim Mydataset As DataSet
        Dim mypayset As DataSet
        Dim mTable As DataTable
        Dim mRow As DataRow
        Dim mCommand As String = ""
        Dim mReportFile As String = ""
        Dim mCondition As String = ""
        Dim mTitle As String = ""
        Dim MyReport As Stimulsoft.Report.StiReport
        ' Each query gets its own parameter list. SqlParam numbers placeholders from the list's
        ' count and SetSqlParams names them @p0, @p1 in the same order, so a fresh list is made
        ' before each query that follows another.
        Dim mParams As New List(Of Object)
        Dim mContractno As String
        Dim Sumpay As Decimal
        Dim mSumservice As Decimal
        Dim mSumdeposit As Decimal
        Dim mValue As Object
        Dim mDayend As Date

        ' Permission is checked before any connection is made, so a refused action does nothing.
        If mChkprintdata = "P" Then
            If mCanprint = "N" Then Exit Sub
        Else
            If mCandesign = "N" Then Exit Sub
        End If
        ' Only the connection is made here. FillData builds its own commands, and SqlValue reuses
        ' the shared myCmd on this connection.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
            Case 1
                myConn = New SqlClient.SqlConnection
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
        End Select
        MyReport = New Stimulsoft.Report.StiReport
        Try
            Cursor.Current = Cursors.WaitCursor
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Status and Artype make the tail of the condition line. Options 1 to 8 put their own
            ' parts before it, and option 9 replaces it.
            mCondition = LbStatus.Text & ": " & ComboCardstatus.Text & "  " & LbTrans.Text & ": " & ComboArtype.Text & "  "

            If RadioButton1.Checked = True Or RadioButton2.Checked = True Or RadioButton3.Checked = True Then
                mReportFile = If(RadioButton1.Checked, "bydateline", If(RadioButton2.Checked, "byperson", "byzone"))
                mTitle = If(RadioButton1.Checked, RadioButton1, If(RadioButton2.Checked, RadioButton2, RadioButton3)).Text
                ' The aliases copy Arname and Paymoney to make the extra text and money columns
                ' (phone, adjustment, service, deposit, total) that the rows below are filled
                ' into.
                mCommand = " Select Dateline As Datelines,Contractno As Contractnos , Arname As Arnames, Arname As Artels, "
                mCommand = mCommand & " Item As Itemremain, Paymoney As Paymoneys, Paymoney As Adjmoney,Paymoney As Servicemoney, "
                mCommand = mCommand & " Paymoney As Depositmoney, Paymoney As Totalalls, Artype As Artypes "
                mCommand = mCommand & " From View_arcredit  Where Contractno='Blank'"
                Mydataset = New DataSet
                FillData(Mydataset, "View_arcredit", mCommand, mParams)
                mTable = Mydataset.Tables("View_arcredit")

                ' The contracts with an instalment due in the range, of the collector or zone given (any
                ' part of the code, as in Frm_reparcardremain).
                mParams = New List(Of Object)
                ' The dates come first in the text, then the code, then CardFilter, so the
                ' placeholders follow the order in which the list receives the values. Group By
                ' leaves one row per contract with any instalment due in the range.
                mCommand = "Select Contractno From View_arcredit Where Dateline Between " & SqlParam(mParams, Txtdaybegin.DateTime.Date) & " And " & SqlParam(mParams, Txtdayend.DateTime.Date) & " "
                If RadioButton2.Checked = True Then mCommand = mCommand & " And Personcode Like " & SqlParam(mParams, "%" & TxtCode1.Text & "%") & " "
                If RadioButton3.Checked = True Then mCommand = mCommand & " And Zonecode Like " & SqlParam(mParams, "%" & TxtCode1.Text & "%") & " "
                mCommand = mCommand & CardFilter(mParams) & " Group By Contractno Order By Contractno "
                mypayset = New DataSet
                FillData(mypayset, "Contract", mCommand, mParams)

                For Each mContract As DataRow In mypayset.Tables("Contract").Rows
                    ' Both totals are reset per contract. The row takes mTotalAdjmoney as CalAdj
                    ' leaves it after the last instalment.
                    mTotalAdjmoney = 0
                    Sumpay = 0
                    ' Everything still unpaid from the start of the books up to the end date.
                    mParams = New List(Of Object)
                    mCommand = "Select * From View_arcredit Where Dateline Between " & SqlParam(mParams, myDatebegin) & " And " & SqlParam(mParams, Txtdayend.DateTime.Date) & " "
                    ' Status 'N' keeps only unpaid instalments. A contract with nothing unpaid up
                    ' to the end date yields an empty grid and no row.
                    mCommand = mCommand & " And Contractno=" & SqlParam(mParams, mContract.Item("Contractno")) & " And Status='N' "
                    mCommand = mCommand & CardFilter(mParams) & " Order By Item "
                    Dim mDetail As New DataSet
                    FillData(mDetail, "View_arcredit", mCommand, mParams)
                    ' CalAdj reads the focused row of the grid, so the grid walks the instalments.
                    GridControl.DataSource = mDetail.Tables("View_arcredit")
                    If GridView.RowCount > 0 Then
                        mRow = mTable.NewRow
                        ' The last unpaid instalment supplies the row's due date, name and Artype,
                        ' and sets mCardFinetype before CalAdj is called.
                        GridView.MoveLast()
                        mRow.Item("Datelines") = GridView.GetFocusedRowCellValue("Dateline")
                        mContractno = GridView.GetFocusedRowCellValue("Contractno")
                        mRow.Item("Contractnos") = mContractno
                        mRow.Item("Arnames") = GridView.GetFocusedRowCellValue("Artitle") & " " & GridView.GetFocusedRowCellValue("Arname")
                        mRow.Item("Artypes") = GridView.GetFocusedRowCellValue("Artype")
                        mCardFinetype = GridView.GetFocusedRowCellValue("Finetype")
                        mParams = New List(Of Object)
                        ' The phone comes from Arhistory by IDCard. Prefixing "" turns a missing
                        ' row or a null into an empty string.
                        mRow.Item("Artels") = "" & SqlValue("Select Artel From Arhistory Where IDCard=" & SqlParam(mParams, GridView.GetFocusedRowCellValue("IDCard")), mParams)
                        GridView.MoveFirst()
                        ' After the walk, Itemremain holds the count of unpaid instalments and
                        ' Paymoneys their sum: three of 1,000 give 3 and 3,000.
                        For j = 0 To GridView.RowCount - 1
                            mItem = j + 1
                            mRow.Item("Itemremain") = mItem
                            Sumpay = Sumpay + GridView.GetFocusedRowCellValue("Paymoney")
                            mRow.Item("Paymoneys") = Sumpay
                            ' CalAdj runs once per instalment with the end date, while the grid is
                            ' focused on that instalment, so MoveNext has to follow it.
                            Call CalAdj(Txtdayend.DateTime)
                            mRow.Item("Adjmoney") = mTotalAdjmoney
                            GridView.MoveNext()
                        Next
                        ' Services and deposits of a credit card carry Cardtype '2'.
                        mParams = New List(Of Object)
                        mValue = SqlValue("Select Sum(Total) From View_service Where Contractno=" & SqlParam(mParams, mContractno) & " And Cardtype='2' And Status='N'", mParams)
                        ' A Sum over no rows returns null, which is read here as 0.
                        mSumservice = If(IsDBNull(mValue) Or mValue Is Nothing, 0, mValue)
                        mParams = New List(Of Object)
                        mValue = SqlValue("Select Sum(Depositremain) From View_deposit Where Contractno=" & SqlParam(mParams, mContractno) & " And Cardtype='2' And Status='N'", mParams)
                        mSumdeposit = If(IsDBNull(mValue) Or mValue Is Nothing, 0, mValue)
                        mRow.Item("Servicemoney") = mSumservice
                        mRow.Item("Depositmoney") = mSumdeposit
                        ' E.g. 3,000 due + 150 adjustment + 200 service − 500 deposit gives 2,850.
                        mRow.Item("Totalalls") = Sumpay + mTotalAdjmoney + mSumservice - mSumdeposit
                        mTable.Rows.Add(mRow)
                    End If
                Next
                ' The date range goes before the status and Artype part. Options 2 and 3 then add
                ' their label, the code and mDes.
                mCondition = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & LbEndday.Text & ": " & Txtdayend.Text & "  " & mCondition
                If RadioButton2.Checked = True Or RadioButton3.Checked = True Then
                    mCondition = mCondition & If(RadioButton2.Checked, LbPerson, LbZone).Text & ": " & TxtCode1.Text & " " & mDes
                End If
            End If

            If RadioButton4.Checked = True Or RadioButton5.Checked = True Then
                ' Overdue up to the begin date (option 4) or the end date (option 5), one row per
                ' contract with the number and sum of its unpaid instalments.
                mDayend = If(RadioButton4.Checked, Txtdaybegin.DateTime.Date, Txtdayend.DateTime.Date)
                mReportFile = If(RadioButton4.Checked, "byall", "byitem")
                mTitle = If(RadioButton4.Checked, RadioButton4, RadioButton5).Text
                ' Artitle and IDCard are grouped so the loop can build the full name and look up
                ' the phone. Max(Item) and Max(Daypay) only provide columns, which the loop
                ' overwrites with the last paid instalment.
                mCommand = "Select Contractno As Contractnos, Artitle, Arname As Arnames, Arname As Artels, Payday, Artype As Artypes, "
                mCommand = mCommand & " Count(Item) As Itemremain, Sum(Paymoney) As Paymoneys, Max(Item) As Item, Max(Daypay) As Lastdaypay, IDCard "
                mCommand = mCommand & " From View_arcredit Where Dateline Between " & SqlParam(mParams, myDatebegin) & " And " & SqlParam(mParams, mDayend) & " And Status='N' "
                mCommand = mCommand & CardFilter(mParams)
                mCommand = mCommand & " Group By Contractno, Artitle, Arname, Payday, Artype, IDCard "
                If RadioButton5.Checked = True Then
                    ' The first character of ComboChk's text is written into the SQL as the
                    ' comparison. E.g. text starting with ">" and TxtItem 3 give Having
                    ' Count(Item) > 3, keeping contracts with more than three unpaid instalments.
                    mCommand = mCommand & " Having Count(Item) " & Mid(ComboChk.Text, 1, 1) & " " & SqlParam(mParams, TxtItem.Value) & " "
                End If
                mCommand = mCommand & " Order By Contractno "
                Mydataset = New DataSet
                FillData(Mydataset, "View_arcredit", mCommand, mParams)
                For Each mRow In Mydataset.Tables("View_arcredit").Rows
                    mRow.Item("Arnames") = mRow.Item("Artitle") & " " & mRow.Item("Arnames")
                    mParams = New List(Of Object)
                    mRow.Item("Artels") = "" & SqlValue("Select Artel From Arhistory Where IDCard=" & SqlParam(mParams, mRow.Item("IDCard")), mParams)
                    ' The last instalment paid and the day it was paid.
                    mParams = New List(Of Object)
                    ' The last paid item is looked for over the whole contract, not only up to the
                    ' date. When none is paid, this gives 0.
                    mValue = SqlValue("Select Max(Item) From View_arcredit Where Contractno=" & SqlParam(mParams, mRow.Item("Contractnos")) & " And Status='Y'", mParams)
                    mRow.Item("Item") = If(IsDBNull(mValue) Or mValue Is Nothing, 0, mValue)
                    mParams = New List(Of Object)
                    ' With Item 0 no row matches, so Lastdaypay becomes null.
                    mValue = SqlValue("Select Daypay From View_arcredit Where Contractno=" & SqlParam(mParams, mRow.Item("Contractnos")) & " And Item=" & SqlParam(mParams, mRow.Item("Item")) & " And Status='Y'", mParams)
                    mRow.Item("Lastdaypay") = If(IsDBNull(mValue) Or mValue Is Nothing, DBNull.Value, mValue)
                Next
                If RadioButton4.Checked = True Then
                    mCondition = LbBeginday.Text & ": " & Txtdaybegin.Text & "  " & mCondition
                Else
                    mCondition = LbEndday.Text & ": " & Txtdayend.Text & "  " & LbChk.Text & " " & ComboChk.Text & " " & TxtItem.Text & "  " & mCondition
                End If
            End If

            If RadioButton6.Checked = True Then
                ' What is left of principal, interest and tax after the last instalment paid; a
                ' contract with nothing paid still owes the whole of its head.
                mReportFile = "byloan"
                mTitle = RadioButton6.Text
                ' Every contract is listed. The Sum columns only give the row its columns and are
                ' replaced below, while Max carries the head's loan, interest, VAT and total onto
                ' the grouped row.
                mCommand = "Select Contractno As Contractnos, Artitle, Arname As Arnames, Days As Dayss, Payday, Artype, "
                mCommand = mCommand & " Max(Item) As Item, Max(Daypay) As Daypay, Sum(Loanremain) As Loanremains, Sum(Interresremain) As Interresremains, "
                mCommand = mCommand & " Sum(Taxremain) As Taxremains, Sum(Allremain) As Allremains, Max(Loan) As Loan, Max(Interesting) As Interesting, Max(Vat) As Vat, Max(Totalall) As Totalall "
                mCommand = mCommand & " From View_arcredit Where Contractno <> '' " & CardFilter(mParams)
                mCommand = mCommand & " Group By Contractno, Artitle, Arname, Days, Payday, Artype Order By Contractno "
                Mydataset = New DataSet
                FillData(Mydataset, "View_arcredit", mCommand, mParams)
                For Each mRow In Mydataset.Tables("View_arcredit").Rows
                    mRow.Item("Arnames") = mRow.Item("Artitle") & " " & mRow.Item("Arnames")
                    mParams = New List(Of Object)
                    ' Ordered by Item descending, the first row is the last paid instalment, and
                    ' its remain columns hold what is still owed after it.
                    mCommand = "Select * From View_arcredit Where Contractno=" & SqlParam(mParams, mRow.Item("Contractnos")) & " And Status='Y' Order By Item Desc"
                    Dim mLast As New DataSet
                    FillData(mLast, "View_arcredit", mCommand, mParams)
                    If mLast.Tables("View_arcredit").Rows.Count > 0 Then
                        With mLast.Tables("View_arcredit").Rows(0)
                            mRow.Item("Item") = .Item("Item")
                            mRow.Item("Daypay") = .Item("Daypay")
                            mRow.Item("Loanremains") = .Item("Loanremain")
                            mRow.Item("Interresremains") = .Item("Interresremain")
                            mRow.Item("Taxremains") = .Item("Taxremain")
                            mRow.Item("Allremains") = .Item("Allremain")
                        End With
                    Else
                        mRow.Item("Item") = 0
                        mRow.Item("Daypay") = DBNull.Value
                        mRow.Item("Loanremains") = mRow.Item("Loan")
                        mRow.Item("Interresremains") = mRow.Item("Interesting")
                        mRow.Item("Taxremains") = mRow.Item("Vat")
                        mRow.Item("Allremains") = mRow.Item("Totalall")
                    End If
                Next
            End If

            If RadioButton7.Checked = True Or RadioButton8.Checked = True Then
                ' The instalments due in the month given; option 8 orders them by the guarantee
                ' asset of the contract, and a contract with none shows mStgroup.
                mReportFile = If(RadioButton7.Checked, "bymonth", "byasset")
                mTitle = If(RadioButton7.Checked, RadioButton7, RadioButton8).Text
                ' CInt throws on a month or year that isn't a number, and the Catch shows it. A
                ' year above 2500 is lowered by 543, so 2567 filters on 2024.
                mCommand = "Select * From View_arcredit Where Month(Dateline)=" & SqlParam(mParams, CInt(ComboMonth.Text))
                mCommand = mCommand & " And Year(Dateline)=" & SqlParam(mParams, CInt(TxtYear.Text) - If(CInt(TxtYear.Text) > 2500, 543, 0)) & " "
                mCommand = mCommand & CardFilter(mParams)
                mCommand = mCommand & If(RadioButton7.Checked, " Order By Contractno,Item ", " Order By Assetcode,Contractno,Item ")
                Mydataset = New DataSet
                FillData(Mydataset, "View_arcredit", mCommand, mParams)
                If RadioButton8.Checked = True Then
                    For Each mRow In Mydataset.Tables("View_arcredit").Rows
                        ' The "" & prefix makes a null asset code count as empty.
                        If ("" & mRow.Item("Assetcode")).Trim.Length = 0 Then mRow.Item("Assetdes") = mStgroup
                    Next
                End If
                mCondition = LbMonth.Text & ": " & ComboMonth.Text & " / " & TxtYear.Text & "  " & mCondition
            End If

            If RadioButton9.Checked = True Then
                mReportFile = "byinvoice"
                mTitle = RadioButton9.Text
                ' The copies of Arname give text columns for the address, the phone and the amount
                ' in words, which are filled below.
                mCommand = " SELECT View_arcredit.*, Arname AS Araddr1, Arname AS Araddr2, Arname AS Artel, Arname As Thaibaht FROM View_arcredit "
                ' The range runs from the start of the books to the invoice day. The contract
                ' codes work as in the other reports: both codes give a range, one code an exact
                ' match.
                mCommand = mCommand & " Where Dateline Between " & SqlParam(mParams, myDatebegin) & " And " & SqlParam(mParams, TxtDays.DateTime.Date) & " "
                If TxtCode1.Text <> "" And TxtCode2.Text <> "" Then
                    mCommand = mCommand & " And Contractno Between " & SqlParam(mParams, TxtCode1.Text) & " And " & SqlParam(mParams, TxtCode2.Text) & " "
                ElseIf TxtCode1.Text <> "" Or TxtCode2.Text <> "" Then
                    mCommand = mCommand & " And Contractno=" & SqlParam(mParams, TxtCode1.Text & TxtCode2.Text) & " "
                End If
                ' The invoice ignores the status and Artype combos, and always takes status '1'
                ' and unpaid instalments.
                mCommand = mCommand & " And Cardstatus='1' And Status='N' Order By Contractno,Item,Dateline "
                Mydataset = New DataSet
                FillData(Mydataset, "View_arcredit", mCommand, mParams)
                ProgressBar.Value = 0
                ProgressBar.Maximum = Mydataset.Tables("View_arcredit").Rows.Count
                For Each mRow In Mydataset.Tables("View_arcredit").Rows
                    mParams = New List(Of Object)
                    Dim mHistory As New DataSet
                    ' The hirer's address and phone come from Arhistory. Without a matching row
                    ' they are left empty.
                    FillData(mHistory, "Arhistory", "Select * From Arhistory Where IDCard=" & SqlParam(mParams, mRow.Item("IDCard")), mParams)
                    If mHistory.Tables("Arhistory").Rows.Count > 0 Then
                        mRow.Item("Araddr1") = mHistory.Tables("Arhistory").Rows(0).Item("Araddr1")
                        mRow.Item("Araddr2") = mHistory.Tables("Arhistory").Rows(0).Item("Araddr2")
                        mRow.Item("Artel") = mHistory.Tables("Arhistory").Rows(0).Item("Artel")
                    Else
                        mRow.Item("Araddr1") = ""
                        mRow.Item("Araddr2") = ""
                        mRow.Item("Artel") = ""
                    End If
                    ' The amount in words is the whole sum the invoice asks of the contract.
                    mParams = New List(Of Object)
                    ' The sum covers every unpaid instalment of the contract up to the invoice
                    ' day, so each row of the same contract carries the same words.
                    mValue = SqlValue("Select Sum(Paymoney) From View_arcredit Where Dateline Between " & SqlParam(mParams, myDatebegin) & " And " & SqlParam(mParams, TxtDays.DateTime.Date) & _
                                      " And Contractno=" & SqlParam(mParams, mRow.Item("Contractno")) & " And Status='N'", mParams)
                    If IsDBNull(mValue) Or mValue Is Nothing Then
                        mRow.Item("Thaibaht") = ""
                    ElseIf myLanguage = "TH" Then
                        ' myLanguage "TH" picks ThaiBaht. Any other value picks EngBaht with the
                        ' main and sub currency names.
                        mRow.Item("Thaibaht") = ThaiBaht(mValue)
                    Else
                        mRow.Item("Thaibaht") = EngBaht(mValue, myMaincurrency, mySubcurrency)
                    End If
                    ' The bar's maximum is the row count, so it is full when the loop ends.
                    ProgressBar.Value = ProgressBar.Value + 1
                Next
                mCondition = LbDays.Text & ": " & TxtDays.Text & "  " & LbCardbegin.Text & ": " & TxtCode1.Text & "  " & LbCardend.Text & ": " & TxtCode2.Text
            End If

            ' Only the preview stops on an empty table. The designer opens even with no rows.
            If mChkprintdata = "P" Then
                If Mydataset.Tables("View_arcredit").Rows.Count = 0 Then
                    Cursor.Current = Cursors.Default
                    MessageBox.Show(mNotFoundMsg, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    myConn.Close()
                    Exit Sub
                End If
            End If
            MyReport.ScriptLanguage = Stimulsoft.Report.StiReportLanguageType.VB
            ' The template is named by the option, e.g. byzone loads Rep_arcreditremainbyzone.mrt.
            ' The variables are set after Compile.
            MyReport.Load(myReportPath & "\Rep_arcreditremain" & mReportFile & ".mrt")
            MyReport.Compile()
            MyReport("Companyname") = myCompanyName
            MyReport("Printname") = myUserName
            MyReport("ShowCondition") = mCondition
            MyReport("Showtitle") = mTitle
            If RadioButton9.Checked = True Then
                ' Only the invoice template gets the company address, phone, tax number and branch
                ' code.
                MyReport("Companyaddr") = myCompanyAddr1 & " " & myCompanyAddr2
                MyReport("Companytel") = myCompanyTel
                MyReport("Companytax") = myCompanyTax
                MyReport("Companybranchcode") = myCompanyBranchcode
            End If
            MyReport.RegData(Mydataset)
            If mChkprintdata = "P" Then
                MyReport.Show()
            Else
                MyReport.Design()
            End If
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The card-status (index 7 = ALL) and tax (index 0 = ALL) filters that every option but the
    ''' invoice offers.
    ''' </summary>
    Private Function CardFilter(ByVal mParams As List(Of Object)) As String
        ' Returns "" when both combos are on ALL. Status comes before Artype, so the caller must
        ' insert the returned text where those two values fall in its parameter order.
        CardFilter = ""
        If ComboCardstatus.SelectedIndex <> 7 Then CardFilter = CardFilter & " And Cardstatus=" & SqlParam(mParams, Mid(ComboCardstatus.Text, 1, 1)) & " "
        If ComboArtype.SelectedIndex <> 0 Then CardFilter = CardFilter & " And Artype=" & SqlParam(mParams, Mid(ComboArtype.Text, 1, 1)) & " "
    End Function

    Private Sub FillData(ByVal mDataset As DataSet, ByVal mName As String, ByVal mSql As String, ByVal mParams As List(Of Object))
        ' Each call builds a new adapter and command on the shared open myConn. Fill then fills
        ' the table named mName in mDataset, adding it when absent.
        Select Case myDatabasetype
            Case 0
                myAdapter = New OleDb.OleDbDataAdapter
                myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
            Case 1
                myAdapter = New SqlClient.SqlDataAdapter
                myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
            Case 2
                myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
        End Select
        SetSqlParams(myAdapter.SelectCommand, mParams)
        myAdapter.Fill(mDataset, mName)
    End Sub

    Private Function SqlValue(ByVal mSql As String, ByVal mParams As List(Of Object)) As Object
        With myCmd
            ' Reuses the shared myCmd against myConn. The parameters are cleared after the call,
            ' so the next query starts empty. ExecuteScalar gives the first column of the first
            ' row, or Nothing when there are no rows.
            .CommandType = CommandType.Text
            .CommandText = mSql
            .Connection = myConn
            SetSqlParams(myCmd, mParams)
            SqlValue = .ExecuteScalar()
            .Parameters.Clear()
        End With
    End Function

    Private Function SqlParam(ByVal mParams As List(Of Object), ByVal mValue As Object) As String
        ' The placeholder index is the value's position, e.g. the third value gives @p2, matching
        ' the name SetSqlParams gives it. OleDb gets "?" and binds by position.
        mParams.Add(mValue)
        If myDatabasetype = 0 Then
            Return "?"
        End If
        Return "@p" & (mParams.Count - 1).ToString()
    End Function

    Private Sub SetSqlParams(ByVal mCommand As Object, ByVal mParams As List(Of Object))
        Dim ip As Integer
        ' The command is late-bound, so one routine serves all three providers. Its parameters are
        ' cleared first, so a reused command carries only this query's values.
        mCommand.Parameters.Clear()
        For ip = 0 To mParams.Count - 1
            mCommand.Parameters.AddWithValue("@p" & ip.ToString(), mParams(ip))
        Next
    End Sub
End Class
