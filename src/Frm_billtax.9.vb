' Fills the detail grid for the contract in TxtContractno with its installments that have no tax
' document yet and fall due by TxtDays, adds fine and trace charges, and sets the tax base and
' bill totals. CalcPaynow reuses the form-level myConn, myCmd, mySqldr and myAdapter, building
' them for the provider picked by myDatabasetype. It reads the contract header's Taxcalctype,
' collects matching installment rows, and turns the first and last items into one payment row
' covering that item range. The card branch multiplies per-installment amounts by the item count,
' while the credit branch sums View_arcredit over the range. Every query binds the contract number
' through ContractnoParam and SetContractnoParam, and totals come from the grid's Paymoney summary
' before CalTax runs.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Management
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes into GridViewDetail only through the focused row, so the order of AddNewRow calls
    ''' decides which row each value lands in. mChkLoop is False while the cells are filled, and the
    ''' Finally block sets it back to True on every exit path, including the early Exit Sub calls.
    ''' </summary>
    Private Sub CalcPaynow()

        ' A fresh connection and command of the matching provider are created on each call. Every
        ' later query in both branches shares these objects.
        Select Case myDatabasetype
            Case DbType.MSAccess
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DbType.MSsql
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case DbType.MySql
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        SetTemp()

        Dim myDs As DataSet
        Dim mMydate As Date = Now.Date
        Dim mPay As Decimal = 0
        Dim mService As Decimal = 0

        With myConn
            ' ADO.NET only allows ConnectionString to be changed on a closed connection. The guard
            ' closes an open one before the string is set.
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With
        Try

            ' A blank or all-space contract number ends the method here. The connection is already
            ' open at this point, so the Finally block closes it.
            If Len(Trim(TxtContractno.Text)) = 0 Then Exit Sub

            mChkLoop = False

            ' The payment row is added first and seeded with the "01" paytype and zero amounts.
            ' The values computed below overwrite these cells while this row still has focus.
            GridViewDetail.AddNewRow()
            If myLanguage = "TH" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = ค่างวด")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่างวด")
            Else
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = Payment")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Payment")
            End If
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

            Dim mSQLQuery As String
            Dim mItem As Integer = 0
            Dim mLoan As Decimal = 0
            Dim mTax As Decimal = 0
            Dim mItemBegin As Decimal = 0
            Dim mItemEnd As Decimal = 0
            Dim mItemQuan As Decimal = 0
            Dim mPaydes As String = ""
            ' If no header row is found, the type stays empty, so none of the Taxcalctype cases
            ' match and the installment part of TxtTaxcalc stays 0.
            Dim mTaxCalcType As String = ""

            ' Index 0 uses the Arcardhead/View_arcard tables with the Loan_pay, Interres_pay and
            ' Vat_pay columns. Any other index uses Arcredithead/View_arcredit with the Loanpay,
            ' Interrespay and Taxpay columns.
            If ComboCardtype.SelectedIndex = 0 Then

                mSQLQuery = "Select * From Arcardhead  Where Contractno=" & ContractnoParam() & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQLQuery
                    .Connection = myConn
                    SetContractnoParam(myCmd)
                    mySqldr = .ExecuteReader()
                End With
                ' Read runs before HasRows is checked. When the header is missing, TxtTaxcalctype
                ' keeps its previous text.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mTaxCalcType = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                ' The contract number is bound as a parameter, but the date bound is concatenated
                ' into the text through SeekDate. Only rows with an empty or NULL Refdoctax are
                ' selected, ordered by Dateline, so the first row fixes the starting item.
                mSQLQuery = "Select * From View_arcard   Where ContractNo = " & ContractnoParam()
                mSQLQuery = mSQLQuery & " And  Dateline <=  " & SeekDate(TxtDays.DateTime) & "  And (Refdoctax='' Or Refdoctax IS NULL) Order By Dateline "

                Select Case myDatabasetype
                    Case DbType.MSAccess
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQLQuery, myConn)
                    Case DbType.MSsql
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQLQuery, myConn)
                    Case DbType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQLQuery, myConn)
                End Select
                ' SetContractnoParam adds exactly one parameter, so each query may contain the
                ' ContractnoParam placeholder only once. With OleDb's positional "?" markers, a
                ' second marker would have no value.
                SetContractnoParam(myAdapter.SelectCommand)
                myDs = New DataSet
                ' Both branches fill a table named "View_chkcard" whatever the source view is. The
                ' column names still come from that view's schema.
                myAdapter.Fill(myDs, "View_chkcard")
                Dim mTable1 As DataTable = myDs.Tables("View_chkcard")
                Dim mRows1 As DataRow
                ' When nothing is due by the chosen date, the lowest-numbered unreferenced item is
                ' used instead. Only the reader's first row is read, because the query orders by
                ' Item.
                If mTable1.Rows.Count = 0 Then
                    mItem = 0
                    mSQLQuery = "Select * From View_arcard  Where Contractno=" & ContractnoParam() & " And (Refdoctax='' Or Refdoctax IS NULL) Order by Item"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQLQuery
                        .Connection = myConn
                        SetContractnoParam(myCmd)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mItem = mySqldr.Item("Item")
                        mLoan = mySqldr.Item("Loan_pay")
                        mService = mySqldr.Item("Interres_pay")
                        mTax = mySqldr.Item("Vat_pay")
                    End If
                    mySqldr.Close()
                    ' An Item of 0 means no unreferenced installment exists, so the method stops.
                    ' The zero-filled payment row added above stays in the grid.
                    If mItem = 0 Then Exit Sub

                    ' The synthesized row sets only the four columns the loop below reads. This
                    ' lets the fallback item go through the same path as rows fetched by date.
                    mRows1 = mTable1.NewRow()
                    mRows1("Item") = mItem
                    mRows1("Loan_pay") = mLoan
                    mRows1("Interres_pay") = mService
                    mRows1("Vat_pay") = mTax

                    mTable1.Rows.Add(mRows1)

                End If

                Dim mPaymoney As Decimal = 0

                ' Only the first and last rows are used. The first gives the starting item and the
                ' per-installment amounts, and the last gives the ending item. With a single row,
                ' both branches run at mRow 0, so mItemBegin equals mItemEnd.
                For mRow As Integer = 0 To mTable1.Rows.Count - 1
                    If mRow = 0 Then
                        mItemBegin = CDec(mTable1.Rows(mRow).Item("Item"))
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemBegin)
                        mLoan = CDec(mTable1.Rows(mRow).Item("Loan_pay"))
                        mService = CDec(mTable1.Rows(mRow).Item("Interres_pay"))
                        mTax = CDec(mTable1.Rows(mRow).Item("Vat_pay"))
                    End If
                    If mRow = mTable1.Rows.Count - 1 Then
                        mItemEnd = CDec(mTable1.Rows(mRow).Item("Item"))
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                    End If

                Next

                ' The count is the span of item numbers, not the number of rows. For example,
                ' items 4 to 6 give 6 - 4 + 1 = 3.
                mItemQuan = mItemEnd - mItemBegin + 1

                ' A single item is described as mPartdes plus its number. A range uses mPartbegin
                ' and mPartend, giving for example mPartbegin & " 4 " & mPartend & " 6 ". Both
                ' language branches build the same string.
                If mItemBegin = mItemEnd Then
                    If myLanguage = "TH" Then
                        mPaydes = mPartdes & " " & CStr(mItemBegin) & " "
                    Else
                        mPaydes = mPartdes & " " & CStr(mItemBegin) & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPaydes = mPartbegin & " " & CStr(mItemBegin) & " " & mPartend & " " & CStr(mItemEnd) & " "
                    Else
                        mPaydes = mPartbegin & " " & CStr(mItemBegin) & " " & mPartend & " " & CStr(mItemEnd) & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemQuan)

                ' The Dateline of the last item in the range becomes the date passed to
                ' CalcPaymoney. If that item is not found, mMydate keeps today's date from its
                ' declaration.
                mSQLQuery = "Select * From View_arcard  Where Contractno=" & ContractnoParam() & " And Item=" & mItemEnd & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQLQuery
                    .Connection = myConn
                    SetContractnoParam(myCmd)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mMydate = mySqldr("Dateline")
                End If
                mySqldr.Close()

                mPay = CalcPaymoney(myConn, TxtContractno.Text, mMydate, "ALL")

                TxtTaxcalc.Value = 0
                ' The tax base is chosen by the header's Taxcalctype. For example, Loan_pay 1000
                ' and Interres_pay 150 over 3 items give 3000 for "1", 450 for "2" and 3450 for
                ' "3". Only this base is rounded to 2 places.
                If mTaxCalcType = "1" Then
                    TxtTaxcalc.Value = Math.Round(mLoan * mItemQuan, 2)
                ElseIf mTaxCalcType = "2" Then
                    TxtTaxcalc.Value = Math.Round(mService * mItemQuan, 2)
                ElseIf mTaxCalcType = "3" Then
                    TxtTaxcalc.Value = Math.Round((mLoan * mItemQuan) + (mService * mItemQuan), 2)
                End If

                ' These fields and the grid cells below hold the unrounded per-item amount times
                ' the item count.
                TxtLoanpay.Value = mLoan * mItemQuan
                TxtInterrespay.Value = mService * mItemQuan
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPaydes)
                ' When ComboTaxtype starts with "2", the full CalcPaymoney result is shown.
                ' Otherwise the range's VAT is subtracted: for example, 3300 - 70 * 3 = 3090.
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPay)
                Else
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Math.Round(mPay - (mTax * mItemQuan), 2))
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), (mLoan * mItemQuan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), (mService * mItemQuan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), (mTax * mItemQuan))

                ' Refreshes the totals after the payment row's amounts are written, before further
                ' rows are added.
                GridViewDetail.UpdateTotalSummary()

                ' The fine for the item range is added to the tax base even when it is 0. A
                ' separate "02" row is added only when the fine is positive.
                mPaymoney = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItemBegin, mItemEnd, "ALL")
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mPaymoney, 2)
                If mPaymoney > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemQuan)
                    ' A fine row carries its amount only in Paymoney, with the loan, interest and
                    ' VAT columns at zero, so it adds to the bill total without changing the
                    ' component columns.
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoney)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    ' Adding another row moves focus off the filled fine row so it is kept, and
                    ' the empty row just added is then deleted. The same pattern closes each extra
                    ' row below.
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If

                ' mService is reused here for the trace charge. This is safe only because the
                ' per-installment interest has already been written to TxtInterrespay and the
                ' grid. Moving this call earlier would change those values.
                mService = CalcService(myConn, TxtContractno.Text)

                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mService, 2)
                ' As with fines, the trace charge always joins the tax base but gets its own "10"
                ' row only when positive.
                If mService > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemQuan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mService)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If

                ' Posts whatever row still has focus by adding and removing an empty row, so the
                ' summary below counts every filled row.
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If

                GridViewDetail.UpdateTotalSummary()

                ' The bill total is the grid's Paymoney column summary. For example, 3090 + 150 +
                ' 100 = 3340, and subtracting a TxtTotalreduce of 200 and a TxtReduceclose of 0
                ' gives 3140.
                TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

            Else

                ' The credit contract path follows the same steps as the card path, reading from
                ' Arcredithead and View_arcredit.
                mSQLQuery = "Select * From Arcredithead  Where Contractno=" & ContractnoParam() & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQLQuery
                    .Connection = myConn
                    SetContractnoParam(myCmd)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mTaxCalcType = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                mSQLQuery = "Select * From View_arcredit   Where ContractNo = " & ContractnoParam() & " "
                mSQLQuery = mSQLQuery & " And  Dateline <=  " & SeekDate(TxtDays.DateTime) & " And (Refdoctax='' Or Refdoctax IS NULL) Order By Dateline "

                Select Case myDatabasetype
                    Case DbType.MSAccess
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mSQLQuery, myConn)
                    Case DbType.MSsql
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mSQLQuery, myConn)
                    Case DbType.MySql
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mSQLQuery, myConn)
                End Select
                SetContractnoParam(myAdapter.SelectCommand)
                myDs = New DataSet
                myAdapter.Fill(myDs, "View_chkcard")
                Dim mTable1 As DataTable = myDs.Tables("View_chkcard")
                Dim mRows1 As DataRow
                ' The same fallback as the card path: the lowest unreferenced item, or an exit
                ' when Item is 0.
                If mTable1.Rows.Count = 0 Then
                    mItem = 0
                    mSQLQuery = "Select * From View_arcredit  Where Contractno=" & ContractnoParam() & " And (Refdoctax='' Or Refdoctax IS NULL) Order by Item"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSQLQuery
                        .Connection = myConn
                        SetContractnoParam(myCmd)
                        mySqldr = .ExecuteReader()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mItem = mySqldr.Item("Item")
                        mLoan = mySqldr.Item("Loanpay")
                        mService = mySqldr.Item("Interrespay")
                        mTax = mySqldr.Item("Taxpay")
                    End If
                    mySqldr.Close()
                    If mItem = 0 Then Exit Sub

                    mRows1 = mTable1.NewRow()
                    mRows1("Item") = mItem
                    mRows1("Loanpay") = mLoan
                    mRows1("Interrespay") = mService
                    mRows1("Taxpay") = mTax

                    mTable1.Rows.Add(mRows1)

                End If
                Dim mPaymoney As Decimal = 0

                ' As in the card path, only the first row's amounts and the first and last item
                ' numbers are taken. The amounts are replaced below by sums over the whole range.
                For mRow As Integer = 0 To mTable1.Rows.Count - 1
                    If mRow = 0 Then
                        mItemBegin = CDec(mTable1.Rows(mRow).Item("Item"))
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemBegin)
                        mLoan = CDec(mTable1.Rows(mRow).Item("Loanpay"))
                        mService = CDec(mTable1.Rows(mRow).Item("Interrespay"))
                        mTax = CDec(mTable1.Rows(mRow).Item("Taxpay"))
                    End If
                    If mRow = mTable1.Rows.Count - 1 Then
                        mItemEnd = CDec(mTable1.Rows(mRow).Item("Item"))
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                    End If

                Next
                ' The count is computed the same way, for example items 2 to 5 give 4. Here it is
                ' only displayed and reused on the fine and trace rows, because amounts are summed
                ' rather than multiplied.
                mItemQuan = mItemEnd - mItemBegin + 1

                If mItemBegin = mItemEnd Then
                    If myLanguage = "TH" Then
                        mPaydes = mPartdes & " " & CStr(mItemBegin) & " "
                    Else
                        mPaydes = mPartdes & " " & CStr(mItemBegin) & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPaydes = mPartbegin & " " & CStr(mItemBegin) & " " & mPartend & " " & CStr(mItemEnd) & " "
                    Else
                        mPaydes = mPartbegin & " " & CStr(mItemBegin) & " " & mPartend & " " & CStr(mItemEnd) & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemQuan)

                mSQLQuery = "Select * From View_arcredit  Where Contractno=" & ContractnoParam() & " And Item=" & mItemEnd & ""

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQLQuery
                    .Connection = myConn
                    SetContractnoParam(myCmd)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mMydate = mySqldr("Dateline")
                End If
                mySqldr.Close()

                ' Sums all View_arcredit rows for the contract with Item between the first and
                ' last numbers, whether or not they have a Refdoctax. A NULL sum leaves the
                ' matching variable at its first-row value and leaves the related text box
                ' unchanged.
                mSQLQuery = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                mSQLQuery = mSQLQuery & " From View_arcredit "
                mSQLQuery = mSQLQuery & " Where ContractNo = " & ContractnoParam() & " And  Item Between " & mItemBegin & " And " & mItemEnd & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSQLQuery
                    .Connection = myConn
                    SetContractnoParam(myCmd)
                    mySqldr = .ExecuteReader()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    If IsDBNull(mySqldr("Paymoneys")) = False Then
                        mPay = mySqldr("Paymoneys")
                    End If
                    If IsDBNull(mySqldr("Loanpays")) = False Then
                        mLoan = mySqldr("Loanpays")
                        TxtLoanpay.Value = mySqldr("Loanpays")
                    End If
                    If IsDBNull(mySqldr("Interrespays")) = False Then
                        mService = mySqldr("Interrespays")
                        TxtInterrespay.Value = mySqldr("Interrespays")
                    End If
                    If IsDBNull(mySqldr("Taxpays")) = False Then
                        mTax = mySqldr("Taxpays")
                    End If
                End If
                mySqldr.Close()


                ' The tax base is chosen from the summed loan and interest amounts according to
                ' Taxcalctype. An unmatched or empty type leaves it at 0.
                TxtTaxcalc.Value = 0
                If mTaxCalcType = "1" Then
                    TxtTaxcalc.Value = Math.Round(mService, 2)
                ElseIf mTaxCalcType = "2" Then
                    TxtTaxcalc.Value = Math.Round(mLoan, 2)
                ElseIf mTaxCalcType = "3" Then
                    TxtTaxcalc.Value = Math.Round(mLoan + mService, 2)
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPaydes)

                ' The credit payment row's Paymoney is the summed loan plus interest, for example
                ' 3000 + 450 = 3450. The summed tax stays in its own column, and ComboTaxtype is
                ' not consulted here.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mLoan + mService)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), mLoan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), mService)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), mTax)

                GridViewDetail.UpdateTotalSummary()

                ' Uses the credit variants of the fine and trace helpers, with the same item range
                ' and "ALL" argument as the card path.
                mPaymoney = CalcFineByItemCredit(myConn, TxtContractno.Text, TxtDays.DateTime, mItemBegin, mItemEnd, "ALL")
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mPaymoney, 2)
                If mPaymoney > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemQuan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoney)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If

                ' mService is overwritten with the trace charge after the summed interest has
                ' already been written to the grid and TxtInterrespay.
                mService = CalcServiceCredit(myConn, TxtContractno.Text)

                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mService, 2)
                If mService > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItemBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemQuan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mService)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If

                ' Posts the last focused row before the final summary refresh, as in the card
                ' path.
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If

                GridViewDetail.UpdateTotalSummary()

                ' The totals are derived from the Paymoney summary in the same way as in the card
                ' path.
                TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

            End If

            ' CalTax runs only when both branches finish without an early exit or exception.
            Call CalTax()

            myConn.Close()

        Catch ex As Exception
            ' Errors are shown as a warning prefixed with mErrorMsg and are not rethrown. Closing
            ' a connection that is already closed is allowed in ADO.NET, so the repeated Close
            ' calls do no harm.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            mChkLoop = True
            myConn.Close()
        End Try


    End Sub

    Private Function ContractnoParam() As String
        If myDatabasetype = DbType.MSAccess Then Return "?"
        Return "@Contractno"
    End Function

    Private Sub SetContractnoParam(ByVal cmd As System.Data.IDbCommand)
        Dim mParam As System.Data.IDbDataParameter = cmd.CreateParameter()
        mParam.ParameterName = "@Contractno"
        mParam.Value = TxtContractno.Text
        cmd.Parameters.Clear()
        cmd.Parameters.Add(mParam)
    End Sub

End Class
