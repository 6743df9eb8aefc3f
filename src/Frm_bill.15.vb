' Recomputes the focused bill detail row of a contract when that row is an installment ("01") or
' fine ("02") entry. Schedule data comes from the loan tables or the credit tables, chosen by the
' card type combo. The method opens one shared connection, picks Add or Edit mode by checking
' whether the bill reference already exists, and narrows the requested installment range to the
' schedule rows actually found. It writes the span, quantity, description and money split back to
' the grid, then walks every grid row to refill "02" and "10" rows. Finally it refreshes totals,
' deposit, close reduction and the taxable base, then calls CalTax; mChkLoop stays False while
' this runs.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports Devexpress.Utils
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraCharts
Imports Stimulsoft.Report
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works only on the row that has focus when it is called, reading its Paytype, Item and
    ''' Itemend cells. Its results go to that row's cells and to the form's money fields. The later
    ''' passes move grid focus, so focus does not stay on the starting row.
    ''' </summary>
    Private Sub CalcPayByItem()
        Dim mItem As Decimal
        Dim mItemend As Decimal
        Dim mItemquan As Decimal
        Dim mLoan_pay As Decimal
        Dim mInterres_pay As Decimal
        Dim mVat_pay As Decimal
        Dim mFinecalc As Decimal
        Dim mPart As String
        Dim mDateline As Date
        Dim mPayround As Decimal
        Dim mServicecalc As Decimal
        Dim mAddnew As String
        Dim mPaymoney As Decimal
        Dim mContractParam As String
        Dim mRefParam As String

        ' The provider follows myDatabasetype: 0 is OleDb, 1 is SqlClient, 2 is MySQL. The shared
        ' fields myConn and myCmd are replaced with new objects on each call; any other value
        ' leaves them as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Dim mySQL As String = ""
        ' mChkLoop is False for the whole run and is set back to True in Finally. That also
        ' happens on the early Exit Sub paths and when an exception is caught.
        mChkLoop = False
        ' OleDb binds "?" placeholders by position, while SqlClient and MySQL bind by the @ name.
        ' Each command here carries exactly one parameter, so binding by position and binding by
        ' name give the same result.
        If myDatabasetype = 0 Then
            mContractParam = "?"
            mRefParam = "?"
        Else
            mContractParam = "@Contractno"
            mRefParam = "@RefNo"
        End If

        Try
            With myConn
                ' The connection is opened before the input checks. The early exits below
                ' therefore depend on Finally to close it again.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' Work stops when the contract number is blank, or when the focused row's Paytype does
            ' not begin with "01" or "02". For example, "02 = Fines" continues, but "10 = Trace"
            ' returns at once.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            If Not Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" And Not Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then Exit Sub
            mLoan_pay = 0
            mInterres_pay = 0
            mVat_pay = 0
            mPaymoney = 0
            mItemquan = 0
            mItem = 0
            mItemend = 0
            mPart = ""
            mDateline = Now.Date
            mPayround = 0
            mFinecalc = 0
            mServicecalc = 0
            ' mAddnew turns into "Edit" only when Billhead already holds a row for TxtRefNo. The
            ' mode then decides three things: unpaid-only or all schedule rows, fine mode "N" or
            ' "ALL", and whether the earlier deposit cut is added back.
            mAddnew = "Add"
            mySQL = "Select * From Billhead  Where RefNo=" & mRefParam
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue(mRefParam, TxtRefNo.Text)
                mySqldr = .ExecuteReader
            End With
            ' HasRows reports whether the result has any rows, whatever Read returned. The reader
            ' is closed before the next command runs on the same connection, so only one reader is
            ' ever open at a time.
            mySqldr.Read()
            If mySqldr.HasRows = True Then mAddnew = "Edit"

            mySqldr.Close()
            Dim mTaxcalctype As String = ""
            ' Index 0 takes the loan path, using Arcardhead and View_arcard. Every other index
            ' takes the credit path, using Arcredithead and View_arcredit. Both paths follow the
            ' same order of steps, but they derive money differently.
            If ComboCardtype.SelectedIndex = 0 Then
                '== Loan ==
                mySQL = "Select * From Arcardhead  Where Contractno=" & mContractParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' Taxcalctype is kept as text; "1", "2" or "3" selects the taxable base. When
                    ' no header row exists, mTaxcalctype stays empty and the base starts at 0.
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mTaxcalctype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                ' In Edit mode this holds the Itemcut total already recorded in Depositref for
                ' this reference. It is added to CalcDeposit's result at the end. A sum over no
                ' rows returns NULL, which the IsDBNull check turns into 0.
                Dim mOldItemcut As Decimal = 0
                If mAddnew = "Edit" Then
                    mySQL = "Select Sum(Itemcut) As OldItemcut " & " From Depositref Where RefNo=" & mRefParam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue(mRefParam, TxtRefNo.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("OldItemcut")) Then mOldItemcut = mySqldr.Item("OldItemcut")
                    End If
                    mySqldr.Close()
                End If

                mItem = GridViewDetail.GetFocusedRowCellValue("Item")
                mItemend = GridViewDetail.GetFocusedRowCellValue("Itemend")
                ' A reversed range shrinks to a single item. For example, Item 5 with Itemend 3
                ' becomes 5 to 5.
                If mItemend < mItem Then mItemend = mItem
                Dim mItemcard As Decimal = 0
                ' The first row in descending order gives the highest schedule item. If the
                ' requested end reaches it, CalcReduceclose supplies the close reduction;
                ' otherwise the reduction is 0. For a 24-item schedule, a range of 20 to 24
                ' computes it and 20 to 23 gives 0. With no schedule rows, mItemcard stays 0,
                ' which is not greater than any end, so the reduction is computed.
                mySQL = "Select * From View_arcard  Where Contractno=" & mContractParam & " Order by Item Desc "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then mItemcard = mySqldr.Item("Item")
                If mItemcard <= mItemend Then
                    mySqldr.Close()
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "")
                Else
                    mySqldr.Close()
                    TxtReduceclose.Value = 0
                End If
                ' Add mode reads only rows with Status 'N', while Edit mode reads every row in the
                ' range. The item bounds are placed into the text as numbers, and the contract
                ' number is bound as a parameter.
                If mAddnew = "Add" Then
                    mySQL = "Select * From View_arcard   " & "Where ContractNo = " & mContractParam & " And  Item Between " & mItem & " And " & mItemend & " And Status = 'N' " & "Order By Dateline "
                Else
                    mySQL = "Select * From View_arcard   " & "Where ContractNo = " & mContractParam & " And  Item Between " & mItem & " And " & mItemend & " " & "Order By Dateline "
                End If
                ' The adapter gets its own new command rather than myCmd, so the contract
                ' parameter is added to that SelectCommand.
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                Dim ds_Chkcard As New DataSet
                myAdapter.Fill(ds_Chkcard, "View_chkcard")
                Dim dt3 As DataTable = ds_Chkcard.Tables("View_chkcard")
                ' When no schedule row matches, the row shows mNotFoundMsg with zero quantity and
                ' money, and the method leaves. Totals and CalTax are skipped, and Finally still
                ' closes the connection.
                If dt3.Rows.Count = 0 Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mNotFoundMsg)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.00)
                    Exit Sub
                End If

                ' Only the first and last rows, ordered by Dateline, are used. The first gives the
                ' real start item and the per-installment loan, interest and VAT amounts; the last
                ' gives the real end item. For example, a request for 3 to 8 in Add mode, with 3
                ' and 4 already paid, yields rows 5 to 8, so Item is 5 and Itemend is 8.
                Dim loopno As Integer
                For loopno = 0 To dt3.Rows.Count - 1
                    If loopno = 0 Then
                        mItem = dt3.Rows(loopno).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        mLoan_pay = dt3.Rows(loopno).Item("Loan_pay")
                        mInterres_pay = dt3.Rows(loopno).Item("Interres_pay")
                        mVat_pay = dt3.Rows(loopno).Item("Vat_pay")
                    End If
                    If loopno = dt3.Rows.Count - 1 Then
                        mItemend = dt3.Rows(loopno).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    End If
                Next
                ' Quantity counts the span from first item to last item, not the number of rows
                ' read. For 5 to 8 it is 4.
                mItemquan = (mItemend - mItem) + 1

                ' A single item gives mPartdes followed by the number. A range gives mPartbegin,
                ' the start, mPartend and the end; for example 5 to 8 reads mPartbegin 5 mPartend
                ' 8. Both language branches build the same text.
                If mItem = mItemend Then
                    If myLanguage = "TH" Then
                        mPart = mPartdes & " " & mItem & " "
                    Else
                        mPart = mPartdes & " " & mItem & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    Else
                        mPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                ' Dateline and Payround come from the last item in the span. If that row is
                ' missing, Dateline stays at today's date and Payround stays 0.
                mySQL = "Select * From View_arcard  Where Contractno=" & mContractParam & " And Item=" & mItemend & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mDateline = mySqldr.Item("Dateline")
                    mPayround = mySqldr.Item("Payround")
                End If
                mySqldr.Close()
                ' Add mode asks CalcPaymoney for the amount due up to the last item's Dateline.
                ' Edit mode multiplies the installment amount by the quantity; for example,
                ' Payround 1500 times 4 gives 6000.
                If mAddnew = "Add" Then
                    mPaymoney = CalcPaymoney(myConn, TxtContractno.Text, mDateline, "N")
                Else
                    mPaymoney = (mPayround * mItemquan)
                End If
                ' The taxable base is interest (1), principal (2) or both (3). Each is multiplied
                ' by the quantity because the amounts came from the first row only. For example,
                ' interest 200, quantity 4 and type "1" give 800; any other type leaves 0.
                TxtTaxcalc.Value = 0
                If mTaxcalctype = "1" Then
                    TxtTaxcalc.Value = (mInterres_pay * mItemquan)
                ElseIf mTaxcalctype = "2" Then
                    TxtTaxcalc.Value = (mLoan_pay * mItemquan)
                ElseIf mTaxcalctype = "3" Then
                    TxtTaxcalc.Value = (mLoan_pay * mItemquan) + (mInterres_pay * mItemquan)
                End If
                TxtLoanpay.Value = mLoan_pay * mItemquan
                TxtInterrespay.Value = mInterres_pay * mItemquan
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPart)
                ' Only Paymoney is rounded to two decimals. The loan, interest and VAT columns
                ' hold the unrounded per-installment amount times the quantity.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Math.Round(mPaymoney, 2))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), (mLoan_pay * mItemquan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), (mInterres_pay * mItemquan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), (mVat_pay * mItemquan))
                ' This pass moves focus from the first row to the last. Every row whose Paytype
                ' starts with "02" gets a fine for the same item span as of TxtDays, using mode
                ' "N" in Add and "ALL" in Edit. The fine is added to the taxable base even when it
                ' is 0, but the row cells are overwritten only when it is positive. A focused "02"
                ' row filled above is overwritten here with the fine.
                GridViewDetail.UpdateTotalSummary()
                GridViewDetail.MoveFirst()
                For loopno = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then
                        If mAddnew = "Add" Then
                            mFinecalc = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "N")
                        Else
                            mFinecalc = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "ALL")
                        End If
                        TxtTaxcalc.Value = TxtTaxcalc.Value + mFinecalc
                        If mFinecalc > 0 Then
                            If myLanguage = "TH" Then
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                            Else
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                            End If
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFinecalc)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next

                ' Rows with Paytype "10" are filled from CalcService. That call takes only the
                ' connection and the contract number, so its result does not depend on the item
                ' span or the mode. A positive value goes to Paymoney, the component columns are
                ' zeroed, and the value also adds to the taxable base.
                GridViewDetail.UpdateTotalSummary()
                GridViewDetail.MoveFirst()
                For loopno = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then
                        mServicecalc = CalcService(myConn, TxtContractno.Text)
                        TxtTaxcalc.Value = TxtTaxcalc.Value + mServicecalc
                        If mServicecalc > 0 Then
                            If myLanguage = "TH" Then
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                            Else
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                            End If
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mServicecalc)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next
                ' Adding a row moves focus off the last edited row, and that new row is deleted at
                ' once. The grid ends with the rows it had, and the summary is refreshed
                ' afterwards.
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If
                GridViewDetail.UpdateTotalSummary()
                ' TxtTotalpay is taken from the summary of the grid's Paymoney column. The amount
                ' due then subtracts the manual reduction and the close reduction. For example,
                ' 6000 plus a 150 fine, less 100 and 0, gives 6050.
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = (TxtTotalpay.Value - TxtTotalreduce.Value) - TxtReduceclose.Value
                ' Edit mode adds the earlier cut back to the deposit; for example, 500 plus 300
                ' gives 800.
                If mAddnew = "Add" Then
                    TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text)
                Else
                    TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text) + mOldItemcut
                End If
            Else
                ' The credit header supplies Taxcalctype the same way as the loan header.
                mySQL = "Select * From Arcredithead  Where Contractno=" & mContractParam & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mTaxcalctype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                Dim mOldItemcut As Decimal = 0
                If mAddnew = "Edit" Then
                    mySQL = "Select Sum(Itemcut) As OldItemcut " & " From Depositref Where RefNo=" & mRefParam & " "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySQL
                        .Connection = myConn
                        .Parameters.Clear()
                        .Parameters.AddWithValue(mRefParam, TxtRefNo.Text)
                        mySqldr = .ExecuteReader
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        If Not IsDBNull(mySqldr.Item("OldItemcut")) Then mOldItemcut = mySqldr.Item("OldItemcut")
                    End If
                    mySqldr.Close()
                End If

                mItem = GridViewDetail.GetFocusedRowCellValue("Item")
                mItemend = GridViewDetail.GetFocusedRowCellValue("Itemend")
                If mItemend < mItem Then mItemend = mItem
                Dim mItemcard As Decimal = 0
                ' The close reduction for credit passes "Frm_arcredit" as the third argument,
                ' where the loan path passes an empty string.
                mySQL = "Select * From View_arcredit  Where Contractno=" & mContractParam & " Order by Item Desc "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then mItemcard = mySqldr.Item("Item")
                If mItemcard <= mItemend Then
                    mySqldr.Close()
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "Frm_arcredit")
                Else
                    mySqldr.Close()
                    TxtReduceclose.Value = 0
                End If
                ' The Status filter works as in the loan path.
                If mAddnew = "Add" Then
                    mySQL = "Select * From View_arcredit   " & "Where ContractNo = " & mContractParam & " And  Item Between " & mItem & " And " & mItemend & " And Status = 'N' " & "Order By Dateline "
                Else
                    mySQL = "Select * From View_arcredit   " & "Where ContractNo = " & mContractParam & " And  Item Between " & mItem & " And " & mItemend & " " & "Order By Dateline "
                End If
                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mySQL, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mySQL, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mySQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                Dim ds_Chkcard As New DataSet
                myAdapter.Fill(ds_Chkcard, "View_chkcard")
                Dim dt3 As DataTable = ds_Chkcard.Tables("View_chkcard")
                If dt3.Rows.Count = 0 Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mNotFoundMsg)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.00)
                    Exit Sub
                End If

                Dim loopno As Integer
                ' Credit rows name their columns Loanpay, Interrespay and Taxpay. The first-row
                ' amounts read here are replaced by the sums below whenever those sums are not
                ' NULL.
                For loopno = 0 To dt3.Rows.Count - 1
                    If loopno = 0 Then
                        mItem = dt3.Rows(loopno).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        mLoan_pay = dt3.Rows(loopno).Item("Loanpay")
                        mInterres_pay = dt3.Rows(loopno).Item("Interrespay")
                        mVat_pay = dt3.Rows(loopno).Item("Taxpay")
                    End If
                    If loopno = dt3.Rows.Count - 1 Then
                        mItemend = dt3.Rows(loopno).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    End If
                Next
                mItemquan = (mItemend - mItem) + 1

                If mItem = mItemend Then
                    If myLanguage = "TH" Then
                        mPart = mPartdes & " " & mItem & " "
                    Else
                        mPart = mPartdes & " " & mItem & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    Else
                        mPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                ' Only Dateline is read here; the credit path does not use Payround.
                mySQL = "Select * From View_arcredit  Where Contractno=" & mContractParam & " And Item=" & mItemend & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mDateline = mySqldr.Item("Dateline")
                End If
                mySqldr.Close()

                ' The sums cover the whole item span with no Status condition, in both modes.
                ' Paymoneys is loaded into mPaymoney, but the grid's Paymoney below is written as
                ' the loan sum plus the interest sum. A NULL sum leaves the variable and its text
                ' box unchanged.
                mySQL = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                mySQL = mySQL & " From View_arcredit "
                mySQL = mySQL & " Where ContractNo = " & mContractParam & " And  Item Between " & mItem & " And " & mItemend & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(mContractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr.Item("Paymoneys")) Then mPaymoney = mySqldr.Item("Paymoneys")
                    If Not IsDBNull(mySqldr.Item("Loanpays")) Then
                        mLoan_pay = mySqldr.Item("Loanpays")
                        TxtLoanpay.Value = mySqldr.Item("Loanpays")
                    End If
                    If Not IsDBNull(mySqldr.Item("Interrespays")) Then
                        mInterres_pay = mySqldr.Item("Interrespays")
                        TxtInterrespay.Value = mySqldr.Item("Interrespays")
                    End If
                    If Not IsDBNull(mySqldr.Item("Taxpays")) Then mVat_pay = mySqldr.Item("Taxpays")
                End If
                mySqldr.Close()
                ' The sums already cover the span, so nothing is multiplied by the quantity. For
                ' example, an interest sum of 800 with type "1" gives 800.
                TxtTaxcalc.Value = 0
                If mTaxcalctype = "1" Then
                    TxtTaxcalc.Value = mInterres_pay
                ElseIf mTaxcalctype = "2" Then
                    TxtTaxcalc.Value = mLoan_pay
                ElseIf mTaxcalctype = "3" Then
                    TxtTaxcalc.Value = mLoan_pay + mInterres_pay
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPart)
                ' Paymoney here is principal plus interest, not rounded, and VAT is excluded; VAT
                ' is written only to its own column.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), (mLoan_pay + mInterres_pay))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), (mLoan_pay))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), (mInterres_pay))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), (mVat_pay))
                GridViewDetail.UpdateTotalSummary()
                GridViewDetail.MoveFirst()
                ' The credit fine pass matches the loan pass but calls CalcFineByItemCredit.
                For loopno = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then
                        If mAddnew = "Add" Then
                            mFinecalc = CalcFineByItemCredit(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "N")
                        Else
                            mFinecalc = CalcFineByItemCredit(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "ALL")
                        End If
                        TxtTaxcalc.Value = TxtTaxcalc.Value + mFinecalc
                        If mFinecalc > 0 Then
                            If myLanguage = "TH" Then
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                            Else
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                            End If
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFinecalc)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next

                GridViewDetail.UpdateTotalSummary()
                GridViewDetail.MoveFirst()
                ' The credit pass for "10" rows calls CalcServiceCredit with the same row handling
                ' as the loan pass.
                For loopno = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then
                        mServicecalc = CalcServiceCredit(myConn, TxtContractno.Text)
                        TxtTaxcalc.Value = TxtTaxcalc.Value + mServicecalc
                        If mServicecalc > 0 Then
                            If myLanguage = "TH" Then
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                            Else
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                            End If
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mServicecalc)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If
                GridViewDetail.UpdateTotalSummary()
                ' The totals are the same as in the loan path: summary Paymoney, less the manual
                ' reduction, less the close reduction.
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = (TxtTotalpay.Value - TxtTotalreduce.Value) - TxtReduceclose.Value
                ' The deposit uses CalcDepositCredit, plus the earlier cut in Edit mode.
                If mAddnew = "Add" Then
                    TxtDepositmoney.Value = CalcDepositCredit(myConn, TxtContractno.Text)
                Else
                    TxtDepositmoney.Value = CalcDepositCredit(myConn, TxtContractno.Text) + mOldItemcut
                End If
            End If
            ' CalTax runs only after a branch completes; the two empty-range exits skip it.
            CalTax()
            myConn.Close()
        Catch ex As Exception
            ' Any error is shown with the mErrorMsg prefix and is not rethrown, so the caller
            ' carries on normally.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Finally runs on every exit path, closing the connection and restoring mChkLoop to
            ' True.
            myConn.Close()
            mChkLoop = True
        End Try
    End Sub

End Class
