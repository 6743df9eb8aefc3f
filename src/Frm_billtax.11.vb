' Recalculates the amounts on the detail grid's focused row for the entered contract, then
' refreshes the bill's totals. CalcPayByItem opens the shared connection and checks that a
' contract is entered and that the focused row's Paytype starts with 01 or 02. ComboCardtype then
' picks one of two parallel paths: Arcardhead with View_arcard, or Arcredithead with
' View_arcredit. Each path snaps the row's installment range to installments that exist and fills
' the row's money columns. It then recomputes fine (02) and trace (10) rows through
' CalcFineByItem/CalcService or their Credit variants, and sums the Paymoney column into the
' totals before CalTax runs.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ' **** Calculate Paytype '**000
    Private Sub CalcPayByItem()

        ' Chooses the provider objects from myDatabasetype: 0 gives OleDb, 1 gives SqlClient, 2
        ' gives MySqlClient. Every query below goes through the shared fields myConn, myCmd,
        ' mySqldr and myAdapter. The method therefore works the same way against each backend, as
        ' long as the SQL text suits all three.
        Select Case myDatabasetype
            Case 0    'Access
                myConn = New OleDbConnection()
                myCmd = New OleDbCommand()
            Case 1    'SQL Server
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2    'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        '*** connection Open For DB ***
        Dim CmdString As String = ""
        ' mDs and the tables filled from it hold only the installment rows in the selected range.
        ' They are rebuilt on each call.
        Dim mDs As DataSet
        Dim mRefdate As DateTime
        ' mItem and mItemend start as the focused row's requested range and are then replaced by
        ' the first and last installment actually found. mItemquan counts the installments between
        ' them.
        Dim mItem, mItemend, mItemquan As Decimal
        Dim myMinpay As Decimal
        ' mCardType holds the header's Taxcalctype and decides which parts of the installment go
        ' into TxtTaxcalc. It stays "" when no header row is found, and TxtTaxcalc then starts at
        ' 0.
        Dim myPart, mCardType, mCalcType As String
        Dim myLoanpay, myInterrespay, myVatpay As Decimal

        Dim myPayround As Decimal
        Dim myFine, myService As Decimal

        Dim mTable As DataTable
        Dim mRow As Integer
        ' myMaxItem is the highest installment number on the contract. It decides whether the
        ' selected range reaches the end of the contract.
        Dim myMaxItem As Decimal
        Dim mTable1 As DataTable

        ' mChkLoop stays False for the whole recalculation. The Finally block sets it back to True
        ' on every way out, including the early Exit Sub calls inside the Try.
        mChkLoop = False

        Try
            With myConn
                ' ADO.NET does not allow the connection string to change while a connection is
                ' open. A connection left open by an earlier call is therefore closed before it is
                ' reassigned.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' With no contract number there is nothing to price. This exit comes after the
            ' connection is opened, so the Finally block closes it again.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub
            ' Only rows whose Paytype code starts with 01 or 02 trigger a recalculation. Rows of
            ' any other type leave the grid and totals untouched.
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) <> "01" And Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) <> "02" Then
                Exit Sub
            End If

            ' Resets all working amounts, so nothing carries over from the previous focused row.
            myInterrespay = 0.0 : myLoanpay = 0.0 : myVatpay = 0.0
            mItem = 0.0 : mItemend = 0.0
            mItemquan = 0.0 : myMinpay = 0.0

            myPart = ""
            mRefdate = Now()
            mRefdate = mRefdate.Date
            myPayround = 0.0
            myService = 0.0 : myFine = 0.0
            ' Defaults to "Add" and switches to "Edit" below when TxtDocno already has a
            ' Billtaxhead record.
            mCalcType = "Add"

            CmdString = "Select * From Billtaxhead " &
                        " Where Docno=@Docno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = CmdString
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@Docno", TxtDocno.Text)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' HasRows is checked after Read, so one matching header row is enough. The reader has
            ' to be closed before the next command, because the same connection is reused for
            ' every query.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mCalcType = "Edit"
            End If
            mySqldr.Close()

            mCardType = ""
            ' Index 0 of ComboCardtype selects the AR card path. Any other index runs the credit
            ' path in the Else branch.
            If ComboCardtype.SelectedIndex = 0 Then    'ar
                ''*** show taxcalctype ***
                CmdString = "Select * From Arcardhead " &
                            " Where Contractno=@Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' The contract's Taxcalctype is shown on the form and also kept in mCardType
                    ' for the TxtTaxcalc selection further down.
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mCardType = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()
                ''********************
                mItem = GridViewDetail.GetFocusedRowCellValue("Item")
                mItemend = GridViewDetail.GetFocusedRowCellValue("Itemend")
                ' If the end is before the start, the range is clamped to the single starting
                ' installment. For example, Item 5 with Itemend 3 becomes 5 to 5.
                If mItemend < mItem Then
                    mItemend = mItem
                End If
                myMaxItem = 0.0
                ' Sorting by Item descending puts the contract's last installment in the first
                ' row. One Read is then enough to get myMaxItem.
                CmdString = "Select * From View_arcard " &
                            " Where Contractno=@Contractno Order by Item Desc "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myMaxItem = mySqldr.Item("Item")
                End If
                ' The close-out reduction applies only when the selected range reaches the last
                ' installment. With 24 installments, a range of 20–24 calls CalcReduceclose and a
                ' range of 20–22 gives 0. If the view has no rows, myMaxItem stays 0 and the
                ' reduction is still calculated.
                If myMaxItem <= mItemend Then
                    mySqldr.Close()
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "")
                Else
                    mySqldr.Close()
                    TxtReduceclose.Value = 0.0
                End If

                ''*** 160832 ***
                ''*** calculate item begin - item end byquery ***
                CmdString = "Select * From View_arcard  " &
                            " Where ContractNo = @Contractno" &
                            " And  Item Between " & mItem & " And " & mItemend &
                            " Order By Dateline "
                ' This query goes through a fresh adapter built on the already open myConn. Fill
                ' leaves an open connection open, so the later commands can reuse it.
                Select Case myDatabasetype
                    Case 0    'Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(CmdString, myConn)
                    Case 1    'SQL Server
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(CmdString, myConn)
                    Case 2    'MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(CmdString, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)

                mDs = New DataSet
                ' The result is loaded under the table name View_chkcard. It is read back by that
                ' name on the next line, whatever view it came from.
                myAdapter.Fill(mDs, "View_chkcard")
                mTable = mDs.Tables("View_chkcard")
                ' When no installment falls in the range, the row is marked with mNotFoundMsg and
                ' zero amounts, and the method exits. CalTax and the total refresh are skipped in
                ' that case, and the Finally block still runs.
                If mTable.Rows.Count = 0 Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mNotFoundMsg)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
                    Exit Sub
                End If
                ' Rows come ordered by Dateline. The first row supplies the real starting item and
                ' the per-installment loan, interest and VAT amounts, and the last row supplies
                ' the real ending item. A request for 3–10 on a view holding items 4–8 becomes
                ' Item 4 and Itemend 8.
                For mRow = 0 To mTable.Rows.Count - 1
                    If mRow = 0 Then
                        mItem = mTable.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        myLoanpay = mTable.Rows(mRow)("Loan_pay")
                        myInterrespay = mTable.Rows(mRow)("Interres_pay")
                        myVatpay = mTable.Rows(mRow)("Vat_pay")
                    End If

                    If mRow = mTable.Rows.Count - 1 Then
                        mItemend = mTable.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    End If
                Next

                ' The count is inclusive. Items 4 to 8 give 8 − 4 + 1 = 5.
                mItemquan = mItemend - mItem + 1

                ' A single installment gets the mPartdes label with its number. A range gets the
                ' mPartbegin and mPartend labels around both numbers.
                If mItem = mItemend Then
                    If myLanguage = "TH" Then
                        myPart = mPartdes & " " & mItem & " "
                    Else
                        myPart = mPartdes & " " & mItem & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        myPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    Else
                        myPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    End If
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

                ' Reads the last installment in the range to get its Dateline and its Payround,
                ' the amount due per installment.
                CmdString = "Select * From View_arcard " &
                            " Where Contractno=@Contractno" &
                            " And Item=" & mItemend & ""
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mRefdate = mySqldr("Dateline")
                    myPayround = mySqldr("Payround")
                End If
                mySqldr.Close()

                ' The amount due for the range is Payround times the count. For example, 1,070 × 5
                ' = 5,350.
                myMinpay = myPayround * mItemquan
                ''*** total amount ***
                TxtTaxcalc.Value = 0.0
                ' Taxcalctype "1" taxes interest only, "2" taxes loan only, and "3" taxes both.
                ' Any other value leaves TxtTaxcalc at 0. The first installment's amounts are
                ' multiplied by the count. With loan 900, interest 100 and a count of 5, type 3
                ' gives 5,000.
                If mCardType = "1" Then
                    TxtTaxcalc.Value = myInterrespay * mItemquan
                ElseIf mCardType = "2" Then
                    TxtTaxcalc.Value = myLoanpay * mItemquan
                ElseIf mCardType = "3" Then
                    TxtTaxcalc.Value = myLoanpay * mItemquan + myInterrespay * mItemquan
                End If

                TxtLoanpay.Value = myLoanpay * mItemquan
                TxtInterrespay.Value = myInterrespay * mItemquan
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), myPart)
                ' When the tax type code starts with "2", Paymoney is the full Payround total.
                ' Otherwise the VAT portion is removed and the result rounded to 2 places, for
                ' example 5,350 − 70 × 5 = 5,000.
                If Mid(ComboTaxtype.Text, 1, 1) = "2" Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), myMinpay)
                Else
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), Math.Round(myMinpay - myVatpay * mItemquan, 2))
                End If
                ' The split columns use the first installment's amounts times the count. They
                ' therefore assume every installment in the range carries the same split.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), myLoanpay * mItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), myInterrespay * mItemquan)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), myVatpay * mItemquan)

                ''*** Update total amount ***
                GridViewDetail.UpdateTotalSummary()

                ''*** Fine delay version 13 06022013 ***
                GridViewDetail.MoveFirst()
                ' Walks the rows by moving focus, so GetFocusedRowCellValue reads a different row
                ' on each pass. If the row edited above is itself an 02 row, its installment
                ' amounts are overwritten here whenever the fine is positive.
                For mRow = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then   ''fines
                        ' The fine covers the same installment range, up to the date in TxtDays.
                        ' It is added to TxtTaxcalc once for each 02 row, even when it is zero.
                        myFine = CalcFineByItem(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "ALL")
                        TxtTaxcalc.Value = TxtTaxcalc.Value + myFine
                        ' Only a positive fine rewrites the row, setting its labels and range and
                        ' putting the whole fine in Paymoney with zero loan, interest and VAT
                        ' parts. A zero fine leaves the row as it was.
                        If myFine > 0.0 Then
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
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), myFine)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next

                ''*** Update total amount ***
                GridViewDetail.UpdateTotalSummary()

                ''*** NSF delay version 13 09022013 ***
                GridViewDetail.MoveFirst()
                ' A second pass uses the same focus-walking pattern for trace rows, code 10.
                ' CalcService depends only on the contract, not on the installment range.
                For mRow = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then   ''trace
                        ' Each 10 row adds the service charge to TxtTaxcalc. A positive charge
                        ' also replaces the row's contents, in the same way as the fine pass.
                        myService = CalcService(myConn, TxtContractno.Text)
                        TxtTaxcalc.Value = TxtTaxcalc.Value + myService
                        If myService > 0.0 Then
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
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), myService)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next

                ' Adding a blank row and deleting it at once moves focus off the last edited row,
                ' so its cell values are committed before the summary is recalculated. The row
                ' count ends where it started.
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If

                ''*** Update total amount ***
                GridViewDetail.UpdateTotalSummary()
                ''*** Total Pay and total amount ***
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                ' The amount payable is the grid's Paymoney sum minus the manual reduction and the
                ' close-out reduction. For example, 5,350 − 0 − 200 = 5,150.
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value

            Else    '*** CR
                ' The credit path mirrors the card path. It reads the contract's Taxcalctype from
                ' Arcredithead instead.
                CmdString = "Select * From Arcredithead " &
                            " Where Contractno=@Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                    mCardType = mySqldr.Item("Taxcalctype")
                End If
                mySqldr.Close()

                mItem = GridViewDetail.GetFocusedRowCellValue("Item")
                mItemend = GridViewDetail.GetFocusedRowCellValue("Itemend")
                ' The same clamp as in the card path: an end before the start collapses the range
                ' to the starting installment.
                If mItemend < mItem Then
                    mItemend = mItem
                End If
                myMaxItem = 0.0
                CmdString = "Select * From View_arcredit " &
                            " Where Contractno=@Contractno Order by Item Desc "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    myMaxItem = mySqldr.Item("Item")
                End If
                ' The close-out rule is the same as for cards. The extra "Frm_arcredit" argument
                ' tells CalcReduceclose it is pricing a credit contract.
                If myMaxItem <= mItemend Then
                    mySqldr.Close()
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "Frm_arcredit")
                Else
                    mySqldr.Close()
                    TxtReduceclose.Value = 0.0
                End If

                ''*** calculate item begin - item end byquery ***
                CmdString = "Select * From View_arcredit  " &
                            " Where ContractNo = @Contractno" &
                            " And  Item Between " & mItem & " And " & mItemend &
                            " Order By Dateline "
                Select Case myDatabasetype
                    Case 0    'Access
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(CmdString, myConn)
                    Case 1    'SQL Server
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(CmdString, myConn)
                    Case 2    'MySQL
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(CmdString, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                mDs = New DataSet
                myAdapter.Fill(mDs, "View_chkcard")
                mTable1 = mDs.Tables("View_chkcard")
                If mTable1.Rows.Count = 0 Then
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), 0.0)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), mNotFoundMsg)
                    GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), 0.0)
                    Exit Sub
                End If
                ' Column names differ from View_arcard: Loanpay, Interrespay and Taxpay. The first
                ' and last rows by Dateline still set the real item range.
                For mRow = 0 To mTable1.Rows.Count - 1
                    If mRow = 0 Then
                        mItem = mTable1.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Item"), mItem)
                        myLoanpay = mTable1.Rows(mRow)("Loanpay")
                        myInterrespay = mTable1.Rows(mRow)("Interrespay")
                        myVatpay = mTable1.Rows(mRow)("Taxpay")
                    End If

                    If mRow = mTable1.Rows.Count - 1 Then
                        mItemend = mTable1.Rows(mRow)("Item")
                        GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                    End If
                Next

                mItemquan = mItemend - mItem + 1

                If mItem = mItemend Then
                    If myLanguage = "TH" Then
                        myPart = mPartdes & " " & mItem & " "
                    Else
                        myPart = mPartdes & " " & mItem & " "
                    End If
                Else
                    If myLanguage = "TH" Then
                        myPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    Else
                        myPart = mPartbegin & " " & mItem & " " & mPartend & " " & mItemend & " "
                    End If
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemquan"), mItemquan)

                ' Only the last installment's Dateline is read here. Per-installment Payround is
                ' not used on this path.
                CmdString = "Select * From View_arcredit " &
                            " Where Contractno=@Contractno" &
                            " And Item=" & mItemend & " "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mRefdate = mySqldr("Dateline")
                End If
                mySqldr.Close()

                ' Here the range is totalled with SUM, so installments with different amounts are
                ' added up exactly rather than multiplied from the first row.
                CmdString = "Select Sum(Paymoney) AS Paymoneys, Sum(Loanpay) AS Loanpays, Sum(Interrespay) AS Interrespays, Sum(Taxpay) AS Taxpays "
                CmdString = CmdString & " From View_arcredit "
                CmdString = CmdString & " Where ContractNo = @Contractno" &
                            " And  Item Between " & mItem & " And " & mItemend & " "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = CmdString
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    ' Each sum is checked for NULL separately. Any sum that comes back NULL keeps
                    ' its earlier value, which for loan, interest and VAT is the first row's
                    ' per-installment amount.
                    If Not IsDBNull(mySqldr("Paymoneys")) Then
                        myMinpay = mySqldr("Paymoneys")
                    End If
                    If Not IsDBNull(mySqldr("Loanpays")) Then
                        myLoanpay = mySqldr("Loanpays")
                        TxtLoanpay.Value = mySqldr("Loanpays")
                    End If
                    If Not IsDBNull(mySqldr("Interrespays")) Then
                        myInterrespay = mySqldr("Interrespays")
                        TxtInterrespay.Value = mySqldr("Interrespays")
                    End If
                    If Not IsDBNull(mySqldr("Taxpays")) Then
                        myVatpay = mySqldr("Taxpays")
                    End If
                End If
                mySqldr.Close()

                ''*** total amount ***
                TxtTaxcalc.Value = 0.0
                ' The amounts are already totals, so they are not multiplied by the count. The
                ' Taxcalctype codes keep the same meaning as on the card path.
                If mCardType = "1" Then
                    TxtTaxcalc.Value = myInterrespay
                ElseIf mCardType = "2" Then
                    TxtTaxcalc.Value = myLoanpay
                ElseIf mCardType = "3" Then
                    TxtTaxcalc.Value = myLoanpay + myInterrespay
                End If

                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Itemend"), mItemend)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), myPart)
                ' On this path Paymoney is always loan plus interest, and ComboTaxtype is not
                ' consulted. VAT appears only in its own column.
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), myLoanpay + myInterrespay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), myLoanpay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), myInterrespay)
                GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), myVatpay)

                ''*** Update total amount ***
                GridViewDetail.UpdateTotalSummary()

                ''*** Fine delay version 13 06022013 ***
                GridViewDetail.MoveFirst()
                ' Fine pass for credit contracts, using CalcFineByItemCredit over the same range
                ' and TxtDays date. It adds and rewrites rows the same way as the card path.
                For mRow = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then   ''fines
                        myFine = CalcFineByItemCredit(myConn, TxtContractno.Text, TxtDays.DateTime, mItem, mItemend, "ALL")
                        TxtTaxcalc.Value = TxtTaxcalc.Value + myFine
                        If myFine > 0.0 Then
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
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), myFine)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next

                ''*** Update total amount ***
                GridViewDetail.UpdateTotalSummary()

                ''*** NSF delay version 13 09022013 ***
                GridViewDetail.MoveFirst()
                ' Trace pass for credit contracts, with the service charge taken from
                ' CalcServiceCredit.
                For mRow = 0 To GridViewDetail.RowCount - 1
                    If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then   ''trace
                        myService = CalcServiceCredit(myConn, TxtContractno.Text)
                        TxtTaxcalc.Value = TxtTaxcalc.Value + myService
                        If myService > 0.0 Then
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
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Paymoney"), myService)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Loan_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Interres_paymoney"), 0.0)
                            GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Vat_paymoney"), 0.0)
                        End If
                    End If
                    GridViewDetail.MoveNext()
                Next

                ' Commits the last row edit before the summary is read, with the same
                ' add-then-delete step as the card path.
                If GridViewDetail.RowCount > 0 Then
                    GridViewDetail.AddNewRow()
                    GridViewDetail.DeleteRow(GridViewDetail.FocusedRowHandle)
                End If

                ''*** Update total amount ***
                GridViewDetail.UpdateTotalSummary()
                ''*** Total Pay and total amount ***
                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
                TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
            End If

            ' CalTax runs only after both branches have filled TxtTaxcalc and the totals. The
            ' early not-found exits never reach it.
            CalTax()
            myConn.Close()

        Catch ex As Exception
            ' Any failure, from the database or from converting a cell value, is shown with
            ' mErrorMsg, and the open connection is released.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        Finally
            ' Checks the state first, because the normal path and the Catch block may already have
            ' closed the connection.
            If myConn.State = ConnectionState.Open Then myConn.Close()
            mChkLoop = True
        End Try
    End Sub

End Class
