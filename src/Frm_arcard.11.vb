' Builds an installment schedule for one contract and shows it in the card grid without saving it.
' CalcCard picks the provider classes from myDatabasetype and opens the shared connection. It
' validates the type selectors, payment count and loan amount, and asks before continuing when the
' contract already has detail rows. It then binds an Arcarddetail table to GridControlCard and
' appends one row per payment. Each row gets a due date stepped from the first pay day and
' remaining balances that shrink by a fixed amount per installment.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each type selector is read by the first character of its text, so the combo items must begin
    ''' with their numeric code. myConn, myCmd, myAdapter and mySqldr are form-level fields shared
    ''' with other code in the class, and this method replaces the connection, command and adapter
    ''' each time it runs.
    ''' </summary>
    Private Sub CalcCard()
        ' Code 0 uses OleDb, code 1 uses SqlClient and code 2 uses MySQL. For any other value the
        ' fields keep whatever they held before, so the later calls rely on the previous objects.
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
        ' These typed readers are declared but not used below. The query result goes into the
        ' shared mySqldr field.
        Dim myDs As DataSet
        Dim strSql As String = ""
        Dim mySqlDrOle As OleDb.OleDbDataReader
        Dim mySqlDrSql As SqlClient.SqlDataReader
        Dim mySqlDrMysql As MySql.Data.MySqlClient.MySqlDataReader
        Try
            ' An already open connection is closed before its connection string is reassigned,
            ' because ADO.NET does not allow the string to change while the connection is open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Code "4" is refused for interest type and for payment type before any other check.
            ' An empty selector gives an empty first character, so it passes this test and is
            ' caught by the length checks further down.
            If Mid(ComboInteresttype.Text, 1, 1) = "4" Then
                ' Every Exit Sub inside the Try still runs the Finally block, so the connection
                ' opened above is closed on each early return.
                MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Mid(ComboPaymenttype.Text, 1, 1) = "4" Then
                MessageBox.Show(mWarningMsg2, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' A zero payment count or a zero loan stops the calculation. A zero count would make
            ' every loop below run no times and leave an empty grid.
            If TxtPayment.Value = 0 Then
                MessageBox.Show(mWarningMsg3, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Trim(ComboInteresttype.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg4, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If Trim(ComboPaymenttype.Text).Length = 0 Then
                MessageBox.Show(mWarningMsg5, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If TxtLoan.Value = 0 Then
                MessageBox.Show(mWarningMsg6, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' OleDb binds parameters by position with "?", while SqlClient and MySQL bind by name.
            ' The single AddWithValue call below serves all three because OleDb ignores the name
            ' and uses the order.
            strSql = "Select * From  Arcarddetail  Where Contractno =" & If(myDatabasetype = 0, "?", "@Contractno") & " "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = strSql
                .Parameters.AddWithValue("@Contractno", TxtContractno.Text)
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            ' Read is called before HasRows is checked. The question is asked only when at least
            ' one detail row already exists for this contract number. Answering Yes continues to
            ' the schedule calculation.
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                If MessageBox.Show(mWarningMsg7, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    mySqldr.Close()
                    Exit Sub
                End If
            End If
            mySqldr.Close()

            ' The filter compares against the literal value 'Blank' instead of the contract
            ' number. The filled table therefore carries the Arcarddetail columns the grid needs,
            ' plus only the rows stored under that value. Generated rows are appended after those
            ' rows.
            strSql = "Select * From Arcarddetail Where Contractno='Blank' "
            ' The adapter is created per provider in the same way as the connection, and it reuses
            ' the open myConn for its select command.
            Select Case myDatabasetype
                Case 0
                    myAdapter = New OleDb.OleDbDataAdapter
                    myAdapter.SelectCommand = New OleDb.OleDbCommand(strSql, myConn)
                Case 1
                    myAdapter = New SqlClient.SqlDataAdapter
                    myAdapter.SelectCommand = New SqlClient.SqlCommand(strSql, myConn)
                Case 2
                    myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                    myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(strSql, myConn)
            End Select
            myDs = New DataSet
            ' The table is named "Arcarddetail" in the DataSet so it can be looked up by that name
            ' on the next line.
            myAdapter.Fill(myDs, "Arcarddetail")

            GridControlCard.DataSource = myDs.Tables("Arcarddetail")
            ' The pay-day field mirrors the day of month of the first pay date. For example, a
            ' first pay date on the 15th sets it to 15.
            TxtPayday.Value = TxtFirstpayday.DateTime.Day

            Dim idate As DateTime
            Dim LoanRemain, InterestRemain, TaxRemain, PayRemain As Decimal
            Dim i, nPaycount As Integer

            ' Each If block below handles one allowed pairing of interest code and payment code.
            ' The blocks differ only in the date interval: daily for 1/1, monthly for 1/2, 2/2 and
            ' 3/2, and yearly for 2/3 and 3/3. Any other pairing, such as 1/3, passes validation
            ' but adds no rows.
            If Mid(ComboInteresttype.Text, 1, 1) = "1" And Mid(ComboPaymenttype.Text, 1, 1) = "1" Then
                nPaycount = Convert.ToInt32(TxtPayment.Value)

                For i = 1 To nPaycount
                    ' The date is always offset from the first pay day rather than from the
                    ' previous row. With a first pay day of 10 March and daily steps, row 3 falls
                    ' on 12 March.
                    idate = DateAdd(DateInterval.Day, i - 1, TxtFirstpayday.DateTime)

                    ' AddNewRow focuses the new row, so every SetFocusedRowCellValue call that
                    ' follows writes into that row. The item number is taken from the row count
                    ' read right after the row is added.
                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), idate)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    ' Each remaining balance is the total minus the per-installment amount times
                    ' the installment number. With a loan of 12000 and 1000 per installment, row 3
                    ' shows 12000 - 3000 = 9000. Interest, tax and the overall total follow the
                    ' same pattern with their own pair of fields.
                    LoanRemain = TxtLoan.Value - (TxtLoan_pay.Value * i)
                    InterestRemain = TxtInteresting.Value - (TxtInterres_pay.Value * i)
                    TaxRemain = TxtVat.Value - (TxtVat_pay.Value * i)
                    PayRemain = TxtTotalall.Value - (TxtPayround.Value * i)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), LoanRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), InterestRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), TaxRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), PayRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    ' On the last installment all four remaining balances are overwritten with
                    ' zero. Any rounding left over from multiplying the per-installment amounts
                    ' therefore does not show as a small residue. For example, a total of 1000
                    ' over 3 installments of 333.33 would otherwise end at 0.01.
                    If nPaycount = i Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            If Mid(ComboInteresttype.Text, 1, 1) = "1" And Mid(ComboPaymenttype.Text, 1, 1) = "2" Then
                nPaycount = Convert.ToInt32(TxtPayment.Value)

                For i = 1 To nPaycount
                    ' The monthly offset is counted from the first pay day each time, so a
                    ' late-month start does not drift. Starting on 31 January, DateAdd gives the
                    ' last day of February for row 2 and 31 March for row 3.
                    idate = DateAdd(DateInterval.Month, i - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), idate)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    LoanRemain = TxtLoan.Value - (TxtLoan_pay.Value * i)
                    InterestRemain = TxtInteresting.Value - (TxtInterres_pay.Value * i)
                    TaxRemain = TxtVat.Value - (TxtVat_pay.Value * i)
                    PayRemain = TxtTotalall.Value - (TxtPayround.Value * i)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), LoanRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), InterestRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), TaxRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), PayRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If nPaycount = i Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            ' This block is the same as the previous monthly block, here for interest code 2.
            ' Rows, balances and the final zeroing are built identically.
            If Mid(ComboInteresttype.Text, 1, 1) = "2" And Mid(ComboPaymenttype.Text, 1, 1) = "2" Then
                nPaycount = Convert.ToInt32(TxtPayment.Value)

                For i = 1 To nPaycount
                    idate = DateAdd(DateInterval.Month, i - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), idate)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    LoanRemain = TxtLoan.Value - (TxtLoan_pay.Value * i)
                    InterestRemain = TxtInteresting.Value - (TxtInterres_pay.Value * i)
                    TaxRemain = TxtVat.Value - (TxtVat_pay.Value * i)
                    PayRemain = TxtTotalall.Value - (TxtPayround.Value * i)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), LoanRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), InterestRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), TaxRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), PayRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If nPaycount = i Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            If Mid(ComboInteresttype.Text, 1, 1) = "2" And Mid(ComboPaymenttype.Text, 1, 1) = "3" Then
                nPaycount = Convert.ToInt32(TxtPayment.Value)

                For i = 1 To nPaycount
                    ' Yearly steps add whole years to the first pay day. Starting on 29 February,
                    ' DateAdd moves the next row to 28 February because that year has no 29th.
                    idate = DateAdd(DateInterval.Year, i - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), idate)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    LoanRemain = TxtLoan.Value - (TxtLoan_pay.Value * i)
                    InterestRemain = TxtInteresting.Value - (TxtInterres_pay.Value * i)
                    TaxRemain = TxtVat.Value - (TxtVat_pay.Value * i)
                    PayRemain = TxtTotalall.Value - (TxtPayround.Value * i)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), LoanRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), InterestRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), TaxRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), PayRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If nPaycount = i Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            ' This block uses the monthly schedule for interest code 3. It has the same row layout
            ' and balance arithmetic as the other blocks.
            If Mid(ComboInteresttype.Text, 1, 1) = "3" And Mid(ComboPaymenttype.Text, 1, 1) = "2" Then
                nPaycount = Convert.ToInt32(TxtPayment.Value)

                For i = 1 To nPaycount
                    idate = DateAdd(DateInterval.Month, i - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), idate)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    LoanRemain = TxtLoan.Value - (TxtLoan_pay.Value * i)
                    InterestRemain = TxtInteresting.Value - (TxtInterres_pay.Value * i)
                    TaxRemain = TxtVat.Value - (TxtVat_pay.Value * i)
                    PayRemain = TxtTotalall.Value - (TxtPayround.Value * i)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), LoanRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), InterestRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), TaxRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), PayRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If nPaycount = i Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next
            End If

            ' This block uses the yearly schedule for interest code 3. Its dates match the 2/3
            ' block.
            If Mid(ComboInteresttype.Text, 1, 1) = "3" And Mid(ComboPaymenttype.Text, 1, 1) = "3" Then
                nPaycount = Convert.ToInt32(TxtPayment.Value)

                For i = 1 To nPaycount
                    idate = DateAdd(DateInterval.Year, i - 1, TxtFirstpayday.DateTime)

                    GridViewCard.AddNewRow()
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), idate)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), TxtPayround.Value)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")

                    LoanRemain = TxtLoan.Value - (TxtLoan_pay.Value * i)
                    InterestRemain = TxtInteresting.Value - (TxtInterres_pay.Value * i)
                    TaxRemain = TxtVat.Value - (TxtVat_pay.Value * i)
                    PayRemain = TxtTotalall.Value - (TxtPayround.Value * i)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), LoanRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), InterestRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), TaxRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), PayRemain)
                    GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

                    If nPaycount = i Then
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loan_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interres_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tax_remain"), 0.0)
                        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("All_remain"), 0.0)
                    End If
                Next

            End If

            ' Focus returns to the first installment once all rows have been appended, because
            ' each AddNewRow left the last generated row focused.
            GridViewCard.MoveFirst()
            myConn.Close()

        Catch ex As Exception
            ' Any failure in the steps above is shown as the form's error prefix followed by the
            ' exception text, and the schedule built so far stays in the grid.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        Finally
            ' Close is repeated here so the connection ends up closed on normal completion, on
            ' error and on every early exit. Calling Close on a connection that is already closed
            ' has no effect in ADO.NET.
            myConn.Close()
        End Try
    End Sub
End Class
