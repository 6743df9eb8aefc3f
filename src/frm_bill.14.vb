Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports Stimulsoft.Report

Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Math
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the bill's detail grid with what a contract owes for installments mCalcItembegin
    ''' through mCalcItemend. The figures come from the installment-card views when ComboCardtype
    ''' has index 0, and from the credit views otherwise. It opens myConn for the provider chosen by
    ''' myDatabasetype and proposes the next document number. It then adds a payment row, an
    ''' optional fine row and an optional follow-up charge row, committing each one before starting
    ''' the next. Totals, the close-out reduction and the deposit are written to the form's numeric
    ''' boxes, and CalTax runs last. mChkLoop is False while rows are being added and is set back to
    ''' True in Finally, which also closes myConn.
    ''' </summary>
    Private Sub CalcPayBetween(ByVal mCalcItembegin As Decimal, ByVal mCalcItemend As Decimal)
        ' myDatabasetype picks the ADO.NET provider: 0 is OleDb, 1 is the SQL Server client and 2
        ' is MySQL. Any other value creates nothing, so myConn and myCmd keep whatever objects
        ' they held before.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String = ""
        Dim myDatatable As DataTable
        Dim myDataSet As DataSet
        Dim mTaxpay, mLoanpay, mInterrespay, mPaymoney As Decimal
        Dim mPartdetail As String
        Dim I As Integer
        Dim mItembegin, mItemend, mItemquan As Decimal
        Dim mTaxcalctype As String
        Dim mNextdateline As Date
        Dim mFine, mService As Decimal
        Dim II As Decimal
        Dim myDatatable2 As DataTable
        Dim mContractno As String
        ' SetTemp runs before the Try, so an exception it throws is not handled below and does not
        ' reach the Finally block.
        SetTemp()
        Try
            With myConn
                ' ConnectionString can only be replaced while the connection is closed, so an open
                ' connection is closed before the string from myStrConn is applied and the
                ' connection is reopened.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' A blank contract number ends the method after the connection is already open; the
            ' Finally block still closes it and sets mChkLoop to True.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            ' Single quotes are doubled because the contract number is concatenated into SQL
            ' string literals. For MySQL (type 2) backslashes are doubled as well, since MySQL
            ' treats backslash as an escape character inside literals.
            mContractno = Replace(TxtContractno.Text, "'", "''")
            If myDatabasetype = 2 Then mContractno = Replace(mContractno, "\", "\\")
            ' mChkLoop stays False for the rest of the fill and is restored in Finally on every
            ' exit path, including exceptions.
            mChkLoop = False
            ' The new grid row becomes the focused row, so every SetFocusedRowCellValue that
            ' follows writes into it. The Thai and English branches set the same two cells and
            ' differ only in label language.
            GridViewDetail.AddNewRow()
            If myLanguage = "TH" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = ค่างวด")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่างวด")
            Else
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = Payment")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Payment")
            End If
            ' Item and Itemend start as the requested range, and Itemquan starts as its count,
            ' e.g. 3 to 5 gives 5 - 3 + 1 = 3. The card and credit branches overwrite these with
            ' the range actually found. Amounts start at zero.
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mCalcItembegin)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mCalcItemend)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mCalcItemend - mCalcItembegin + 1)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
            mLoanpay = 0
            mInterrespay = 0
            mTaxpay = 0
            mPaymoney = 0
            mItemquan = 0
            mItembegin = 0
            mItemend = 0
            mPartdetail = ""
            ' Today's date is the fallback due date passed to CalcPaymoney; it is replaced only
            ' when the row for mItemend is found.
            mNextdateline = Now.Date
            mFine = 0
            mService = 0
            '--หาเอกสาร Running 
            mSql = "Select * From Docno"
            ' Only the first row of Docno is read; it supplies the prefix and counter columns for
            ' both kinds of bill document.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' When the first character of ComboArtype's text is N, the number is built from
                ' the Billtemp prefix and counter; otherwise the Billrecv ones are used. The
                ' counter plus one is passed to RunDigit, and nothing is written back to Docno in
                ' this method.
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtDocno.Text = mySqldr.Item("Billtempdocref") & RunDigit(mySqldr.Item("Billtempdocrun") + 1)
                Else
                    TxtDocno.Text = mySqldr.Item("Billrecvdocref") & RunDigit(mySqldr.Item("Billrecvdocrun") + 1)
                End If
            End If
            ' The reader is closed before myCmd executes another reader on the same connection.
            ' Every query below follows the same read, check and close pattern.
            mySqldr.Close()
            mTaxcalctype = ""
            ' Index 0 selects the installment-card tables (Arcardhead, View_arcard). Any other
            ' index takes the credit branch with Arcredithead and View_arcredit, whose amount
            ' columns have different names.
            If ComboCardtype.SelectedIndex = 0 Then
                mSql = "Select * From Arcardhead  Where Contractno='" & mContractno & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                ' Taxcalctype from the contract head decides the tax base later. If the contract
                ' has no head row, mTaxcalctype stays empty and the base stays zero until fines
                ' and service charges are added.
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mTaxcalctype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                ' BETWEEN is inclusive, and ordering by Item makes the first row the lowest
                ' installment found and the last row the highest. The loop below relies on that
                ' order.
                mSql = "Select * From View_arcard   " & _
                        "Where ContractNo = '" & mContractno & "' And  Item Between " & mCalcItembegin & " And " & mCalcItemend & " " & _
                        "Order By Item "

                ' A DataAdapter is used instead of a reader because the loop needs both the first
                ' and the last row of the result. The adapter type again follows myDatabasetype.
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
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "View_chkcard")
                myDatatable = myDataSet.Tables("View_chkcard")
                ' Only the first and last rows matter. The first supplies mItembegin and the
                ' per-installment loan, interest and VAT amounts, which are then applied to every
                ' installment in the range; the last supplies mItemend. With a single row, both
                ' branches fire on I = 0.
                For I = 0 To myDatatable.Rows.Count - 1
                    If I = 0 Then
                        mItembegin = myDatatable.Rows(I).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                        mLoanpay = myDatatable.Rows(I).Item("Loan_pay")
                        mInterrespay = myDatatable.Rows(I).Item("Interres_pay")
                        mTaxpay = myDatatable.Rows(I).Item("Vat_pay")
                    End If

                    If I = myDatatable.Rows.Count - 1 Then
                        mItemend = myDatatable.Rows(I).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    End If
                Next
                ' The count comes from the range found, not from the number of rows returned:
                ' items 3 to 5 give 3. If no rows are returned, both ends stay 0, so mItemquan
                ' becomes 1 while all amounts stay zero.
                mItemquan = mItemend - mItembegin + 1

                ' A single installment is described with mPartdes, e.g. mPartdes & " 4 ". A range
                ' uses mPartbegin and mPartend, e.g. mPartbegin & " 3 " & mPartend & " 5 ". Both
                ' language branches build the same text from these fields.
                If mItembegin = mItemend Then
                    If myLanguage = "TH" Then
                        mPartdetail = mPartdes & " " & mItembegin & " "
                    Else
                        mPartdetail = mPartdes & " " & mItembegin & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPartdetail = mPartbegin & " " & mItembegin & " " & mPartend & " " & mItemend & " "
                    Else
                        mPartdetail = mPartbegin & " " & mItembegin & " " & mPartend & " " & mItemend & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

                ' The Dateline of the last installment in the range becomes the date passed to
                ' CalcPaymoney.
                mSql = "Select * From View_arcard  " & _
                        "Where Contractno='" & mContractno & "' And Item=" & mItemend & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mNextdateline = mySqldr("Dateline")
                End If
                mySqldr.Close()

                ' The payment amount comes from CalcPaymoney for the contract up to that due date,
                ' not from the per-installment amounts read above. Those amounts feed only the
                ' loan, interest, VAT and tax-base figures.
                mPaymoney = CalcPaymoney(myConn, TxtContractno.Text, mNextdateline, "N")

                TxtTaxcalc.Value = 0
                ' Taxcalctype 1 taxes interest, 2 taxes principal and 3 taxes both, each
                ' multiplied by the installment count. For example, loan 1000, interest 200, 3
                ' installments and type 3 give (1000 + 200) * 3 = 3600. Any other value leaves the
                ' base at zero.
                If mTaxcalctype = "1" Then
                    TxtTaxcalc.Value = mInterrespay * mItemquan
                ElseIf mTaxcalctype = "2" Then
                    TxtTaxcalc.Value = mLoanpay * mItemquan
                ElseIf mTaxcalctype = "3" Then
                    TxtTaxcalc.Value = (mLoanpay + mInterrespay) * mItemquan
                End If

                TxtLoanpay.Value = mLoanpay * mItemquan
                TxtInterrespay.Value = mInterrespay * mItemquan

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPartdetail)
                ' When ComboTaxtype's text starts with 2, the amount is kept unrounded. Otherwise
                ' it is rounded to two decimals with Math.Round's default banker's rounding, so
                ' 10.125 becomes 10.12 and 10.135 becomes 10.14.
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoney)
                Else
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Round(mPaymoney, 2))
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), mLoanpay * mItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), mInterrespay * mItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), mTaxpay * mItemquan)
                ' Starting another new row makes the grid post the filled row, and deleting the
                ' focused blank row removes the extra one. UpdateTotalSummary then refreshes the
                ' footer totals to include the posted row. The fine and service rows repeat this
                ' pattern.
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                GridViewDetail.UpdateTotalSummary()

                '--กรณีค่าปรับ
                mFine = CalcFine(myConn, TxtContractno.Text, TxtDays.DateTime)
                ' The fine, computed for the date in TxtDays, is added to the tax base whatever
                ' its value. A row is added only for a positive fine; it reuses the payment row's
                ' installment range and count, with zero loan, interest and VAT parts.
                TxtTaxcalc.Value = TxtTaxcalc.Value + mFine
                If mFine > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFine)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                '---กรณีค่าติดตาม
                mService = CalcService(myConn, TxtContractno.Text)
                ' The follow-up charge from CalcService works the same way: it is always added to
                ' TxtTaxcalc, and it gets a row with pay type 10 only when positive.
                TxtTaxcalc.Value = TxtTaxcalc.Value + mService
                If mService > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mService)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                ' A final post-and-delete pass, run whenever the grid has any rows, leaves no
                ' pending new row before the totals are read.
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If

                ' II receives the highest installment number in the whole contract, read from the
                ' first row of a descending query. If the contract has no rows, it stays 0.
                II = 0
                mSql = "Select * From View_arcard  " & _
                        "Where Contractno='" & mContractno & "' " & _
                        "Order by Item Desc "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    II = mySqldr.Item("Item")
                End If
                ' When the requested range reaches the contract's last installment (e.g. last is
                ' 24 and mItemend is 24), a close-out reduction is calculated. When installments
                ' remain after mItemend (last 24, mItemend 20), the reduction is zero. The reader
                ' is closed first in both branches because CalcReduceclose receives the same
                ' myConn.
                If II <= mItemend Then
                    mySqldr.Close()
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "")
                Else
                    mySqldr.Close()
                    TxtReduceclose.Value = 0
                End If

                ' Totals are refreshed before the Paymoney column's summary is read, so
                ' TxtTotalpay covers every row in the grid, not only the ones added here. The net
                ' amount subtracts TxtTotalreduce and the close-out reduction, e.g. 5000 - 100 -
                ' 300 = 4600.
                GridViewDetail.UpdateTotalSummary()
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
                ' The deposit is calculated separately and is not subtracted from TxtTotalamount
                ' here.
                TxtDepositmoney.Value = CalcDeposit(myConn, TxtContractno.Text)
            Else '--------------------------------------- Credit
                ' The credit branch mirrors the card branch, using the credit head and views and
                ' the column names Loanpay, Interrespay and Taxpay.
                mSql = "Select * From Arcredithead  Where Contractno='" & mContractno & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mTaxcalctype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                mSql = "Select *  "
                mSql = mSql & "  From View_arcredit   "
                mSql = mSql & " Where ContractNo = '" & mContractno & "' And  Item Between " & mCalcItembegin & " And " & mCalcItemend & " " & _
                        "Order By Item "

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
                myDataSet = New DataSet
                myAdapter.Fill(myDataSet, "View_chkcard")
                myDatatable2 = myDataSet.Tables("View_chkcard")
                ' As in the card branch, the first and last rows give the ends of the range. The
                ' first row's amounts are only a fallback, since the summed query below replaces
                ' each one whose sum is not null.
                For I = 0 To myDatatable2.Rows.Count - 1
                    If I = 0 Then
                        mItembegin = myDatatable2.Rows(I).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                        mLoanpay = myDatatable2.Rows(I).Item("Loanpay")
                        mInterrespay = myDatatable2.Rows(I).Item("Interrespay")
                        mTaxpay = myDatatable2.Rows(I).Item("Taxpay")
                    End If

                    If I = myDatatable2.Rows.Count - 1 Then
                        mItemend = myDatatable2.Rows(I).Item("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    End If
                Next
                mItemquan = mItemend - mItembegin + 1

                If mItembegin = mItemend Then
                    If myLanguage = "TH" Then
                        mPartdetail = mPartdes & " " & mItembegin & " "
                    Else
                        mPartdetail = mPartdes & " " & mItembegin & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPartdetail = mPartbegin & " " & mItembegin & " " & mPartend & " " & mItemend & " "
                    Else
                        mPartdetail = mPartbegin & " " & mItembegin & " " & mPartend & " " & mItemend & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

                ' The Dateline of the last credit installment found becomes mNextdateline,
                ' otherwise today's date stays.
                mSql = "Select * From View_arcredit  " & _
                        "Where Contractno='" & mContractno & "' And Item=" & mItemend & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mNextdateline = mySqldr("Dateline")
                End If
                mySqldr.Close()
                '--------------- ยอดรวม
                mSql = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                ' Sums over the same requested range replace the per-installment figures, so
                ' credit amounts are totals for the range and are not multiplied by mItemquan
                ' below. SUM over no rows returns NULL, which the IsDBNull checks skip, leaving
                ' the earlier values in place.
                mSql = mSql & " From View_arcredit "
                mSql = mSql & " Where ContractNo = '" & mContractno & "' And  Item Between " & mCalcItembegin & " And " & mCalcItemend & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If Not IsDBNull(mySqldr("Paymoneys")) Then
                        mPaymoney = mySqldr("Paymoneys")
                    End If

                    ' TxtLoanpay and TxtInterrespay are set only when their sums are not null, so
                    ' with no matching rows they keep whatever they showed before.
                    If Not IsDBNull(mySqldr("Loanpays")) Then
                        mLoanpay = mySqldr("Loanpays")
                        TxtLoanpay.Value = mySqldr("Loanpays")
                    End If

                    If Not IsDBNull(mySqldr("Interrespays")) Then
                        mInterrespay = mySqldr("Interrespays")
                        TxtInterrespay.Value = mySqldr("Interrespays")
                    End If

                    If Not IsDBNull(mySqldr("Taxpays")) Then
                        mTaxpay = mySqldr("Taxpays")
                    End If
                End If
                mySqldr.Close()

                ' The tax base uses the sums directly: loan 3000 and interest 600 with type 3 give
                ' 3600, and type 1 gives 600.
                TxtTaxcalc.Value = 0
                If mTaxcalctype = "1" Then
                    TxtTaxcalc.Value = mInterrespay
                ElseIf mTaxcalctype = "2" Then
                    TxtTaxcalc.Value = mLoanpay
                ElseIf mTaxcalctype = "3" Then
                    TxtTaxcalc.Value = mLoanpay + mInterrespay
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPartdetail)
                ' The row's Paymoney is the sum of the loan and interest totals, e.g. 3000 + 600 =
                ' 3600. The VAT total goes only to Vat_paymoney.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mLoanpay + mInterrespay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), mLoanpay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), mInterrespay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), mTaxpay)
                GridViewDetail.AddNewRow()
                GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                GridViewDetail.UpdateTotalSummary()

                ' The credit fine and follow-up charge come from the credit-specific calculations
                ' but are added to the tax base and to the grid exactly as in the card branch.
                mFine = CalcFineCredit(myConn, TxtContractno.Text, TxtDays.DateTime)
                TxtTaxcalc.Value = TxtTaxcalc.Value + mFine
                If mFine > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFine)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If

                mService = CalcServiceCredit(myConn, TxtContractno.Text)
                TxtTaxcalc.Value = TxtTaxcalc.Value + mService
                If mService > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItembegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mService)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If

                II = 0
                mSql = "Select * From View_arcredit  " & _
                        "Where Contractno='" & mContractno & "' " & _
                        "Order by Item Desc "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    II = mySqldr.Item("Item")
                End If
                ' This is the same close-out test as the card branch, except that CalcReduceclose
                ' receives Frm_arcredit as its third argument.
                If II <= mItemend Then
                    mySqldr.Close()
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "Frm_arcredit")
                Else
                    mySqldr.Close()
                    TxtReduceclose.Value = 0
                End If

                GridViewDetail.UpdateTotalSummary()
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
                ' The deposit comes from the credit calculation and, as in the card branch, stays
                ' out of TxtTotalamount.
                TxtDepositmoney.Value = CalcDepositCredit(myConn, TxtContractno.Text)
            End If
            ' CalTax runs after either branch has filled the grid and the total, tax-base and
            ' reduction boxes.
            CalTax()
        Catch ex As Exception
            ' Any failure shows mErrorMsg followed by the exception text. Rows already added stay
            ' in the grid, and the connection is closed here and again in Finally.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Finally runs on success, on an exception and on the early Exit Sub alike, so the
            ' flag and the connection are always restored.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

End Class
