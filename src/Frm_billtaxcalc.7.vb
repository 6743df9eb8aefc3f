' Fills the bill detail for one contract with the instalments due up to the date in TxtDays that
' no tax document references yet, plus any late fine and service charge. Each line is written
' twice: into the focused row of GridViewDetail and into a DataRow of dsDetail's Billtaxdetail
' table. Card contracts read Arcardhead and View_arcard, and credit contracts read Arcredithead
' and View_arcredit. The work uses the form's shared myConn, myCmd, mySqldr and myAdapter. When
' the lines are built, the method refreshes the pay totals, calls CalTax and binds the grid to the
' table.
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the payment line first, then an optional fine line and an optional service line, all
    ''' tagged with mDocno and mContractno. mCardtype equal to 1 selects the card tables; any other
    ''' value selects the credit tables. The method returns early, leaving the detail table
    ''' unchanged, when the contract number is blank or no due instalment is found.
    ''' </summary>
    Private Sub CalcPaynow(ByVal mContractno As String, ByVal mCardtype As String, ByVal mDocno As String)
        ' Creates a connection and command object for the provider in myDatabasetype. The rest of
        ' the method only talks to the database through these shared fields. A value not listed
        ' here leaves whatever objects the fields already held.
        Select Case myDatabasetype
            Case DatabaseType.Access2007ToLower
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case DatabaseType.SQlserver
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DatabaseType.MySqlserver
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mSql As String
        ' Defaults to today. Later it is replaced by the due date of the last instalment in the
        ' range, if that row is found.
        Dim mDate As Date = Now.Date

        Dim mLoan_payfine As Decimal = 0
        Dim mPaymoneyservice As Decimal = 0

        Dim mDs As DataSet
        Dim mDrow As DataRow

        Dim mSqldr1 As OleDbDataReader
        Dim mSqldr2 As SqlDataReader
        Dim mSqldr3 As MySqlDataReader

        Dim mLoan_pay As Decimal
        Dim mInterres_pay As Decimal
        Dim mVat_pay As Decimal

        Dim mItem As Decimal
        Dim mItemsend As Decimal
        Dim mItemquan As Decimal

        Dim mTotalpaymoney As Decimal
        Dim mPartdesc As String
        Dim mPaytype As String
        Dim mPaymoneyfarnow As Decimal
        Dim mPaymoney_farnow As Decimal

        Dim mTotalloan_paymoney As Decimal
        Dim mTotalinterres_paymoney As Decimal


        ' SetTempDetail runs here before anything is built, and again after CalTax near the end.
        Call SetTempDetail()

        ' The connection is opened before the blank-contract check. An early Exit Sub still goes
        ' through Finally, which closes it.
        With myConn
            If .State = ConnectionState.Open Then .Close()  'ถ้าเปิดอยู่ให้ปิดก่อน
            .ConnectionString = myStrConn
            .Open()
        End With

        Try
            '---ถ้าไม่ระบุสัญญา ให้ออก
            If Trim(mContractno).Length = 0 Then
                ' Exit Sub inside Try still runs Finally, so mChkLoop returns to True and the
                ' connection is closed.
                Exit Sub
            End If

            ' The contract number is inlined into every SQL string below, so single quotes are
            ' doubled to keep the literal intact. Example: O'Neil becomes O''Neil.
            Dim mContractsql As String = Replace(mContractno, "'", "''")
            ' MySQL also treats a backslash inside a string literal as an escape, so backslashes
            ' are doubled only for that provider.
            If myDatabasetype = DatabaseType.MySqlserver Then mContractsql = Replace(mContractsql, "\", "\\")

            ' Held False while the rows are built. Finally sets it back to True whether the method
            ' succeeds, fails or exits early.
            mChkLoop = False

            ' The payment line's DataRow is filled alongside the new grid row. It is only added to
            ' Billtaxdetail once all its amounts are known.
            mDrow = dsDetail.Tables("Billtaxdetail").NewRow

            mDrow.Item("Docno") = mDocno
            mDrow.Item("Contractno") = mContractno

            ' Adds the grid row that the SetFocusedRowCellValue calls below write into. Every
            ' later cell write goes to whichever row currently has focus.
            GridViewDetail.AddNewRow()

            ' The grid shows a code-plus-label text such as "01 = Payment", while the DataRow
            ' stores only the two-digit code "01". The label depends on myLanguage.
            If myLanguage = "TH" Then
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = ค่างวด")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่างวด")
                mDrow.Item("Paytype") = "01"
                mDrow.Item("Part") = "ค่างวด"
            Else
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "01 = Payment")
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Payment")
                mDrow.Item("Paytype") = "01"
                mDrow.Item("Part") = "Payment"
            End If
            ' Numeric cells start at zero and are overwritten once the instalment range and
            ' amounts are worked out.
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)

            ' Resets every amount and counter, so nothing from a previous call carries over into
            ' the calculation.
            mLoan_pay = 0
            mInterres_pay = 0
            mVat_pay = 0
            mPaymoneyfarnow = 0
            mItemquan = 0
            mItem = 0
            mItemsend = 0
            mPartdesc = ""
            mPaytype = ""
            mPaymoney_farnow = 0
            mTotalloan_paymoney = 0
            mTotalinterres_paymoney = 0
            mTotalpaymoney = 0

            ' mCardtype is a String compared with the number 1. "1" takes the card branch;
            ' everything else takes the credit branch.
            If mCardtype = 1 Then
                mSql = "Select * From Arcardhead " & " Where Contractno='" & mContractsql & "' "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' Read is called before HasRows. If the contract has no header row, mPaytype stays
                ' "", none of the Taxcalctype cases below match, and the running total stays at
                ' zero.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mPaytype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                'หายอดค่างวดของสัญญา
                mSql = "Select * From View_arcard  " & " Where ContractNo = '" & mContractsql & "' "
                ' Selects the instalments due on or before the TxtDays date whose Refdoctax is
                ' empty or null, meaning not yet billed. They are ordered by Dateline, so the
                ' first row is the earliest due instalment.
                mSql = mSql & " And  Dateline <=  " & SeekDate(TxtDays.DateTime) & "  And (Refdoctax='' Or Refdoctax IS NULL)  Order By Dateline "
                Select Case myDatabasetype
                    Case DatabaseType.Access2007ToLower
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case DatabaseType.SQlserver
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case DatabaseType.MySqlserver
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                End Select

                mDs = New DataSet
                ' Both branches fill a table named View_chkcard. The later code reads it only
                ' through mDt.
                myAdapter.Fill(mDs, "View_chkcard")
                Dim mDt As DataTable = mDs.Tables("View_chkcard")

                ' When nothing is due, the same filter is run again through a reader ordered by
                ' Item. Only its first row is copied into mDt. If that also yields nothing,
                ' mItemno stays 0 and the method leaves without adding the payment line to the
                ' table.
                If mDt.Rows.Count = 0 Then
                    Dim mItemno As Integer
                    Dim mNewrow As DataRow
                    mItemno = 0

                    mSql = "Select * From View_arcard " & " Where Contractno='" & mContractsql & "' And  Dateline <=  " & SeekDate(TxtDays.DateTime) & " "
                    mSql = mSql & " And (Refdoctax='' Or Refdoctax IS NULL) Order by Item"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mItemno = mySqldr.Item("Item")
                        mLoan_pay = mySqldr.Item("Loan_pay")
                        mInterres_pay = mySqldr.Item("Interres_pay")
                        mVat_pay = mySqldr.Item("Vat_pay")
                    End If
                    mySqldr.Close()
                    If mItemno = 0 Then
                        Exit Sub
                    End If
                    ' The synthetic row carries only Item and the three per-instalment amounts,
                    ' which are the columns the loop below reads.
                    mNewrow = mDt.NewRow
                    mNewrow.Item("Item") = mItemno
                    mNewrow.Item("Loan_pay") = mLoan_pay
                    mNewrow.Item("Interres_pay") = mInterres_pay
                    mNewrow.Item("Vat_pay") = mVat_pay
                    mDt.Rows.Add(mNewrow)

                End If

                ' Only the first and last rows matter. The first gives the start item and the
                ' per-instalment amounts; the last gives the end item. Example: due items 3, 4 and
                ' 5 give mItem 3 and mItemsend 5. With a single row, both checks fire on the same
                ' row.
                For mRow = 0 To mDt.Rows.Count - 1
                    If mRow = 0 Then
                        mItem = mDt.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        mDrow.Item("Item") = mItem
                        ' The card branch takes the amounts of the first due instalment and later
                        ' multiplies them by the count. Every instalment in the range is priced as
                        ' if it equalled that first one.
                        mLoan_pay = mDt.Rows(mRow)("Loan_pay")
                        mInterres_pay = mDt.Rows(mRow)("Interres_pay")
                        mVat_pay = mDt.Rows(mRow)("Vat_pay")
                    End If
                    If mRow = mDt.Rows.Count - 1 Then
                        mItemsend = mDt.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemsend)
                        mDrow.Item("Itemend") = mItemsend
                    End If
                Next
                ' Counts the range inclusively. Example: items 3 to 5 give (5 - 3) + 1 = 3
                ' instalments.
                mItemquan = (mItemsend - mItem) + 1

                ' A single instalment gets the label mPartdes plus its number. A range gets
                ' mPartbegin, the start, mPartend and the end. The Thai and English branches build
                ' the same text.
                If mItem = mItemsend Then
                    If myLanguage = "TH" Then
                        mPartdesc = (mPartdes & " ") & mItem & " "
                    Else
                        mPartdesc = (mPartdes & " ") & mItem & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPartdesc = mPartbegin & " " & mItem & " " & mPartend & " " & mItemsend & " "
                    Else
                        mPartdesc = mPartbegin & " " & mItem & " " & mPartend & " " & mItemsend & " "
                    End If
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                mDrow.Item("Itemquan") = mItemquan

                ' Looks up the last instalment of the range by item number alone to get its
                ' Dateline. If nothing is found, mDate stays today.
                mSql = "Select * From View_arcard " & " Where Contractno='" & mContractsql & "' And Item=" & mItemsend & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mDate = mySqldr("Dateline")
                End If
                mySqldr.Close()

                ' CalcPaymoney receives the due date of the last instalment in the range, so the
                ' amount it returns is taken at that date.
                mPaymoneyfarnow = CalcPaymoney(myConn, mContractno, mDate, "ALL")
                mPaymoney_farnow = 0
                ' Taxcalctype from Arcardhead picks which part goes into the running total.
                ' Example with Loan_pay 1000, Interres_pay 200 and 3 instalments: "1" gives 3000,
                ' "2" gives 600, "3" gives 3600. Any other value leaves 0.
                If mPaytype = "1" Then
                    mPaymoney_farnow = Math.Round(mLoan_pay * mItemquan, 2)
                ElseIf mPaytype = "2" Then
                    mPaymoney_farnow = Math.Round(mInterres_pay * mItemquan, 2)
                ElseIf mPaytype = "3" Then
                    mPaymoney_farnow = Math.Round((mLoan_pay * mItemquan) + (mInterres_pay * mItemquan), 2)
                End If
                mTotalloan_paymoney = (mLoan_pay * mItemquan)
                mTotalinterres_paymoney = (mInterres_pay * mItemquan)

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPartdesc)
                ' Paymoney is CalcPaymoney's result less the VAT of all instalments, rounded to 2
                ' places. Example: 3210 returned, Vat_pay 70, 3 instalments gives 3210 - 210 =
                ' 3000.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Math.Round(mPaymoneyfarnow - (mVat_pay * mItemquan), 2))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), (mLoan_pay * mItemquan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), (mInterres_pay * mItemquan))
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), (mVat_pay * mItemquan))
                ' Refreshes the footer totals so they include the payment line just filled.
                GridViewDetail.UpdateTotalSummary()

                mDrow.Item("Part") = mPartdesc
                mDrow.Item("Paymoney") = Math.Round(mPaymoneyfarnow - (mVat_pay * mItemquan), 2)
                mDrow.Item("Loan_paymoney") = (mLoan_pay * mItemquan)
                mDrow.Item("Interres_paymoney") = (mInterres_pay * mItemquan)
                mDrow.Item("Vat_paymoney") = (mVat_pay * mItemquan)

                ' The DataRow is added only after every column is set, so the table never holds a
                ' half-filled payment line.
                dsDetail.Tables("Billtaxdetail").Rows.Add(mDrow)

                'หายอดค่าปรับล่าช้า
                mLoan_payfine = CalcFineByItem(myConn, mContractno, TxtDays.DateTime, mItem, mItemsend, "ALL")
                mPaymoney_farnow = Math.Round(mPaymoney_farnow + mLoan_payfine, 2)

                'เพิ่มค่าปรับล่าช้าในบิล
                If mLoan_payfine > 0 Then
                    mDrow = dsDetail.Tables("Billtaxdetail").NewRow
                    mDrow.Item("Docno") = mDocno
                    mDrow.Item("Contractno") = mContractno
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                        mDrow.Item("Paytype") = "02"
                        mDrow.Item("Part") = "ค่าปรับ"
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                        mDrow.Item("Paytype") = "02"
                        mDrow.Item("Part") = "Fines"
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemsend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mLoan_payfine)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    ' Adding another row moves focus off the filled fine row. The blank row just
                    ' created is then deleted at once, leaving the fine row in the grid.
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)

                    mDrow.Item("Item") = mItem
                    mDrow.Item("Itemend") = mItemsend
                    mDrow.Item("Itemquan") = mItemquan
                    mDrow.Item("Paymoney") = mLoan_payfine
                    mDrow.Item("Loan_paymoney") = 0.0
                    mDrow.Item("Interres_paymoney") = 0.0
                    mDrow.Item("Vat_paymoney") = 0.0

                    dsDetail.Tables("Billtaxdetail").Rows.Add(mDrow)

                End If


                'หยอคาบริการ
                mPaymoneyservice = CalcService(myConn, mContractno)
                mPaymoney_farnow = Math.Round(mPaymoney_farnow + mPaymoneyservice, 2)

                'เพิ่มค่าบริการในบิล
                If mPaymoneyservice > 0 Then
                    mDrow = dsDetail.Tables("Billtaxdetail").NewRow
                    mDrow.Item("Docno") = mDocno
                    mDrow.Item("Contractno") = mContractno
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                        mDrow.Item("Paytype") = "10"
                        mDrow.Item("Part") = "ค่าติดตาม"
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                        mDrow.Item("Paytype") = "10"
                        mDrow.Item("Part") = "Trace"
                    End If
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemsend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoneyservice)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    ' Same add-then-delete step as for the fine row, leaving the filled service
                    ' row in place.
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)

                    mDrow.Item("Item") = mItem
                    mDrow.Item("Itemend") = mItemsend
                    mDrow.Item("Itemquan") = mItemquan
                    mDrow.Item("Paymoney") = mPaymoneyservice
                    mDrow.Item("Loan_paymoney") = 0.0
                    mDrow.Item("Interres_paymoney") = 0.0
                    mDrow.Item("Vat_paymoney") = 0.0

                    dsDetail.Tables("Billtaxdetail").Rows.Add(mDrow)

                End If
                If GridViewDetail.RowCount > 0 Then ' มันจะเว้นว่างบรรทัดสุดท้ายให้ เลยลบออก
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                ' After the final summary refresh, TxtTotalpay takes the summary of the Paymoney
                ' column. The net amount subtracts both reductions. Example: 3600 - 100 - 0 =
                ' 3500.
                GridViewDetail.UpdateTotalSummary()
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            Else

                'หายอดค่างวดของสัญญา
                mSql = "Select * From Arcredithead " & " Where Contractno='" & mContractsql & "' "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mPaytype = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                'ดึงเทเบิ้ล
                mSql = "Select * From View_arcredit  " & " Where ContractNo = '" & mContractsql & "' "
                ' Same due-and-unbilled filter as the card branch: Dateline up to TxtDays, empty
                ' or null Refdoctax, earliest due first.
                mSql = mSql & " And  Dateline <=  " & SeekDate(TxtDays.DateTime) & " And  (Refdoctax='' Or Refdoctax IS NULL) Order By Dateline "
                Select Case myDatabasetype
                    Case DatabaseType.Access2007ToLower
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(mSql, myConn)
                    Case DatabaseType.SQlserver
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(mSql, myConn)
                    Case DatabaseType.MySqlserver
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(mSql, myConn)
                End Select
                mDs = New DataSet
                myAdapter.Fill(mDs, "View_chkcard")
                Dim mDt As DataTable = mDs.Tables("View_chkcard")

                ' Fallback for no due rows, as in the card branch. If it also finds nothing,
                ' mItemno stays 0 and the method returns.
                If mDt.Rows.Count = 0 Then
                    Dim mItemno As Integer
                    Dim mNewrow As DataRow
                    mItemno = 0
                    mSql = "Select * From View_arcredit " & " Where Contractno='" & mContractsql & "' " & " And  Dateline <=  " & SeekDate(TxtDays.DateTime) & "  "

                    mSql = mSql & " And (Refdoctax='' Or Refdoctax IS NULL) Order by Item "
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mSql
                        .Connection = myConn
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        mItemno = mySqldr.Item("Item")
                        mLoan_pay = mySqldr.Item("Loanpay")
                        mInterres_pay = mySqldr.Item("Interrespay")
                        mVat_pay = mySqldr.Item("Taxpay")
                    End If
                    mySqldr.Close()

                    If mItemno = 0 Then
                        Exit Sub
                    End If
                    mNewrow = mDt.NewRow
                    mNewrow.Item("Item") = mItemno
                    mNewrow.Item("Loanpay") = mLoan_pay
                    mNewrow.Item("Interrespay") = mInterres_pay
                    mNewrow.Item("Taxpay") = mVat_pay
                    mDt.Rows.Add(mNewrow)

                End If


                ' The first row gives the start item and the last row the end item. The amounts
                ' read here are replaced below by sums whenever the sum query returns values.
                For mRow = 0 To mDt.Rows.Count - 1
                    If mRow = 0 Then
                        mItem = mDt.Rows(mRow)("Item")
                        mDrow.Item("Item") = mItem
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        mLoan_pay = mDt.Rows(mRow)("Loanpay")
                        mInterres_pay = mDt.Rows(mRow)("Interrespay")
                        mVat_pay = mDt.Rows(mRow)("Taxpay")
                    End If
                    If mRow = mDt.Rows.Count - 1 Then
                        mItemsend = mDt.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemsend)
                        mDrow.Item("Itemend") = mItemsend
                    End If
                Next
                ' Inclusive count, e.g. items 7 to 9 give 3 instalments.
                mItemquan = (mItemsend - mItem) + 1

                If mItem = mItemsend Then
                    If myLanguage = "TH" Then
                        mPartdesc = (mPartdes & " ") & mItem & " "
                    Else
                        mPartdesc = (mPartdes & " ") & mItem & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        mPartdesc = mPartbegin & " " & mItem & " " & mPartend & " " & mItemsend & " "
                    Else
                        mPartdesc = mPartbegin & " " & mItem & " " & mPartend & " " & mItemsend & " "
                    End If
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                mDrow.Item("Itemquan") = mItemquan

                ' Gets the due date of the last instalment in the range by item number alone. This
                ' branch does not pass that date on to any calculation.
                mSql = "Select * From View_arcredit " & " Where Contractno='" & mContractsql & "' And Item=" & mItemsend & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With

                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mDate = mySqldr("Dateline")
                End If
                mySqldr.Close()

                ' The credit branch sums the real amounts of every item between mItem and
                ' mItemsend, inclusive. This sum does not filter on Dateline or Refdoctax.
                ' Example: items 2 to 4 with Loanpay 900, 950 and 1000 give 2850.
                mSql = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                mSql = mSql & " From View_arcredit "
                mSql = mSql & " Where ContractNo = '" & mContractsql & "' And  Item Between " & mItem & " And " & mItemsend & " "
                'หายอดค่างวดของสัญญา
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mSql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' SUM over no matching rows returns NULL. Each column is checked, so a NULL
                    ' keeps the amount read from the first row.
                    If Not IsDBNull(mySqldr("Paymoneys")) Then mPaymoneyfarnow = mySqldr("Paymoneys")
                    If Not IsDBNull(mySqldr("Loanpays")) Then mLoan_pay = mySqldr("Loanpays")
                    If Not IsDBNull(mySqldr("Interrespays")) Then mInterres_pay = mySqldr("Interrespays")
                    If Not IsDBNull(mySqldr("Taxpays")) Then mVat_pay = mySqldr("Taxpays")
                End If
                mySqldr.Close()

                mPaymoney_farnow = 0

                ' Here Taxcalctype "1" takes the interest sum, "2" the loan sum and "3" both.
                ' Other values leave 0.
                If mPaytype = "1" Then
                    mPaymoney_farnow = Math.Round(mInterres_pay, 2)
                ElseIf mPaytype = "2" Then
                    mPaymoney_farnow = Math.Round(mLoan_pay, 2)
                ElseIf mPaytype = "3" Then
                    mPaymoney_farnow = Math.Round((mLoan_pay + mInterres_pay), 2)
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mPartdesc)
                ' The payment line's Paymoney is loan plus interest. The VAT sum goes only into
                ' Vat_paymoney. Example: 2850 + 450 = 3300.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mLoan_pay + mInterres_pay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), mLoan_pay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), mInterres_pay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), mVat_pay)
                GridViewDetail.UpdateTotalSummary()

                mDrow.Item("Part") = mPartdesc
                mDrow.Item("Paymoney") = mLoan_pay + mInterres_pay
                mDrow.Item("Loan_paymoney") = mLoan_pay
                mDrow.Item("Interres_paymoney") = mInterres_pay
                mDrow.Item("Vat_paymoney") = mVat_pay
                ' The line goes into Billtaxdetail after all its columns are set, as in the card
                ' branch.
                dsDetail.Tables("Billtaxdetail").Rows.Add(mDrow)

                'หายอดค่าปรับล่าช้า
                mLoan_payfine = CalcFineByItemCredit(myConn, mContractno, TxtDays.DateTime, mItem, mItemsend, "ALL")
                mPaymoney_farnow = Math.Round(mPaymoney_farnow + mLoan_payfine, 2)


                'เพิ่มค่าปรับล่าช้าในบิล
                If mLoan_payfine > 0 Then
                    mDrow = dsDetail.Tables("Billtaxdetail").NewRow
                    mDrow.Item("Docno") = mDocno
                    mDrow.Item("Contractno") = mContractno
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = ค่าปรับ")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าปรับ")
                        mDrow.Item("Paytype") = "02"
                        mDrow.Item("Part") = "ค่าปรับ"
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "02 = Fines")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Fines")
                        mDrow.Item("Paytype") = "02"
                        mDrow.Item("Part") = "Fines"
                    End If

                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemsend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mLoan_payfine)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    ' Moves focus off the filled fine row and removes the blank row this creates.
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)

                    mDrow.Item("Item") = mItem
                    mDrow.Item("Itemend") = mItemsend
                    mDrow.Item("Itemquan") = mItemquan
                    mDrow.Item("Paymoney") = mLoan_payfine
                    mDrow.Item("Loan_paymoney") = 0.0
                    mDrow.Item("Interres_paymoney") = 0.0
                    mDrow.Item("Vat_paymoney") = 0.0

                    dsDetail.Tables("Billtaxdetail").Rows.Add(mDrow)

                End If


                'หายอดค่าบริการ
                mPaymoneyservice = CalcServiceCredit(myConn, mContractno)
                mPaymoney_farnow = Math.Round(mPaymoney_farnow + mPaymoneyservice, 2)

                'เพิ่มค่าบริการในบิล
                If mPaymoneyservice > 0 Then
                    mDrow = dsDetail.Tables("Billtaxdetail").NewRow
                    mDrow.Item("Docno") = mDocno
                    mDrow.Item("Contractno") = mContractno
                    GridViewDetail.AddNewRow()
                    If myLanguage = "TH" Then
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = ค่าติดตาม")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "ค่าติดตาม")
                        mDrow.Item("Paytype") = "10"
                        mDrow.Item("Part") = "ค่าติดตาม"
                    Else
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paytype"), "10 = Trace")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), "Trace")
                        mDrow.Item("Paytype") = "10"
                        mDrow.Item("Part") = "Trace"
                    End If

                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemsend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), mPaymoneyservice)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                    ' Same add-then-delete step, keeping the filled service row.
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)

                    mDrow.Item("Item") = mItem
                    mDrow.Item("Itemend") = mItemsend
                    mDrow.Item("Itemquan") = mItemquan
                    mDrow.Item("Paymoney") = mPaymoneyservice
                    mDrow.Item("Loan_paymoney") = 0.0
                    mDrow.Item("Interres_paymoney") = 0.0
                    mDrow.Item("Vat_paymoney") = 0.0

                    dsDetail.Tables("Billtaxdetail").Rows.Add(mDrow)

                End If
                If GridViewDetail.RowCount > 0 Then ' มันจะเว้นว่างบรรทัดสุดท้ายให้ เลยลบออก
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                    GridViewDetail.UpdateTotalSummary()
                End If
                ' TxtTotalpay takes the summary of the Paymoney column, and the net amount is that
                ' value less both reductions.
                GridViewDetail.UpdateTotalSummary()
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

            End If

            ' CalTax runs only after every line is in Billtaxdetail, then SetTempDetail runs again
            ' before the grid is rebound.
            Call CalTax(mContractno, mCardtype, mDocno)
            Call SetTempDetail()


            ' Rebinding makes the grid show the rows of Billtaxdetail, the table each line was
            ' also written into.
            GridControlDetail.DataSource = dsDetail.Tables("Billtaxdetail")

            myConn.Close()
        Catch mErr As Exception
            ' Any failure in the queries or calculations is shown to the user with mErrorMsg
            ' prepended, and the connection is closed.
            MessageBox.Show(mErrorMsg & mErr.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Runs on success, failure or early exit. It reopens the mChkLoop flag and closes the
            ' connection if it is still open.
            mChkLoop = True
            If myConn.State = ConnectionState.Open Then myConn.Close()
        End Try

    End Sub

End Class
