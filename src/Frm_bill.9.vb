' Builds the bill's detail rows from the deposit a contract holds. It works out how many whole
' unpaid installments the deposit covers and writes one payment row into GridViewDetail, then adds
' fine and trace-fee rows when their amounts are positive and refreshes the totals and the tax
' base. CalcPaybyDeposit drives every step through the shared myModule connection, command, reader
' and adapter, and recreates them for the provider selected by myModule.myDatabasetype. Each
' contract-filtered query takes its placeholder from ContractMarker and has its value bound by
' BindContract just before it runs, because the shared command is reused and its parameter list
' must match the text it currently holds. The card and credit branches follow the same steps on
' different tables and column names.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Imports DevExpress
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.BandedGrid

Partial Public Class Frm_bill
    Inherits Form

    ''' <summary>
    ''' Fills the focused new grid row and the form totals for the contract in TxtContractno, and
    ''' shows the next document number in TxtDocno. ComboArtype, ComboCardtype, ComboTaxtype and
    ''' TxtDays must be set first, because they choose the number series, the table family and the
    ''' due-date cut-off. Errors raised inside the Try block are shown in a message box instead of
    ''' being thrown to the caller.
    ''' </summary>
    Private Sub CalcPaybyDeposit()
        ' Provider codes: 0 gives OleDb, 1 gives the SQL Server client, 2 gives MySQL. The new
        ' objects replace the shared ones, so every later command and reader in this method uses
        ' one provider; any other code leaves the previous objects in place.
        Select Case myModule.myDatabasetype
            Case 0
                myModule.myConn = New OleDbConnection
                myModule.myCmd = New OleDbCommand
            Case 1
                myModule.myConn = New SqlClient.SqlConnection
                myModule.myCmd = New SqlClient.SqlCommand
            Case 2
                myModule.myConn = New MySql.Data.MySqlClient.MySqlConnection
                myModule.myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Call SetTemp()

        Dim dsView As DataSet
        ' Today's date is the fallback due date. If the lookup of the last covered installment
        ' finds no row, CalcPaymoney receives this value.
        Dim mymonth As Date = Now
        Dim dayline As Date = mymonth.Date
        Dim mFineAmount As Decimal = 0
        Dim mServiceAmount As Decimal = 0
        ' The connection is opened before the Try block, so an exception here goes to the caller
        ' instead of the message box, and the Finally block below does not run.
        With myModule.myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myModule.myStrConn
            .Open()
        End With
        Dim myReader As OleDbDataReader
        Dim mySqlReader As SqlClient.SqlDataReader
        Dim myMySqlReader As MySqlDataReader
        Try
            '=== Check Contractno is null ?
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            Dim mContractno As String = TxtContractno.Text
            ' The marker is "?" for OleDb, which binds by position, and "@Contractno" for the
            ' named providers. Each query below contains it exactly once, which matches the single
            ' parameter that BindContract adds.
            Dim pContractno As String = ContractMarker()
            ' mChkLoop stays False until Finally sets it back to True. That also happens on the
            ' early Exit Sub paths inside Try, such as the blank-contract check above.
            mChkLoop = False
            ' A new row is added and focused. Every SetFocusedRowCellValue call up to the fine
            ' section writes into this payment row. The zero amounts are seeded so the row still
            ' holds numeric values if a branch exits early.
            With GridViewDetail
                .AddNewRow()
                If myLanguage = "TH" Then
                    .SetFocusedRowCellValue(.Columns("Paytype"), "01 = ค่างวด")
                    .SetFocusedRowCellValue(.Columns("Part"), "ค่างวด")
                Else
                    .SetFocusedRowCellValue(.Columns("Paytype"), "01 = Payment")
                    .SetFocusedRowCellValue(.Columns("Part"), "Payment")
                End If
                .SetFocusedRowCellValue(.Columns("Item"), 0.0)
                .SetFocusedRowCellValue(.Columns("Itemend"), 0.0)
                .SetFocusedRowCellValue(.Columns("Itemquan"), 0.0)
                .SetFocusedRowCellValue(.Columns("Paymoney"), 0.0)
                .SetFocusedRowCellValue(.Columns("Loan_paymoney"), 0.0)
                .SetFocusedRowCellValue(.Columns("Interres_paymoney"), 0.0)
                .SetFocusedRowCellValue(.Columns("Vat_paymoney"), 0.0)
            End With
            Dim Loanpay As Decimal = 0
            Dim Interrespay As Decimal = 0
            Dim Taxpay As Decimal = 0
            Dim mBegin As Decimal = 0
            Dim mEnd As Decimal = 0
            Dim mPart As String = ""
            Dim mItemquan As Decimal = 0
            Dim mPaymoney As Decimal = 0
            Dim mySql As String
            ''=== Run Doc
            mChkruntemp = "Y"
            ' Only the first row of Docno is read; it holds the prefix and the last-used counter
            ' for each series. Read() is called before HasRows, and when there is no row nothing
            ' is written, so TxtDocno keeps its value.
            mySql = "Select * From Docno"
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myModule.myConn
                myModule.mySqldr = .ExecuteReader
            End With
            myModule.mySqldr.Read()
            If myModule.mySqldr.HasRows = True Then
                ' An ArType whose text starts with "N" uses the temporary bill series, and any
                ' other text uses the receipt series. The counter is only incremented for display:
                ' a stored counter of 41 gives the prefix followed by RunDigit(42). This method
                ' writes nothing back to Docno.
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtDocno.Text = myModule.mySqldr.Item("Billtempdocref") & RunDigit(myModule.mySqldr.Item("Billtempdocrun") + 1)
                Else
                    TxtDocno.Text = myModule.mySqldr.Item("Billrecvdocref") & RunDigit(myModule.mySqldr.Item("Billrecvdocrun") + 1)
                End If
            End If
            ' For these providers an open reader blocks further commands on the same connection.
            ' Each reader is therefore closed before the next query runs.
            myModule.mySqldr.Close()
            Dim mTaxcalctype As String = ""
            ' Index 0 of ComboCardtype selects the card tables (Arcardhead, View_arcard); any
            ' other index selects the credit tables.
            If ComboCardtype.SelectedIndex = 0 Then
                ' The contract head supplies Taxcalctype, which decides how the tax base is
                ' computed further down. If the head row is missing, the code stays "" and the tax
                ' base remains 0 until fines and fees are added.
                mySql = "Select * From Arcardhead " & _
                " Where Contractno=" & pContractno & " "
                Call BindContract(myModule.myCmd, mContractno)
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = myModule.mySqldr.Item("Taxcalctype")
                    mTaxcalctype = myModule.mySqldr.Item("Taxcalctype")
                End If
                myModule.mySqldr.Close()
                '=== Load Installment
                mySql = "Select * From View_arcard  " & _
                " Where ContractNo = " & pContractno & "" & _
                " And  Dateline <=  " & myModule.SeekDate(TxtDays.DateTime) & " And Status = 'N'" & _
                " Order By Dateline "
                ' The first lookup is for unpaid installments already due on or before TxtDays. A
                ' separate adapter is built per provider, and the contract parameter is bound on
                ' that adapter's own SelectCommand rather than on the shared myCmd.
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlClient.SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
                End Select
                Call BindContract(myModule.myAdapter.SelectCommand, mContractno)

                ' vwChk keeps pointing at this first filled table for the rest of the branch. In
                ' the fallback below dsView is replaced, but the copied rows are added to this
                ' table, which carries the View_arcard schema.
                dsView = New DataSet
                myModule.myAdapter.Fill(dsView, "View_chkcard")
                Dim vwChk As DataTable
                Dim vwRow As DataRow
                vwChk = dsView.Tables("View_chkcard")

                Dim Quan2 As Decimal = 0
                Dim mPayround As Decimal = 0
                Dim Qend2 As Integer = 0
                ' The deposit held for the contract, which sets how many installments can be
                ' covered.
                TxtDepositmoney.Value = myModule.CalcDeposit(myConn, TxtContractno.Text)

                ' When no installment is due yet, the code falls back to the earliest unpaid
                ' installments regardless of date and takes as many as the deposit pays for in
                ' full.
                If vwChk.Rows.Count = 0 Then
                    Dim mMinitem As Integer = 0
                    '=== Load Installment
                    mySql = "Select * From View_arcard " & _
                    " Where Contractno=" & pContractno & " And Status='N' Order by Item"
                    Call BindContract(myModule.myCmd, mContractno)
                    With myModule.myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myModule.myConn
                        myModule.mySqldr = .ExecuteReader
                    End With
                    ' The query is ordered by Item, so the first row read is the lowest unpaid
                    ' item. Its amounts and Payround become the per-installment values.
                    myModule.mySqldr.Read()
                    If myModule.mySqldr.HasRows = True Then
                        mMinitem = myModule.mySqldr.Item("Item")
                        Loanpay = myModule.mySqldr.Item("Loan_pay")
                        Interrespay = myModule.mySqldr.Item("Interres_pay")
                        Taxpay = myModule.mySqldr.Item("Vat_pay")
                        mPayround = myModule.mySqldr.Item("Payround")
                    End If
                    myModule.mySqldr.Close()
                    ' With no unpaid installment (or an Item of 0), the grid row keeps its zero
                    ' defaults and the method stops.
                    If mMinitem = 0 Then Exit Sub
                    Dim mDecimal As Decimal = 0
                    ' Quan2 Mod 1 is the fractional part, so Qend2 is the whole part of deposit /
                    ' Payround. For example, a deposit of 2500 with Payround 1000 gives 2.5,
                    ' fraction 0.5, Qend2 = 2. A zero or negative Payround leaves Qend2 at 0.
                    If mPayround > 0 Then
                        Quan2 = TxtDepositmoney.Value / mPayround
                        mDecimal = Quan2 Mod 1
                        Qend2 = Convert.ToInt32(Quan2 - mDecimal)
                    End If
                    mySql = "Select * From View_arcard" & _
                    " Where Contractno=" & pContractno & " "
                    ' The range spans Qend2 items starting from the lowest unpaid one: mMinitem 5
                    ' with Qend2 = 2 selects items 5 to 6. This query does not filter on Status,
                    ' so it takes every item in the numeric span.
                    mySql = mySql & " And Item Between " & mMinitem & " And " & mMinitem + (Qend2 - 1) & " "
                    Select Case myModule.myDatabasetype
                        Case 0
                            myModule.myAdapter = New OleDbDataAdapter
                            myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                        Case 1
                            myModule.myAdapter = New SqlClient.SqlDataAdapter
                            myModule.myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myModule.myConn)
                        Case 2
                            myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
                    End Select
                    Call BindContract(myModule.myAdapter.SelectCommand, mContractno)

                    dsView = New DataSet
                    myModule.myAdapter.Fill(dsView, "View_chkcard")
                    ' Only Item and the three amount columns are copied. The other columns of the
                    ' new rows stay null, and the loop below reads only these four.
                    For n = 0 To dsView.Tables("View_chkcard").Rows.Count - 1
                        vwRow = vwChk.NewRow
                        vwRow("Item") = dsView.Tables("View_chkcard").Rows(n)("Item")
                        vwRow("Loan_pay") = dsView.Tables("View_chkcard").Rows(n)("Loan_pay")
                        vwRow("Interres_pay") = dsView.Tables("View_chkcard").Rows(n)("Interres_pay")
                        vwRow("Vat_pay") = dsView.Tables("View_chkcard").Rows(n)("Vat_pay")
                        vwChk.Rows.Add(vwRow)
                    Next

                Else
                    ' When due installments exist, Payround comes from the earliest-due row and
                    ' the deposit gives Qend2 the same way as above. The rows themselves remain
                    ' the due ones, not a range chosen by the deposit.
                    mPayround = dsView.Tables("View_chkcard").Rows(0)("Payround")
                    Dim mDecimal As Decimal = 0
                    If mPayround > 0 Then
                        Quan2 = TxtDepositmoney.Value / mPayround
                        mDecimal = Quan2 Mod 1
                        Qend2 = Convert.ToInt32(Quan2 - mDecimal)
                    End If
                End If

                ' The first row gives the start item and the per-installment amounts used for the
                ' whole range. The end item is the Item of row Qend2 - 1, or of the last row when
                ' there are fewer rows, and never below the first row. So the range never runs
                ' past what the deposit covers, except that the first row is always included.
                For i As Integer = 0 To vwChk.Rows.Count - 1
                    ' Rows are in Dateline order here, or Item order in the fallback. So mBegin
                    ' comes from the first row, and mEnd from the last row within the deposit
                    ' limit.
                    If i = 0 Then
                        mBegin = vwChk.Rows(i)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mBegin)
                        Loanpay = vwChk.Rows(i)("Loan_pay")
                        Interrespay = vwChk.Rows(i)("Interres_pay")
                        Taxpay = vwChk.Rows(i)("Vat_pay")
                    End If
                    If i = 0 OrElse i <= Qend2 - 1 Then
                        mEnd = vwChk.Rows(i)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mEnd)
                    End If
                Next
                ' The quantity comes from the item numbers, not from the row count: a begin of 3
                ' and an end of 5 give 3 items.
                mItemquan = (mEnd - mBegin) + 1
                ' Both language branches build the same text from form fields. A single item gives
                ' mPartdes and its number; a span gives mPartbegin, the start, mPartend and the
                ' end, each followed by a space.
                If mBegin = mEnd Then
                    If myLanguage = "TH" Then
                        mPart = mPartdes & " " & mBegin & " "
                    Else
                        mPart = mPartdes & " " & mBegin & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPart = mPartbegin & " " & mBegin & " " & mPartend & " " & mEnd & " "
                    Else
                        mPart = mPartbegin & " " & mBegin & " " & mPartend & " " & mEnd & " "
                    End If
                End If
                ' Itemquan is written to the payment row before the amounts, which are derived
                ' from it below.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                ''=== Find Dueday last
                mySql = "Select * From View_arcard " & _
                       " Where Contractno=" & pContractno & " And Item=" & mEnd & ""
                Call BindContract(myModule.myCmd, mContractno)
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    myModule.mySqldr = .ExecuteReader
                End With
                ' The Dateline of the last covered item becomes the cut-off passed to
                ' CalcPaymoney. When no row matches mEnd, dayline keeps today's date.
                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    dayline = myModule.mySqldr.Item("Dateline")
                End If
                myModule.mySqldr.Close()
                ''=== Calc Paymoney
                mPaymoney = myModule.CalcPaymoney(myConn, TxtContractno.Text, dayline, "N")
                TxtTaxcalc.Value = 0
                ' The card tax base depends on Taxcalctype: "1" uses the loan part, "2" the
                ' interest part and "3" both, each per-installment amount multiplied by mItemquan
                ' and rounded to 2 places. For example, Loanpay 800 and Interrespay 200 over 3
                ' items with type "3" give 3000. Any other code leaves 0.
                If mTaxcalctype = "1" Then
                    TxtTaxcalc.Value = Math.Round(Loanpay * mItemquan, 2)
                ElseIf mTaxcalctype = "2" Then
                    TxtTaxcalc.Value = Math.Round(Interrespay * mItemquan, 2)
                ElseIf mTaxcalctype = "3" Then
                    TxtTaxcalc.Value = Math.Round((Loanpay * mItemquan) + (Interrespay * mItemquan), 2)
                End If
                ' The loan and interest totals shown on the form are not rounded, unlike the tax
                ' base above.
                TxtLoanpay.Value = Loanpay * mItemquan
                TxtInterrespay.Value = Interrespay * mItemquan
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPart)

                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoney)
                Else
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoney)
                End If
                ' The split cells use the first installment's amounts times the quantity, so every
                ' covered installment is treated as having the same split.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), Loanpay * mItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), Interrespay * mItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), Taxpay * mItemquan)
                GridViewDetail.UpdateTotalSummary()
                ''=== Calc Fine
                mFineAmount = myModule.CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mBegin, mEnd, "N")
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mFineAmount, 2)
                If mFineAmount > 0 Then
                    ' The new fine row takes focus, so the following cell writes go to it. The
                    ' payment row keeps the values already set.
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFineAmount)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                    ' Adding another row moves focus off the filled fine row, which posts its
                    ' edits. The empty row just added is then deleted, leaving the fine row in
                    ' place.
                    GridViewDetail.AddNewRow() : GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If
                ''=== Calc Service 
                mServiceAmount = myModule.CalcService(myConn, TxtContractno.Text)
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mServiceAmount, 2)
                If mServiceAmount > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mServiceAmount)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                    GridViewDetail.AddNewRow() : GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If
                ''=== Alway Plus 1 line 
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow() : GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                ' The summary must be refreshed before the Paymoney column's summary value is
                ' read, or the total would miss the rows just posted.
                GridViewDetail.UpdateTotalSummary()
                '=== Sum Paymoney
                TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
                ''================================================ Credit
            Else
                ' The credit branch repeats the same steps on Arcredithead and View_arcredit.
                ' Their amount columns are Loanpay, Interrespay and Taxpay, and the
                ' per-installment amount is Monthpayment.
                mySql = "Select * From Arcredithead " & _
                " Where Contractno=" & pContractno & " "
                Call BindContract(myModule.myCmd, mContractno)
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    myModule.mySqldr = .ExecuteReader
                End With

                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = myModule.mySqldr.Item("Taxcalctype")
                    mTaxcalctype = myModule.mySqldr.Item("Taxcalctype")
                End If
                myModule.mySqldr.Close()
                ''=== Check Commuter no pay invoice
                mySql = "Select * From View_arcredit  " & _
                " Where ContractNo = " & pContractno & "" & _
                " And  Dateline <=  " & myModule.SeekDate(TxtDays.DateTime) & " And Status = 'N'" & _
                " Order By Dateline "
                Select Case myModule.myDatabasetype
                    Case 0
                        myModule.myAdapter = New OleDbDataAdapter
                        myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                    Case 1
                        myModule.myAdapter = New SqlClient.SqlDataAdapter
                        myModule.myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myModule.myConn)
                    Case 2
                        myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
                End Select
                Call BindContract(myModule.myAdapter.SelectCommand, mContractno)

                dsView = New DataSet
                myModule.myAdapter.Fill(dsView, "View_chkcard")
                Dim vwChk As DataTable
                Dim vwRow As DataRow
                vwChk = dsView.Tables("View_chkcard")

                '=== Prepare
                Dim Quan2 As Decimal = 0
                Dim mDebttermquan As Decimal = 0
                Dim Qend2 As Integer = 0
                ' For credit contracts the deposit comes from CalcDepositCredit.
                TxtDepositmoney.Value = myModule.CalcDepositCredit(myConn, TxtContractno.Text)

                If vwChk.Rows.Count = 0 Then
                    Dim mMinitem As Integer = 0
                    '=== Load Installment
                    mySql = "Select * From View_arcredit " & _
                    " Where Contractno=" & pContractno & " And Status='N' Order by Item"
                    Call BindContract(myModule.myCmd, mContractno)
                    With myModule.myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySql
                        .Connection = myModule.myConn
                        myModule.mySqldr = .ExecuteReader
                    End With
                    myModule.mySqldr.Read()
                    If myModule.mySqldr.HasRows = True Then
                        mMinitem = myModule.mySqldr.Item("Item")
                        Loanpay = myModule.mySqldr.Item("Loanpay")
                        Interrespay = myModule.mySqldr.Item("Interrespay")
                        Taxpay = myModule.mySqldr.Item("Taxpay")
                        mDebttermquan = myModule.mySqldr.Item("Monthpayment")
                    End If
                    myModule.mySqldr.Close()
                    ' With no unpaid credit installment, the grid row keeps its zero defaults and
                    ' the method stops.
                    If mMinitem = 0 Then Exit Sub
                    Dim mDecimal As Decimal = 0
                    ' This uses the same whole-part rule as the card branch, divided by
                    ' Monthpayment. For example, 3000 over 1200 gives 2.5, so Qend2 = 2.
                    If mDebttermquan > 0 Then
                        Quan2 = TxtDepositmoney.Value / mDebttermquan
                        mDecimal = Quan2 Mod 1
                        Qend2 = Convert.ToInt32(Quan2 - mDecimal)
                    End If
                    mySql = "Select * From View_arcredit" & _
                    " Where Contractno=" & pContractno & " "
                    mySql = mySql & " And Item Between " & mMinitem & " And " & mMinitem + (Qend2 - 1) & " "
                    Select Case myModule.myDatabasetype
                        Case 0
                            myModule.myAdapter = New OleDbDataAdapter
                            myModule.myAdapter.SelectCommand = New OleDbCommand(mySql, myModule.myConn)
                        Case 1
                            myModule.myAdapter = New SqlClient.SqlDataAdapter
                            myModule.myAdapter.SelectCommand = New SqlClient.SqlCommand(mySql, myModule.myConn)
                        Case 2
                            myModule.myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                            myModule.myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mySql, myModule.myConn)
                    End Select
                    Call BindContract(myModule.myAdapter.SelectCommand, mContractno)

                    dsView = New DataSet
                    myModule.myAdapter.Fill(dsView, "View_chkcard")
                    For n = 0 To dsView.Tables("View_chkcard").Rows.Count - 1
                        vwRow = vwChk.NewRow
                        vwRow("Item") = dsView.Tables("View_chkcard").Rows(n)("Item")
                        vwRow("Loanpay") = dsView.Tables("View_chkcard").Rows(n)("Loanpay")
                        vwRow("Interrespay") = dsView.Tables("View_chkcard").Rows(n)("Interrespay")
                        vwRow("Taxpay") = dsView.Tables("View_chkcard").Rows(n)("Taxpay")
                        vwChk.Rows.Add(vwRow)
                    Next
                Else
                    ' When due credit installments exist, Monthpayment comes from the earliest-due
                    ' row; the due rows stay as the candidate range.
                    mDebttermquan = dsView.Tables("View_chkcard").Rows(0)("Monthpayment")
                    Dim mDecimal As Decimal = 0
                    If mDebttermquan > 0 Then
                        Quan2 = TxtDepositmoney.Value / mDebttermquan
                        mDecimal = Quan2 Mod 1
                        Qend2 = Convert.ToInt32(Quan2 - mDecimal)
                    End If
                End If

                ' Range selection matches the card branch. The first-row Loanpay, Interrespay and
                ' Taxpay here only serve as fallbacks, replaced by the sums below when those are
                ' not null.
                For i As Integer = 0 To vwChk.Rows.Count - 1
                    If i = 0 Then
                        mBegin = vwChk.Rows(i)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mBegin)
                        Loanpay = vwChk.Rows(i)("Loanpay")
                        Interrespay = vwChk.Rows(i)("Interrespay")
                        Taxpay = vwChk.Rows(i)("Taxpay")
                    End If
                    If i = 0 OrElse i <= Qend2 - 1 Then
                        mEnd = vwChk.Rows(i)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mEnd)
                    End If
                Next
                mItemquan = (mEnd - mBegin) + 1
                If mBegin = mEnd Then
                    If myLanguage = "TH" Then
                        mPart = mPartdes & " " & mBegin & " "
                    Else
                        mPart = mPartdes & " " & mBegin & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPart = mPartbegin & " " & mBegin & " " & mPartend & " " & mEnd & " "
                    Else
                        mPart = mPartbegin & " " & mBegin & " " & mPartend & " " & mEnd & " "
                    End If
                End If
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

                ''=== Find Dueday  last
                mySql = "Select * From View_arcredit " & _
                       " Where Contractno=" & pContractno & " And Item=" & mEnd & ""
                Call BindContract(myModule.myCmd, mContractno)
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    dayline = myModule.mySqldr.Item("Dateline")
                End If
                myModule.mySqldr.Close()

                ' The credit amounts are summed over Item between mBegin and mEnd in the query
                ' itself, so installments with different amounts add up exactly. A SUM over no
                ' matching rows returns NULL, which the IsDBNull checks skip, leaving the
                ' first-row values.
                mySql = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                mySql = mySql & " From View_arcredit "
                mySql = mySql & " Where ContractNo = " & pContractno & "" & _
                 " And  Item Between " & mBegin & " And " & mEnd & " "
                Call BindContract(myModule.myCmd, mContractno)
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myModule.myConn
                    myModule.mySqldr = .ExecuteReader
                End With
                myModule.mySqldr.Read()
                If myModule.mySqldr.HasRows = True Then
                    ' Each summed column is assigned only when not null, so a partly null result
                    ' updates only the columns that have values.
                    If Not IsDBNull(myModule.mySqldr.Item("Paymoneys")) Then mPaymoney = myModule.mySqldr.Item("Paymoneys")
                    If Not IsDBNull(myModule.mySqldr.Item("Loanpays")) Then
                        Loanpay = myModule.mySqldr.Item("Loanpays")
                        TxtLoanpay.Value = myModule.mySqldr.Item("Loanpays")
                    End If
                    If Not IsDBNull(myModule.mySqldr.Item("Interrespays")) Then
                        Interrespay = myModule.mySqldr.Item("Interrespays")
                        TxtInterrespay.Value = myModule.mySqldr.Item("Interrespays")
                    End If
                    If Not IsDBNull(myModule.mySqldr.Item("Taxpays")) Then Taxpay = myModule.mySqldr.Item("Taxpays")
                End If
                myModule.mySqldr.Close()

                TxtTaxcalc.Value = 0
                ' The credit tax base uses the summed amounts with no quantity factor: "1" uses
                ' interest, "2" uses loan and "3" uses both, rounded to 2 places.
                If mTaxcalctype = "1" Then
                    TxtTaxcalc.Value = Math.Round(Interrespay, 2)
                ElseIf mTaxcalctype = "2" Then
                    TxtTaxcalc.Value = Math.Round(Loanpay, 2)
                ElseIf mTaxcalctype = "3" Then
                    TxtTaxcalc.Value = Math.Round(Loanpay + Interrespay, 2)
                End If

                ' The payment cell is the summed loan plus the summed interest. For example, two
                ' items of 1000 loan and 200 interest give 2000 + 400 = 2400.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPart)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Loanpay + Interrespay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), Loanpay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), Interrespay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), Taxpay)
                GridViewDetail.UpdateTotalSummary()

                ''=== Calc Fine
                mFineAmount = myModule.CalcFineByItemCredit(myConn, TxtContractno.Text, TxtDays.DateTime, mBegin, mEnd, "N")
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mFineAmount, 2)
                If mFineAmount > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mFineAmount)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                    GridViewDetail.AddNewRow() : GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If
                ''=== Calc Service 
                mServiceAmount = myModule.CalcServiceCredit(myConn, TxtContractno.Text)
                TxtTaxcalc.Value = Math.Round(TxtTaxcalc.Value + mServiceAmount, 2)
                If mServiceAmount > 0 Then
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mBegin)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mEnd)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mServiceAmount)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

                    GridViewDetail.AddNewRow() : GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If
                ''=== Alway Plus 1 line 
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow() : GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                GridViewDetail.UpdateTotalSummary()
                '=== Sum Paymoney
                TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            End If
            ' CalTax runs once after both branches, when the grid and TxtTaxcalc hold their final
            ' values. The connection is closed here and again in Finally; closing an already
            ' closed ADO.NET connection has no effect.
            Call CalTax()
            myConn.Close()
        Catch ex As Exception
            ' Any failure inside Try, such as a null column converted to a number, is shown with
            ' mErrorMsg in front. Grid rows written before the failure remain.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Finally runs on success, on error and on each Exit Sub inside Try. So once Try is
            ' entered, mChkLoop always returns to True.
            mChkLoop = True
            myConn.Close()
        End Try
    End Sub

    Private Function ContractMarker() As String
        If myModule.myDatabasetype = 0 Then Return "?"
        Return "@Contractno"
    End Function

    Private Sub BindContract(ByVal cmd As IDbCommand, ByVal value As String)
        Dim p As IDbDataParameter = cmd.CreateParameter()
        p.ParameterName = "@Contractno"
        p.Value = value
        ' Clearing first matters because myCmd is shared and reused for every query. Without it,
        ' the parameter from an earlier statement would remain, a second one would be added, and
        ' OleDb would match them by position against a single "?".
        cmd.Parameters.Clear()
        cmd.Parameters.Add(p)
    End Sub

End Class
