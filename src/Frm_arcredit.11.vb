' Builds a loan repayment schedule for the contract on this form and loads it into GridViewCard,
' one row per installment. CalcCard opens a connection of the configured database type, checks the
' inputs, asks for confirmation if detail rows already exist for the contract, and then binds the
' grid to an empty Arcreditdetail table. It walks the installments month by month, splitting each
' fixed installment into principal, interest and tax, and takes per-installment rate changes from
' GridViewInterest. A final row clears whatever principal is left. Grid summary totals are then
' copied to the total fields, and a last pass fills running remainders on every row.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing when mChkcalc is "N". All input comes from the form's controls: TxtLoan,
    ''' TxtPayment (the number of installments), TxtInterestrate (an annual percent),
    ''' TxtMonthpayment, TxtPayday, TxtFirstpayday, the two tax combos and TxtTaxrate. The database
    ''' is only read here; the schedule exists only as rows in the grid.
    ''' </summary>
    Private Sub CalcCard()
        If mChkcalc = "N" Then Exit Sub
        Dim mRead As DataSet
        Dim mSqltext As String
        Dim mParam As Object
        Dim mTmpDate As Date
        Dim mYear As Integer
        Dim mDaysInMonth As Integer
        Dim mLoanremain As Decimal
        Dim mInterresmonth As Decimal
        Dim mInterestitem As Decimal
        Dim mRemainmoney As Decimal
        Dim mItem As Integer
        Dim mTradepay As Decimal
        Dim mTaxmoney As Decimal
        Dim mAllpayment As Decimal
        Dim mPayminusInstru As Decimal
        Dim X As Decimal
        Dim i As Integer
        Dim mLoanpay As Decimal
        Dim mInterrespay As Decimal
        Dim mTradepayrem As Decimal
        Dim mTaxpay As Decimal
        Dim mInterresremain As Decimal
        Dim mTaxremain As Decimal
        Dim mFineremain As Decimal
        Dim mPayday As Date
        Dim mPaymoney As Decimal
        Dim mFinemoney As Decimal

        ' The shared myConn and myCmd are recreated for the provider chosen by myDatabasetype: 0
        ' is OleDb, 1 is SQL Server and 2 is MySQL. Any other value leaves these fields as they
        ' were.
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
        mSqltext = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' If there are zero installments or the loan is zero, the method stops before anything
            ' is read and closes the connection again.
            If TxtPayment.Value = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            If TxtLoan.Value = 0 Then
                MessageBox.Show(mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If
            ' OleDb binds positional "?" markers, while SqlClient and MySQL bind by name. The
            ' command text therefore changes with the provider, but the parameter is always named
            ' @Contractno.
            mSqltext = "Select * From  Arcreditdetail  Where Contractno =" & If(myDatabasetype = 0, "?", "@Contractno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mSqltext
                .Connection = myConn
                mParam = .CreateParameter()
                mParam.ParameterName = "@Contractno"
                mParam.Value = TxtContractno.Text
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
                .Parameters.Clear()
            End With
            ' If detail rows already exist for this contract, a Yes/No prompt appears. Answering
            ' No closes the reader and the connection and leaves the grid untouched. Every other
            ' path goes on and builds a new schedule in the grid.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If MessageBox.Show(mWarningMsg7, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
            End If
            mySqldr.Close()
            ' Reads the rows that match a fixed placeholder contract number. This gives the grid a
            ' new DataTable with the Arcreditdetail columns, and the schedule rows are added to
            ' that table.
            mSqltext = "Select * From Arcreditdetail Where Contractno='XXXBlankXXX' "
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDbCommand(mSqltext, myConn)
                Case 1
                    myAdapter = New SqlDataAdapter
                    myAdapter.SelectCommand = New SqlCommand(mSqltext, myConn)
                Case 2
                    myAdapter = New MySqlDataAdapter
                    myAdapter.SelectCommand = New MySqlCommand(mSqltext, myConn)
            End Select
            ' Binding the grid to this new table replaces any rows shown before, so each call
            ' starts a fresh schedule.
            mRead = New DataSet
            myAdapter.Fill(mRead, "Arcreditdetail")
            GridControlCard.DataSource = mRead.Tables("Arcreditdetail")

            ' The minimum installment comes from the annuity formula, with a monthly rate of
            ' annual percent / 12 / 100 and payments at the end of each period. Example: a loan of
            ' 12000 at 12% over 12 installments gives a rate of 0.01, and 120 / (1 - 1.01^-12) =
            ' 1066.19.
            TxtLowpayment.Value = Math.Round(Pmt(TxtInterestrate.Value / 100 / 12, TxtPayment.Value, -TxtLoan.Value, 0, DueDate.EndOfPeriod), 2, MidpointRounding.AwayFromZero)

            'Calculate Payment lower
            If TxtLowpayment.Value > TxtMonthpayment.Value Then
                ' The entered installment may be higher than the annuity minimum but is never left
                ' lower.
                TxtMonthpayment.Value = TxtLowpayment.Value
            End If

            ' These values carry over from one iteration to the next. mLoanremain is the unpaid
            ' principal, mInterestitem is the current annual rate, and mInterresremain is interest
            ' that earlier installments could not cover.
            mLoanremain = TxtLoan.Value
            mRemainmoney = TxtLoan.Value
            mInterestitem = TxtInterestrate.Value
            mLoanpay = 0
            mInterresmonth = 0
            mTradepayrem = 0
            mTaxpay = 0
            mDaysInMonth = 0
            mYear = 0
            ' Years below 2500 have 543 added. DaysInMonth is given the year minus 543, and the
            ' date string uses the shifted year. The day is the pay day clamped to the length of
            ' the first month, so pay day 31 in a 30-day month gives 30.
            If TxtFirstpayday.DateTime.Year < 2500 Then
                mYear = TxtFirstpayday.DateTime.Year + 543
            Else
                mYear = TxtFirstpayday.DateTime.Year
            End If
            mTmpDate = CDate(Math.Min(TxtPayday.Value, DateTime.DaysInMonth(mYear - 543, TxtFirstpayday.DateTime.Date.Month)) & "/" & TxtFirstpayday.DateTime.Date.Month & "/" & mYear)
            mPayminusInstru = 0
            mInterresremain = 0
            mTradepay = 0
            mItem = 0
            mPaymoney = 0
            ' The loop runs TxtPayment - 1 times, and the final installment is computed after it
            ' so that it can take whatever principal is left. With a single installment the loop
            ' is skipped and the last row carries the whole loan.
            For X = 0 To TxtPayment.Value - 2
                mItem = mItem + 1
                mLoanpay = 0
                mInterresmonth = 0
                mFinemoney = 0
                mFineremain = 0
                mAllpayment = 0
                mInterrespay = 0
                mTaxremain = 0
                ' Each month the date is clamped back to the requested pay day. For example,
                ' DateAdd from 28 Feb lands on 28 Mar, and with pay day 31 this step moves it to
                ' 31 Mar.
                mDaysInMonth = DateTime.DaysInMonth(mTmpDate.Date.Year, mTmpDate.Date.Month)
                If mTmpDate.Year < 2500 Then
                    mYear = mTmpDate.Year + 543
                Else
                    mYear = mTmpDate.Year
                End If
                If mDaysInMonth < TxtPayday.Value Then
                    mTmpDate = CDate(mDaysInMonth & "/" & mTmpDate.Month & "/" & mYear)
                Else
                    mTmpDate = CDate(TxtPayday.Value & "/" & mTmpDate.Month & "/" & mYear)
                End If
                mPayday = mTmpDate
                ' A rate row whose Interest is above zero and whose Itemstart equals this
                ' installment number replaces the rate. The new rate stays in effect for all later
                ' installments, because mInterestitem is never reset.
                For i = 0 To GridViewInterest.RowCount - 1
                    If GridViewInterest.GetRowCellValue(i, GridViewInterest.Columns("Interest")) > 0 Then
                        If mItem = GridViewInterest.GetRowCellValue(i, GridViewInterest.Columns("Itemstart")) Then
                            mInterestitem = GridViewInterest.GetRowCellValue(i, GridViewInterest.Columns("Interest"))
                        End If
                    End If
                Next
                ' Interest is charged on the remaining principal for the actual days in the month
                ' over a 365-day year, rounding at each step. Example: 100000 at 12% gives
                ' 12000.00; times 31 days / 365 this is 1019.178, stored as 1019.18.
                mInterresmonth = Math.Round(Math.Round(((Math.Round((mLoanremain * mInterestitem) / 100, 2) * mDaysInMonth) / 365), 2), 2, MidpointRounding.AwayFromZero)
                ' The principal part is the installment minus this month's interest. A negative
                ' result means the interest is larger than the installment.
                mLoanpay = Math.Round(TxtMonthpayment.Value - mInterresmonth, 2, MidpointRounding.AwayFromZero)
                ' When the result is negative, the shortfall is added to the carried interest
                ' below. Otherwise the carried interest is taken out of the principal part first.
                ' If that leaves less than zero, the excess stays carried and nothing goes to
                ' principal.
                If mLoanpay < 0 Then
                    mPayminusInstru = Math.Abs(mLoanpay)
                Else
                    mTradepay = mLoanpay - mInterresremain
                    If mTradepay < 0 Then
                        mInterresremain = Math.Abs(mTradepay)
                        mTradepay = 0
                    Else
                        mInterresremain = 0
                    End If
                End If
                If mPayminusInstru > 0 Then
                    mInterresremain = mInterresremain + mPayminusInstru
                    mPayminusInstru = 0
                End If
                ' mTaxmoney is the principal left after this month's principal part, measured
                ' before mLoanremain is reduced. It is used only in the test for a negative value
                ' further down.
                mTaxmoney = 0
                mTaxmoney = mLoanremain - mTradepay
                ' The principal actually repaid is mTradepay, and the interest column receives the
                ' rest of the installment, so carried interest paid off this month shows as
                ' interest. If mTradepay reaches the remaining principal, only that remainder is
                ' booked and the balance becomes zero, while the interest figure keeps its
                ' computed value. When nothing goes to principal, the whole installment is booked
                ' as interest.
                If mLoanpay > 0 Then
                    If mLoanremain > mTradepay Then
                        mLoanremain = mLoanremain - mTradepay
                        mLoanpay = mTradepay
                        mInterresmonth = TxtMonthpayment.Value - mTradepay
                    Else
                        mLoanpay = mLoanremain
                        mLoanremain = 0
                    End If
                Else
                    mLoanpay = 0
                    mInterresmonth = TxtMonthpayment.Value
                End If
                ' ComboTaxtype 0 adds tax on top of the base (rate / 100). Type 1 treats the base
                ' as already including tax and extracts rate / (100 + rate). Type 2 means no tax.
                ' ComboTaxcalctype picks the base: 0 is interest, 1 is principal and 2 is both. At
                ' 7% on 1000, type 0 gives 70.00 and type 1 gives 65.42. Tradepay receives the
                ' base minus the tax.
                If ComboTaxtype.SelectedIndex = 0 Then
                    If ComboTaxcalctype.SelectedIndex = 0 Then
                        mTaxpay = Math.Round((mInterresmonth * TxtTaxrate.Value) / 100, 2, MidpointRounding.AwayFromZero)
                        mTradepayrem = mInterresmonth - mTaxpay
                    ElseIf ComboTaxcalctype.SelectedIndex = 1 Then
                        mTaxpay = Math.Round((mLoanpay * TxtTaxrate.Value) / 100, 2, MidpointRounding.AwayFromZero)
                        mTradepayrem = mLoanpay - mTaxpay
                    ElseIf ComboTaxcalctype.SelectedIndex = 2 Then
                        mTaxpay = Math.Round(((mLoanpay + mInterresmonth) * TxtTaxrate.Value) / 100, 2, MidpointRounding.AwayFromZero)
                        mTradepayrem = (mLoanpay + mInterresmonth) - mTaxpay
                    End If
                ElseIf ComboTaxtype.SelectedIndex = 1 Then
                    If ComboTaxcalctype.SelectedIndex = 0 Then
                        mTaxpay = Math.Round((mInterresmonth * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2, MidpointRounding.AwayFromZero)
                        mTradepayrem = mInterresmonth - mTaxpay
                    ElseIf ComboTaxcalctype.SelectedIndex = 1 Then
                        mTaxpay = Math.Round((mLoanpay * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2, MidpointRounding.AwayFromZero)
                        mTradepayrem = mLoanpay - mTaxpay
                    ElseIf ComboTaxcalctype.SelectedIndex = 2 Then
                        mTaxpay = Math.Round(((mLoanpay + mInterresmonth) * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2, MidpointRounding.AwayFromZero)
                        mTradepayrem = (mLoanpay + mInterresmonth) - mTaxpay
                    End If
                ElseIf ComboTaxtype.SelectedIndex = 2 Then
                    mTaxpay = 0
                    mTradepayrem = 0
                End If
                ' Only tax added on top raises the amount due, because inclusive tax is already
                ' inside the principal and interest.
                If ComboTaxtype.SelectedIndex = 0 Then
                    mPaymoney = mLoanpay + mInterresmonth + mTaxpay
                Else
                    mPaymoney = mLoanpay + mInterresmonth
                End If
                If mTaxmoney < 0 Then
                    mLoanremain = 0
                End If

                '-----------------------------------------------
                GridViewCard.AddNewRow()
                ' The values go into the grid's new row, which has focus after AddNewRow.
                ' Totalday, Finemoney, Taxremain and Allremain start at zero. The final pass later
                ' fills Taxremain and Allremain and overwrites Interresremain.
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), mItem)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), mPayday.Date)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dayinmonth"), mDaysInMonth)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loanpay"), mLoanpay)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interrespay"), mInterresmonth)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tradepay"), mTradepayrem)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Taxpay"), mTaxpay)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), mPaymoney)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Finemoney"), 0.0)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loanremain"), mLoanremain)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interresremain"), mInterresremain)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Taxremain"), 0.0)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Allremain"), 0.0)
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")
                GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interestitem"), mInterestitem)
                ' Opening another new row moves focus off the filled row so that it stays as a
                ' data row. The empty row just opened is then deleted.
                GridViewCard.AddNewRow()
                GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
                '-----------------------------------------------

                mTmpDate = DateAdd(DateInterval.Month, 1, mTmpDate)
            Next
            ' The last row is dated one month after the last looped installment, with the pay day
            ' clamped in the same way.
            mDaysInMonth = DateTime.DaysInMonth(mTmpDate.Date.Year, mTmpDate.Date.Month)
            If mTmpDate.Year < 2500 Then
                mYear = mTmpDate.Year + 543
            Else
                mYear = mTmpDate.Year
            End If
            mTmpDate = CDate(Math.Min(TxtPayday.Value, mDaysInMonth) & "/" & mTmpDate.Month & "/" & mYear)

            'Calculate last card
            mInterresmonth = Math.Round(Math.Round(((Math.Round((mLoanremain * mInterestitem) / 100, 2) * mDaysInMonth) / 365), 2), 2, MidpointRounding.AwayFromZero)
            ' The last installment takes all the remaining principal instead of the fixed
            ' installment, plus interest at the current rate on that balance, so its amount can
            ' differ from the others.
            mLoanpay = Math.Round(mLoanremain, 2, MidpointRounding.AwayFromZero)
            ' The tax rules are the same as in the loop, except that with tax added on top (type
            ' 0) Tradepay holds the full base rather than the base minus the tax.
            If ComboTaxtype.SelectedIndex = 0 Then
                If ComboTaxcalctype.SelectedIndex = 0 Then
                    mTaxpay = Math.Round((mInterresmonth * TxtTaxrate.Value) / 100, 2, MidpointRounding.AwayFromZero)
                    mTradepayrem = mInterresmonth
                ElseIf ComboTaxcalctype.SelectedIndex = 1 Then
                    mTaxpay = Math.Round((mLoanpay * TxtTaxrate.Value) / 100, 2, MidpointRounding.AwayFromZero)
                    mTradepayrem = mLoanpay
                ElseIf ComboTaxcalctype.SelectedIndex = 2 Then
                    mTaxpay = Math.Round(((mLoanpay + mInterresmonth) * TxtTaxrate.Value) / 100, 2, MidpointRounding.AwayFromZero)
                    mTradepayrem = (mLoanpay + mInterresmonth)
                End If
            ElseIf ComboTaxtype.SelectedIndex = 1 Then
                If ComboTaxcalctype.SelectedIndex = 0 Then
                    mTaxpay = Math.Round((mInterresmonth * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2, MidpointRounding.AwayFromZero)
                    mTradepayrem = mInterresmonth - mTaxpay
                ElseIf ComboTaxcalctype.SelectedIndex = 1 Then
                    mTaxpay = Math.Round((mLoanpay * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2, MidpointRounding.AwayFromZero)
                    mTradepayrem = mLoanpay - mTaxpay
                ElseIf ComboTaxcalctype.SelectedIndex = 2 Then
                    mTaxpay = Math.Round(((mLoanpay + mInterresmonth) * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2, MidpointRounding.AwayFromZero)
                    mTradepayrem = (mLoanpay + mInterresmonth) - mTaxpay
                End If
            ElseIf ComboTaxtype.SelectedIndex = 2 Then
                mTaxpay = 0
                mTradepayrem = 0
            End If
            ' The amount due uses mLoanremain, the unrounded balance, and the Loanpay column below
            ' is set from it as well.
            If ComboTaxtype.SelectedIndex = 0 Then
                mPaymoney = mLoanremain + mInterresmonth + mTaxpay
            Else
                mPaymoney = mLoanremain + mInterresmonth
            End If
            GridViewCard.AddNewRow()
            ' The item number of the last row equals TxtPayment. Every remainder column is zero,
            ' because the principal is fully repaid in this row.
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), mItem + 1)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), mTmpDate.Date)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dayinmonth"), mDaysInMonth)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loanpay"), mLoanremain)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interrespay"), mInterresmonth)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tradepay"), mTradepayrem)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Taxpay"), mTaxpay)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), mPaymoney)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Finemoney"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loanremain"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interresremain"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Taxremain"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Allremain"), 0.0)
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")
            GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interestitem"), mInterestitem)
            GridViewCard.AddNewRow()
            GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)

            ' Refreshing the summaries of the Interrespay, Taxpay and Paymoney columns makes the
            ' total fields include every row just added.
            GridViewCard.UpdateTotalSummary()
            TxtInteresting.Value = Interrespay.SummaryItem.SummaryValue
            TxtVat.Value = Taxpay.SummaryItem.SummaryValue
            TxtTotalall.Value = Paymoney.SummaryItem.SummaryValue

            'Last Calculate
            Dim mTmpInres As Decimal
            Dim mTmpTaxre As Decimal
            ' This pass starts from the totals and subtracts each row's interest and tax, so each
            ' row shows what is still owed after it. Example: total interest of 3000 with rows of
            ' 1000, 1000 and 1000 gives 2000, 1000 and 0. Allremain adds the row's principal
            ' balance, and adds the tax only when tax is added on top.
            mTmpInres = TxtInteresting.Value
            mTmpTaxre = TxtVat.Value
            For i = 0 To GridViewCard.RowCount - 1
                mTmpInres = mTmpInres - GridViewCard.GetRowCellValue(i, GridViewCard.Columns("Interrespay"))
                mTmpTaxre = mTmpTaxre - GridViewCard.GetRowCellValue(i, GridViewCard.Columns("Taxpay"))
                GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Interresremain"), mTmpInres)
                GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Taxremain"), mTmpTaxre)
                If ComboTaxtype.SelectedIndex = 0 Then
                    GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Allremain"), GridViewCard.GetRowCellValue(i, GridViewCard.Columns("Loanremain")) + mTmpInres + mTmpTaxre)
                Else
                    GridViewCard.SetRowCellValue(i, GridViewCard.Columns("Allremain"), GridViewCard.GetRowCellValue(i, GridViewCard.Columns("Loanremain")) + mTmpInres)
                End If
            Next
            ' Focus returns to the first installment and the connection is closed.
            GridViewCard.MoveFirst()
            myConn.Close()
        Catch ex As Exception
            ' On any exception, the message is shown after mErrorMsg and the connection is closed.
            ' Rows already added stay in the grid.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

End Class
