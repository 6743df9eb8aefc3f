' Computes what a borrower owes on one contract for a chosen range of installments and shows it on
' the form. The method picks a data provider from myDatabasetype and opens the shared myConn. When
' TxtFrmlink is empty it reads View_arcard; otherwise it reads View_arcredit. In both cases it
' first reads the contract's header from the highest-numbered item, then fills the grid with
' unpaid rows in the Beginpay–Endpay range. It then fills the totals from the Calc helper
' functions and the grid summaries, works out tax, and finishes with CalTotalmoney. It relies on
' form-level state shared with those helpers: myConn, myCmd, mySqldr, myAdapter, myDatabasetype
' and myDayadj.
Imports MySql.Data
Imports DevExpress.XtraGrid.Views.Grid
Partial Public Class Frm_arcardcalulate
    Inherits Form

    ''' <summary>
    ''' Rebuilds every total from the current contract number, installment range and pay date, so it
    ''' can be called again whenever one of them changes.
    ''' </summary>
    Sub ShowCalculate()
        ' Type 0 is OleDb, 1 is SQL Server and 2 is MySQL; any other value leaves myConn and myCmd
        ' as they were.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDb.OleDbConnection
                myCmd = New OleDb.OleDbCommand
            Case 1
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case 2
                myConn = New MySqlClient.MySqlConnection
                myCmd = New MySqlClient.MySqlCommand
        End Select

        Dim ds As DataSet
        ' CurbalJ ends up holding the contract's last item number, which later decides whether the
        ' close-out reduction is computed.
        Dim CurbalJ As Decimal = 0
        Dim CurBalC As Decimal = 0
        Try

            Dim strSQL As String
            Dim myDataread As OleDb.OleDbDataReader
            Dim myDataread1 As SqlClient.SqlDataReader
            Dim myDataread2 As MySqlClient.MySqlDataReader
            Dim itemc As Integer
            Dim daypay As Date
            Dim CurLoanpay As Decimal
            Dim curInteresrpay As Decimal
            Dim dataR As DataRow
            Dim datatb As DataTable
            Dim item As Integer
            Dim dateline As Date
            Dim totalday As Decimal
            Dim totaladjust As Decimal
            Dim Balamount As Decimal
            Dim Loanpaid As Decimal
            Dim taxpaid As Decimal
            Dim Loanwhere As Decimal
            Dim Interrestwhere As Decimal
            Dim Taxwhere As Decimal
            Dim mywhere As String
            Dim dataR1 As DataRow
            Dim datatb1 As DataTable
            ' Clamps the range so the Between clause is never inverted, e.g. begin 5 and end 3
            ' becomes 5 to 5.
            If TxtEndpay.Value < TxtBeginpay.Value Then
                TxtEndpay.Value = TxtBeginpay.Value
            End If
            ' With no contract number the method returns before any connection is opened or any
            ' field is touched.
            If Trim(TxtContractno.Text).Length = 0 Then Exit Sub

            ' OleDb uses positional "?" markers while the other providers use named parameters, so
            ' the same string serves as the SQL placeholder and the parameter name.
            Dim contractParam As String = If(myDatabasetype = 0, "?", "@Contractno")

            With myConn
                ' ADO.NET refuses to change ConnectionString on an open connection, so any open
                ' state is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If TxtFrmlink.Text = "" Then

                ' Descending order puts the highest item first, so the single Read below sees the
                ' contract's last installment.
                strSQL = "Select * From View_arcard  Where Contractno=" & contractParam & " " & _
                         "Order by Item Desc "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(contractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                ' An unknown contract shows mWarningMsg1 and leaves the earlier totals on the form
                ' unchanged.
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If

                CurbalJ = mySqldr("Item")

                CurLoanpay = 0
                curInteresrpay = 0

                TxtIDCard.Text = mySqldr("IDCard")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                ComboArtype.Text = mySqldr("Artype")

                ComboFinetype.Text = mySqldr("Finetype")
                TxtTaxcalctype.Text = mySqldr("Taxcalctype")
                TxtLoanpay.Value = mySqldr("Loan_pay")
                TxtInterrespay.Value = mySqldr("Interres_pay")
                ' These per-installment amounts are kept for the tax formula below, which
                ' multiplies them by the number of installments.
                CurLoanpay = mySqldr("Loan_pay")
                curInteresrpay = mySqldr("Interres_pay")
                CurBalC = mySqldr("Loan_pay") + mySqldr("Interres_pay")
                mySqldr.Close()

                ' The range bounds are written into the SQL as numbers. Only unpaid rows (Status
                ' 'N') are selected, ordered by due date so that row 0 is the earliest.
                strSQL = "Select * From View_arcard   " &
                         "Where ContractNo = " & contractParam & " " &
                         "And  Item Between " & TxtBeginpay.Value & " And " & TxtEndpay.Value & " " &
                         "And Status = 'N' " &
                         "Order By Dateline "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(contractParam, TxtContractno.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_card")
                datatb = ds.Tables("View_card")
                ' If no unpaid rows fall in the range, SetTemp runs and every total is zeroed. The
                ' method exits here, so CalTotalmoney is not called.
                If datatb.Rows.Count = 0 Then
                    SetTemp()
                    TxtBeginpay.Value = 0
                    TxtEndpay.Value = 0
                    TxtTotalall.Value = 0
                    TxtTotalpay.Value = 0
                    TxtTotaladjust.Value = 0
                    TxtTotalservice.Value = 0
                    TxtTotaldeposit.Value = 0
                    TxtTotalreduce.Value = 0
                    TxtReduceclose.Value = 0
                    TxtTotalamount.Value = 0
                    TxtTotaltrade.Value = 0
                    TxtTotaltax.Value = 0
                    LabelRealpay.Text = "0.00"

                    myConn.Close()
                    Exit Sub
                End If
                For itemc = 0 To datatb.Rows.Count - 1
                    dataR = datatb.Rows(itemc)
                    daypay = datatb.Rows(itemc)("Dateline")
                    ' Days late are counted from the due date to the pay date, less the grace of
                    ' myDayadj days. For example, with the due date 10 days before the pay date
                    ' and myDayadj 3, the result is 7; a pay date before the due date gives a
                    ' negative value.
                    totalday = DateDiff("d", daypay, TxtDaypay.DateTime) - myDayadj
                    ' The value is written into the DataTable before it is bound, so the grid's
                    ' Totalday column shows it.
                    dataR.BeginEdit()
                    dataR("Totalday") = totalday
                    dataR.EndEdit()
                    ' The first row snaps Beginpay to the earliest unpaid item actually found. The
                    ' last-row block then snaps Endpay and recomputes the totals with the snapped
                    ' range, overwriting these values; with one row both blocks run on the same
                    ' row.
                    If itemc = 0 Then

                        TxtBeginpay.Value = datatb.Rows(itemc)("Item")

                        TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, datatb.Rows(itemc)("Dateline"), "N")
                        TxtTotaladjust.Value = CalcFineByItem(myConn, TxtContractno.Text, TxtDaypay.DateTime, TxtBeginpay.Value, TxtEndpay.Value, "N")
                        TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                    End If
                    If itemc = datatb.Rows.Count - 1 Then

                        TxtEndpay.Value = datatb.Rows(itemc)("Item")
                        TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, datatb.Rows(itemc)("Dateline"), "N")
                        TxtTotaladjust.Value = CalcFineByItem(myConn, TxtContractno.Text, TxtDaypay.DateTime, TxtBeginpay.Value, TxtEndpay.Value, "N")
                        TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                    End If

                Next
                GridControlCard.DataSource = ds.Tables("View_card")

                ' The close-out reduction is computed only when the range reaches the contract's
                ' last item. For example, with CurbalJ 24, an end of 24 computes it and an end of
                ' 20 gives 0.
                If TxtEndpay.Value >= CurbalJ Then
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "")
                Else
                    TxtReduceclose.Value = 0
                End If

                myConn.Close()
                ' The summary must be refreshed before it is read, because the grid was just
                ' rebound. Its Paymoney total then replaces the CalcPaymoney value set in the
                ' loop.
                GridViewCard.UpdateTotalSummary()

                TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue

                ' Taxcalctype picks the base: 1 is interest, 2 is principal and 3 is both,
                ' multiplied by the installment count. For example, items 3 to 5 with interest 100
                ' give 300; any other code leaves TxtCalctax as it was.
                If TxtTaxcalctype.Text = "1" Then
                    TxtCalctax.Value = Math.Round(curInteresrpay * (TxtEndpay.Value - TxtBeginpay.Value + 1), 2)
                ElseIf TxtTaxcalctype.Text = "2" Then
                    TxtCalctax.Value = Math.Round(CurLoanpay * (TxtEndpay.Value - TxtBeginpay.Value + 1), 2)
                ElseIf TxtTaxcalctype.Text = "3" Then
                    TxtCalctax.Value = Math.Round((CurLoanpay + curInteresrpay) * (TxtEndpay.Value - TxtBeginpay.Value + 1), 2)
                End If

            Else

                ' The credit path sums the remaining amounts from the grid columns instead of
                ' multiplying per-installment amounts.
                Loanpaid = 0
                totaladjust = 0
                taxpaid = 0
                mywhere = ""

                strSQL = "Select * From View_arcredit Where Contractno=" & contractParam & " Order by Item Desc "

                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = strSQL
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue(contractParam, TxtContractno.Text)
                    mySqldr = .ExecuteReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If

                CurbalJ = mySqldr("Item")
                TxtIDCard.Text = mySqldr("IDCard")
                TxtArtitle.Text = mySqldr("Artitle")
                TxtArname.Text = mySqldr("Arname")
                ComboArtype.Text = mySqldr("Artype")

                ComboFinetype.Text = mySqldr("Finetype")
                ' Taxtype is stored from 1 upward while the combo index starts at 0, so type 1
                ' selects the first entry.
                ComboTaxtype.SelectedIndex = mySqldr("Taxtype") - 1
                TxtTaxrate.Text = mySqldr("Taxrate")
                TxtTaxcalctype.Text = mySqldr("Taxcalctype")

                mySqldr.Close()

                ' The remain columns are re-exposed under underscored aliases, so the credit rows
                ' carry Loan_remain, Interres_remain, Tax_remain and All_remain alongside the
                ' view's own columns.
                strSQL = "Select View_arcredit.*,Loanremain As Loan_remain,Interresremain As Interres_remain,Taxremain As Tax_remain,Allremain As All_remain "
                strSQL = strSQL & _
                         " From View_arcredit  " & _
                         "Where ContractNo = " & contractParam & " " & _
                         "And  Item Between " & TxtBeginpay.Value & " And " & TxtEndpay.Value & " " & _
                         "And Status = 'N' " & _
                         "Order By Dateline "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDb.OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDb.OleDbCommand(strSQL, myConn)
                    Case 1
                        myAdapter = New SqlClient.SqlDataAdapter
                        myAdapter.SelectCommand = New SqlClient.SqlCommand(strSQL, myConn)
                    Case 2
                        myAdapter = New MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlClient.MySqlCommand(strSQL, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue(contractParam, TxtContractno.Text)
                ds = New DataSet
                myAdapter.Fill(ds, "View_card")
                datatb1 = ds.Tables("View_card")
                ' An empty credit range zeroes the main totals and exits without calling SetTemp
                ' or CalTotalmoney.
                If datatb1.Rows.Count = 0 Then
                    TxtBeginpay.Value = 0
                    TxtEndpay.Value = 0
                    TxtTotalall.Value = 0
                    TxtTotalpay.Value = 0
                    TxtTotaladjust.Value = 0
                    TxtTotalservice.Value = 0
                    TxtTotaldeposit.Value = 0
                    TxtTotalreduce.Value = 0
                    TxtReduceclose.Value = 0
                    LabelRealpay.Text = "0.00"
                    myConn.Close()
                    Exit Sub
                End If

                For item = 0 To datatb1.Rows.Count - 1
                    dataR1 = datatb1.Rows(item)
                    dateline = datatb1.Rows(item)("Dateline")
                    totalday = DateDiff("d", dateline, TxtDaypay.DateTime) - myDayadj
                    dataR1.BeginEdit()
                    dataR1("Totalday") = totalday
                    dataR1.EndEdit()
                    If item = 0 Then
                        TxtBeginpay.Value = datatb1.Rows(item)("Item")
                        ' The credit helpers take only the contract and the pay date, not the item
                        ' range, so calling them on both the first and the last row gives the same
                        ' inputs.
                        TxtTotaladjust.Value = CalcFineCredit(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                        TxtTotalservice.Value = CalcServiceCredit(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDepositCredit(myConn, TxtContractno.Text)
                    End If
                    If item = datatb1.Rows.Count - 1 Then
                        TxtEndpay.Value = datatb1.Rows(item)("Item")
                        TxtTotaladjust.Value = CalcFineCredit(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                        TxtTotalservice.Value = CalcServiceCredit(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDepositCredit(myConn, TxtContractno.Text)
                    End If

                Next
                ' The tax is reset so a Taxcalctype outside 1 to 3 leaves 0 rather than a figure
                ' from the previous contract.
                TxtCalctax.Value = 0

                Loanwhere = 0
                Interrestwhere = 0
                Taxwhere = 0
                Balamount = 0

                GridControlCard.DataSource = ds.Tables("View_card")

                GridViewCard.UpdateTotalSummary()

                ' These are the grid's footer totals over the unpaid rows just bound, read after
                ' UpdateTotalSummary.
                Balamount = Paymoney.SummaryItem.SummaryValue
                Loanwhere = Loanpay.SummaryItem.SummaryValue
                Interrestwhere = Interrespay.SummaryItem.SummaryValue
                Taxwhere = Taxpay.SummaryItem.SummaryValue

                ' The amount due is principal plus interest summed over the range; tax is shown
                ' separately in TxtCalctax.
                TxtTotalpay.Value = Loanwhere + Interrestwhere
                If TxtTaxcalctype.Text = "1" Then
                    TxtCalctax.Value = Math.Round(Interrestwhere, 2)
                ElseIf TxtTaxcalctype.Text = "2" Then

                    TxtCalctax.Value = Math.Round(Loanwhere, 2)
                ElseIf TxtTaxcalctype.Text = "3" Then
                    TxtCalctax.Value = Math.Round(Loanwhere + Interrestwhere, 2)
                End If

                If TxtEndpay.Value >= CurbalJ Then
                    ' The form name is passed so CalcReduceclose can tell a credit contract from a
                    ' card contract, which passes an empty string.
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "Frm_arcredit")
                Else
                    TxtReduceclose.Value = 0
                End If

                myConn.Close()

            End If
            ' Only reached when one of the branches completes with rows, so the final totals
            ' always reflect the values just set.
            CalTotalmoney()
            myConn.Close()
        Catch ex As Exception
            ' On any failure the message is prefixed with mErrorMsg and the connection is closed.
            ' Fields already updated before the error keep their new values.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try

    End Sub

End Class
