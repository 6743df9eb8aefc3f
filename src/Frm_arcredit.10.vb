' Fills customer fields from Arhistory by ID card, proposes the next contract number from Docno,
' and keeps price, loan and installment figures in step as fields lose focus. Each lookup builds a
' new connection and command for the provider in myDatabasetype, stores them in the shared myConn
' and myCmd, and reads through the shared mySqldr. Figures flow in a chain: quantity times amount
' gives price, price less down payment gives loan, and loan, interest rate and term feed
' ClacPaymonth. BtnAddCard appends installment rows to GridViewCard with zeroed amounts and status
' "N".
Imports System.Data.OleDb

Partial Public Class Frm_arcredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies IDCard, Artitle and Arname from the first Arhistory row matching SeekCode into the
    ''' text boxes; with no match the boxes keep their text. Any error is shown prefixed with
    ''' mErrorMsg, and the connection is closed.
    ''' </summary>
    Private Sub ShowIDCard(ByVal SeekCode As String)
        ' If myDatabasetype matches no case, myConn and myCmd keep whatever objects they held
        ' before.
        Select Case myDatabasetype
            Case DBTYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DBTYPE.MSSQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DBTYPE.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySet As DataSet
        Dim mySql As String = ""
        Dim myDbread As OleDbDataReader
        Dim myMssqldr As SqlClient.SqlDataReader
        Dim myMysqldr As MySql.Data.MySqlClient.MySqlDataReader
        Dim myException As Exception
        Dim intResponse As Integer
        Try
            With myConn
                ' ADO.NET rejects a change to ConnectionString on an open connection, so an open
                ' one is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mySql = "Select * From Arhistory Where IDCard=@IDCard "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                ' SeekCode is bound as a named parameter rather than joined into the SQL text.
                .Parameters.AddWithValue("@IDCard", SeekCode)
                mySqldr = .ExecuteReader
            End With
            ' Only the first row is used, even if several rows share the same IDCard.
            mySqldr.Read()

            If mySqldr.HasRows = True Then
                ' Item returns an Object; a DBNull value cannot convert to String and lands in the
                ' Catch.
                TxtIDCard.Text = mySqldr.Item("IDCard")
                TxtArtitle.Text = mySqldr.Item("Artitle")
                TxtArname.Text = mySqldr.Item("Arname")
            End If

            mySqldr.Close()
            myConn.Close()

        Catch myException

            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Sets mChkrundoc to "Y", fills the contract number, then moves focus to that box.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtContractno.Focus()
    End Sub

    Private Sub Rundoc()
        Select Case myDatabasetype
            Case DBTYPE.OLEDB
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case DBTYPE.MSSQL
                myConn = New SqlClient.SqlConnection
                myCmd = New SqlClient.SqlCommand
            Case DBTYPE.MYSQL
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select

        Dim mySet As DataSet
        Dim mySql As String = ""
        Dim myDbread As OleDbDataReader
        Dim myMssqldr As SqlClient.SqlDataReader
        Dim myMysqldr As MySql.Data.MySqlClient.MySqlDataReader
        Dim myException As Exception
        Dim intResponse As Integer
        Try
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' Docno is read as a counter table; only its first row is used.
            mySql = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySql
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' The number is the Arcreditdocref prefix followed by RunDigit of the stored
                ' counter plus one. The counter is not written back here, so clicking again yields
                ' the same number.
                TxtContractno.Text = mySqldr.Item("Arcreditdocref") & RunDigit(mySqldr.Item("Arcreditdocrun") + 1)
            End If
            mySqldr.Close()
            myConn.Close()
        Catch myException
            MessageBox.Show(mErrorMsg & myException.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

    Private Sub TxtQuan_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtQuan.Leave
        ' Price is quantity times amount, e.g. 2 × 15000 = 30000. The TxtAmount handler does the
        ' same, so the order of entry does not matter.
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub TxtAmount_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAmount.Leave
        TxtPrice.Value = TxtQuan.Value * TxtAmount.Value
    End Sub

    Private Sub BtnAddCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddCard.Click
        ' mChkLoop stays False while the new row's defaults are written and is set True again at
        ' the end.
        mChkLoop = False
        GridViewCard.AddNewRow()
        ' Item takes the grid's RowCount at this moment as the row number.
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Item"), GridViewCard.RowCount)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Dateline"), System.DateTime.Now)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Totalday"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("RefNo"), "")
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Refdoctax"), "")
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loanpay"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interrespay"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Tradepay"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Taxpay"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Paymoney"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Finemoney"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Loanremain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Interresremain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Taxremain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Allremain"), 0.0)
        GridViewCard.SetFocusedRowCellValue(GridViewCard.Columns("Status"), "N")

        ' Starting a further new row and deleting it leaves the filled row in place with no blank
        ' row left behind.
        GridViewCard.AddNewRow()
        GridViewCard.DeleteRow(GridViewCard.FocusedRowHandle)
        mChkLoop = True
    End Sub

    Private Sub TxtPrice_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPrice.Leave
        ' Loan is price less down payment, e.g. 30000 − 5000 = 25000, after which the installment
        ' is recomputed.
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value
        ClacPaymonth()
    End Sub


    Private Sub TxtDown_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDown.Leave
        TxtLoan.Value = TxtPrice.Value - TxtDown.Value
        ClacPaymonth()
    End Sub

    Private Sub TxtPayment_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPayment.Leave
        ClacPaymonth()
    End Sub

    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        ClacPaymonth()
    End Sub

    Private Sub ComboArtype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboArtype.Leave
        ClacPaymonth()
    End Sub

    Private Sub ComboTaxtype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
    End Sub

    Private Sub TxtTaxrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
    End Sub

    Private Sub TxtLoan_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLoan.Leave
        ClacPaymonth()
    End Sub

    Private Sub TxtInterestrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInterestrate.Leave
        ClacPaymonth()
    End Sub

    Private Sub ComboTaxcalctype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxcalctype.Leave
    End Sub

    Private Sub TxtFirstpayday_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFirstpayday.Leave
        ' Payday takes the day of the month of the first pay date, e.g. the 15th gives 15.
        TxtPayday.Value = TxtFirstpayday.DateTime.Day
    End Sub
    ''' <summary>
    ''' Computes the monthly installment with Pmt. The monthly rate is the annual percent /100 /12,
    ''' TxtPayment is the number of periods, and the loan is negated so the payment is positive. The
    ''' future value is zero and payments fall at the end of each period. Example: 12% over 12
    ''' periods on 12000 gives rate 0.01 and 1066.19. A zero rate gives loan/periods; zero periods
    ''' makes Pmt throw, and the empty Catch leaves both boxes unchanged.
    ''' </summary>
    Public Sub ClacPaymonth()
        Try
            TxtLowpayment.Value = Math.Round(Microsoft.VisualBasic.Financial.Pmt((TxtInterestrate.Value / 100) / 12, TxtPayment.Value, -TxtLoan.Value, 0, DueDate.EndOfPeriod), 2, MidpointRounding.AwayFromZero)
            ' The monthly payment starts out equal to the lowest payment just computed.
            TxtMonthpayment.Value = Math.Round(TxtLowpayment.Value, 2, MidpointRounding.AwayFromZero)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BtnAddCalitem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalitem.Click
        ' Sets mChkcalc to "Y" before CalcCard runs.
        mChkcalc = "Y"
        CalcCard()
    End Sub


End Class
