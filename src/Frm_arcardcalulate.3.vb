' Works out what a contract owes as of the chosen pay date and fills the form with it. ShowPaynow
' picks the connection and command type from myDatabasetype and loads the contract header. It then
' loads the unpaid instalments due on or before TxtDaypay into GridControlCard and derives the
' instalment range, fines, service, deposit and tax base. An empty TxtFrmlink takes the card path
' (Arcardhead and View_arcard); any other value takes the credit path (View_arcredit). Each query
' binds the contract number through SetContractParam. Both paths finish with CalTotalmoney, or
' with SetTemp when nothing is due yet.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Partial Public Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads the contract and its due instalments, then fills the header fields, grid and totals.
    ''' myConn and myCmd are shared form fields and are rebuilt here on every call. The connection
    ''' stays open for the helper calculations below and is closed on every exit path, including the
    ''' error handler.
    ''' </summary>
    Public Sub ShowPaynow()

        ' Value 0 uses OleDb, 1 uses SQL Server and 2 uses MySQL. Any other value leaves myConn
        ' and myCmd as they were.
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
        Dim myds As DataSet
        Dim myReduce As Decimal
        myReduce = 0
        Try



            Dim mysql As String
            Dim mySqldrACC As OleDbDataReader
            Dim mySqldrSQL As SqlDataReader
            Dim mySqldrMY As MySqlDataReader
            Dim myBegin As Integer


            Dim myrow As DataRow

            ' With no contract number there is nothing to look up, so the form is left untouched.
            If Trim(TxtContractno.Text).Length = 0 Then
                Exit Sub
            End If
            With myConn
                ' Closing first lets the method run again on the reused connection without failing
                ' because it is already open.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            ' An empty link field selects the card path; any other value selects the credit path.
            If TxtFrmlink.Text = "" Then
                mysql = "Select * From Arcardhead Where Contractno=@Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mysql
                    .Connection = myConn
                    Call SetContractParam(myCmd)
                    mySqldr = .ExecuteReader()
                    ' Clearing the parameters lets the same shared command take the next query.
                    ' SetContractParam also clears them before adding its own.
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                ' HasRows is true whenever the query found any row, so a missing contract shows
                ' the warning and stops here.
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If

                Dim myYes As Decimal
                Dim myNo As Decimal
                Dim myTotalday As Decimal
                myYes = 0
                myNo = 0

                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                ComboArtype.Text = mySqldr.Item("Artype")
                ComboFinetype.Text = mySqldr.Item("Finetype")
                ' The stored tax type counts from 1 and the combo index from 0, so tax type 1
                ' selects the first entry.
                ComboTaxtype.SelectedIndex() = mySqldr.Item("Taxtype") - 1
                TxtTaxrate.Text = mySqldr.Item("Taxrate")
                TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")

                ' Loan_pay and Interres_pay are the amounts due per instalment. They are kept in
                ' myYes and myNo for the totals and tax base after the loop.
                TxtLoanpay.Value = mySqldr.Item("Loan_pay")
                TxtInterrespay.Value = mySqldr.Item("Interres_pay")
                myYes = mySqldr.Item("Loan_pay")
                myNo = mySqldr.Item("Interres_pay")
                myReduce = mySqldr.Item("Loan_pay") + mySqldr.Item("Interres_pay")

                mySqldr.Close()
                '// 12/11/2010 ยอดที่ต้องชำระ ต่อเดือนไม่หักเงินต้น 

                mysql = "Select * From View_arcard "
                ' Only unpaid rows (Status 'N') due on or before the pay date are loaded, oldest
                ' first. That order makes the first row the earliest outstanding instalment and
                ' the last row the latest. The date goes into the SQL text through SeekDate; the
                ' contract number is a parameter.
                mysql += "  Where ContractNo = @Contractno And  Dateline <=  " + SeekDate(TxtDaypay.DateTime) + " And Status = 'N' Order By Dateline "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mysql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mysql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                ' The adapter's new select command needs its own contract parameter, because the
                ' one on myCmd was cleared.
                Call SetContractParam(myAdapter.SelectCommand)
                myds = New DataSet
                myAdapter.Fill(myds, "View_card")

                Dim mytbl As DataTable
                mytbl = myds.Tables("View_card")
                ' Nothing is due yet. The totals are zeroed, and the range start and end both
                ' point at the next unpaid instalment if there is one. Then SetTemp runs instead
                ' of CalTotalmoney.
                If mytbl.Rows.Count = 0 Then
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
                    mysql = "Select * From Arcarddetail "
                    mysql += " Where Contractno=@Contractno And Status='N' Order by Item"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        Call SetContractParam(myCmd)
                        mySqldr = .ExecuteReader()
                        .Parameters.Clear()
                    End With
                    ' Only the first row of the ordered reader is used, so begin and end both
                    ' become the lowest unpaid item number.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtBeginpay.Value = mySqldr.Item("Item")
                        TxtEndpay.Value = mySqldr.Item("Item")
                    End If
                    mySqldr.Close()
                    myConn.Close()
                    Call SetTemp()
                    Exit Sub
                End If
                Dim I As Integer
                Dim mydateline As Date

                For I = 0 To mytbl.Rows.Count - 1
                    myrow = mytbl.Rows(I)
                    mydateline = mytbl.Rows(I)("Dateline")

                    ' The days overdue are counted from the instalment date to the pay date, less
                    ' myDayadj. For example, a due date of 1 March, a pay date of 11 March and
                    ' myDayadj of 3 give 10 - 3 = 7. The value is written into the table's
                    ' Totalday column before the table is bound, so the grid shows it.
                    myTotalday = DateDiff("d", mydateline, TxtDaypay.DateTime) - myDayadj
                    myrow.BeginEdit()
                    myrow("Totalday") = myTotalday
                    myrow.EndEdit()

                    ' The first row sets the start of the range. The fine, service and deposit
                    ' helpers take the same arguments on every call, so their values do not depend
                    ' on which row calls them.
                    If I = 0 Then
                        TxtBeginpay.Value = mytbl.Rows(I)("Item")
                        TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, CDate(mytbl.Rows(I)("Dateline")), "N")
                        TxtTotaladjust.Value = CalcFine(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                        TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                    End If

                    ' The last row sets the end of the range. When only one row is due, both
                    ' blocks run on it and begin equals end.
                    If I = mytbl.Rows.Count - 1 Then
                        TxtEndpay.Value = mytbl.Rows(I)("Item")
                        TxtTotalpay.Value = CalcPaymoney(myConn, TxtContractno.Text, CDate(mytbl.Rows(I)("Dateline")), "N")
                        TxtTotaladjust.Value = CalcFine(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                        TxtTotalservice.Value = CalcService(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDeposit(myConn, TxtContractno.Text)
                    End If
                Next
                GridControlCard.DataSource = myds.Tables("View_card")

                ' The amount due is the per-instalment loan plus interest, times the number of
                ' instalments in the range. This value replaces the CalcPaymoney result set in the
                ' loop. For example, 1000 loan and 200 interest over items 3 to 5 gives 1200 × 3 =
                ' 3600.
                TxtTotalpay.Value = (myYes + myNo) * (TxtEndpay.Value - TxtBeginpay.Value + 1)
                ' Taxcalctype picks the tax base: 1 taxes interest only, 2 loan only, 3 both, each
                ' times the instalment count. Any other value leaves TxtCalctax as it was.
                If TxtTaxcalctype.Text = "1" Then
                    TxtCalctax.Value = myNo * (TxtEndpay.Value - TxtBeginpay.Value + 1)
                ElseIf TxtTaxcalctype.Text = "2" Then
                    TxtCalctax.Value = myYes * (TxtEndpay.Value - TxtBeginpay.Value + 1)
                ElseIf TxtTaxcalctype.Text = "3" Then
                    TxtCalctax.Value = (myYes + myNo) * (TxtEndpay.Value - TxtBeginpay.Value + 1)
                End If
            Else
                '// Loan
                Dim myYes As Decimal
                Dim myNo As Decimal
                Dim myTax As Decimal
                Dim mycredittype As String

                myYes = 0
                myNo = 0
                myTax = 0
                mycredittype = ""

                '// เรียกข้อมูลลูกค้า
                mysql = "Select * From View_arcredit Where Contractno=@Contractno "
                ' The credit path reads the contract header from View_arcredit rather than
                ' Arcardhead. A missing contract shows the same warning.
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mysql
                    .Connection = myConn
                    Call SetContractParam(myCmd)
                    mySqldr = .ExecuteReader()
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = False Then
                    MessageBox.Show(mWarningMsg1, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    mySqldr.Close()
                    myConn.Close()
                    Exit Sub
                End If
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
                ComboArtype.Text = mySqldr.Item("Artype")
                ComboFinetype.Text = mySqldr.Item("Finetype")
                ComboTaxtype.SelectedIndex = mySqldr.Item("Taxtype") - 1
                TxtTaxrate.Text = mySqldr.Item("Taxrate")
                TxtTaxcalctype.Text = mySqldr.Item("Taxcalctype")
                mySqldr.Close()
                ' The remaining-balance columns are given aliases in this query. The same Status,
                ' date and order rules as the card path set the range from the first and last
                ' rows.
                mysql = "Select View_arcredit.*,Loanremain As Loan_remain,Interresremain As Interres_remain,Taxremain As Tax_remain,Allremain As All_remain "
                mysql += " From View_arcredit  Where ContractNo = @Contractno And  Dateline <=  " + SeekDate(TxtDaypay.DateTime) + " And Status = 'N' Order By Dateline "

                Select Case myDatabasetype
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(mysql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(mysql, myConn)
                    Case 2
                        myAdapter = New MySqlDataAdapter
                        myAdapter.SelectCommand = New MySqlCommand(mysql, myConn)
                End Select
                Call SetContractParam(myAdapter.SelectCommand)
                myds = New DataSet
                myAdapter.Fill(myds, "View_card")

                Dim mytbl As DataTable
                mytbl = myds.Tables("View_card")
                If mytbl.Rows.Count = 0 Then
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
                    ' The credit path looks up its next unpaid item in Arcreditdetail, the same
                    ' way the card path uses Arcarddetail.
                    mysql = "Select * From Arcreditdetail "
                    mysql += " Where Contractno=@Contractno And Status='N' Order by Item"
                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mysql
                        .Connection = myConn
                        Call SetContractParam(myCmd)
                        mySqldr = .ExecuteReader()
                        .Parameters.Clear()
                    End With
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtBeginpay.Value = mySqldr.Item("Item")
                        TxtEndpay.Value = mySqldr.Item("Item")
                    End If
                    mySqldr.Close()
                    myConn.Close()
                    Call SetTemp()
                    Exit Sub
                End If
                Dim I As Integer
                Dim mydateline As Date
                Dim myTotalday As Decimal

                For I = 0 To mytbl.Rows.Count - 1
                    myrow = mytbl.Rows(I)
                    mydateline = mytbl.Rows(I)("Dateline")

                    myTotalday = DateDiff("d", mydateline, TxtDaypay.DateTime) - myDayadj
                    myrow.BeginEdit()
                    myrow("Totalday") = myTotalday
                    myrow.EndEdit()

                    If I = 0 Then
                        TxtBeginpay.Value = mytbl.Rows(I)("Item")
                        ' The credit path uses the Credit versions of the fine, service and
                        ' deposit helpers, and does not set TxtTotalpay in the loop.
                        TxtTotaladjust.Value = CalcFineCredit(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                        TxtTotalservice.Value = CalcServiceCredit(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDepositCredit(myConn, TxtContractno.Text)
                    End If

                    If I = mytbl.Rows.Count - 1 Then
                        TxtEndpay.Value = mytbl.Rows(I)("Item")
                        TxtTotaladjust.Value = CalcFineCredit(myConn, TxtContractno.Text, TxtDaypay.DateTime)
                        TxtTotalservice.Value = CalcServiceCredit(myConn, TxtContractno.Text)
                        TxtTotaldeposit.Value = CalcDepositCredit(myConn, TxtContractno.Text)
                    End If
                Next
                ' The tax base is reset first so that a Taxcalctype outside 1 to 3 leaves it at
                ' zero.
                TxtCalctax.Value = 0

                Dim mysumLoanpay As Decimal
                Dim mysumInterrespay As Decimal
                Dim mysumTaxpay As Decimal
                Dim mysumPaymoney As Decimal
                mysumLoanpay = 0
                mysumInterrespay = 0
                mysumTaxpay = 0
                mysumPaymoney = 0
                GridControlCard.DataSource = myds.Tables("View_card")

                ' The grid's totals are recalculated after the new rows are bound. Without this,
                ' the summary values read below could still belong to the previous contract.
                ' Paymoney, Loanpay, Interrespay and Taxpay are the grid columns whose totals are
                ' read.
                GridViewCard.UpdateTotalSummary()
                mysumPaymoney = Paymoney.SummaryItem.SummaryValue

                mysumLoanpay = Loanpay.SummaryItem.SummaryValue
                mysumInterrespay = Interrespay.SummaryItem.SummaryValue
                mysumTaxpay = Taxpay.SummaryItem.SummaryValue

                ' Here the amount due is the sum of each row's loan and interest amounts from the
                ' grid totals, not a fixed amount times a count.
                TxtTotalpay.Value = mysumLoanpay + mysumInterrespay

                ' The tax base follows the same Taxcalctype rule as the card path but uses the
                ' summed grid amounts.
                If TxtTaxcalctype.Text = "1" Then
                    TxtCalctax.Value = mysumInterrespay
                ElseIf TxtTaxcalctype.Text = "2" Then
                    TxtCalctax.Value = mysumLoanpay
                ElseIf TxtTaxcalctype.Text = "3" Then
                    TxtCalctax.Value = mysumLoanpay + mysumInterrespay
                End If

            End If
            ' CalTotalmoney is called only on the path where instalments are due; the empty-result
            ' paths called SetTemp and returned earlier.
            Call CalTotalmoney()

            myConn.Close()
        Catch ex As Exception
            ' Any failure along either path lands here. It shows the error text after mErrorMsg
            ' and closes the shared connection.
            MessageBox.Show(mErrorMsg + ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Gives a command the single contract-number parameter every query here needs. The argument is
    ''' typed as Object and used through late binding, so one routine serves the OleDb, SQL Server
    ''' and MySQL command types. CreateParameter makes a parameter of the matching provider type.
    ''' </summary>
    Private Sub SetContractParam(ByVal myCommand As Object)
        Dim myParam As Object
        ' Clearing first prevents a second "@Contractno" from building up when the same command is
        ' reused.
        myCommand.Parameters.Clear()
        myParam = myCommand.CreateParameter()
        myParam.ParameterName = "@Contractno"
        myParam.Value = TxtContractno.Text
        myCommand.Parameters.Add(myParam)
    End Sub


End Class
