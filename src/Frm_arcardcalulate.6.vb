' Recalculates the payment totals on this contract payment form and prepares closing and billing
' data. CalTotalmoney refreshes the grid summary, adds pay, adjustment and service, subtracts the
' reductions, works out tax by tax type and then derives the amount still to pay after deposit.
' Every amount field's Leave handler calls it again. CheckBoxClose_Click uses the shared myConn
' and myCmd to read the last item and the reduce-close amount for the contract. Openbill hands the
' contract to the main form through shared parameter fields and closes this form.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both the tax branches and the final payable amount read the grid's Paymoney summary, so the
    ''' grid summary is refreshed first.
    ''' </summary>
    Private Sub CalTotalmoney()
        GridViewCard.UpdateTotalSummary()
        TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
        ' For example, pay 1000 + adjust 50 + service 20 - reduce 30 - reduce close 40 gives an
        ' amount of 1000.
        TxtTotalamount.Value = TxtTotalpay.Value + TxtTotaladjust.Value + TxtTotalservice.Value - _
                                TxtTotalreduce.Value - TxtReduceclose.Value

        Dim vTotalService As Decimal
        vTotalService = 0
        ' The first character of the tax type combo picks the branch below. Any other first
        ' character leaves the tax and trade fields unchanged.
        Dim wTaxtype = Mid(ComboTaxtype.Text, 1, 1)
        ' The tax base starts from TxtCalctax, not the paid total. Rounding applies only to the
        ' added part, before the reductions are subtracted.
        vTotalService = Math.Round(TxtCalctax.Value + TxtTotaladjust.Value + TxtTotalservice.Value, 2) - _
                                       TxtTotalreduce.Value - TxtReduceclose.Value

        GridViewCard.UpdateTotalSummary()

        Dim vCalcLoanInterres As Decimal = 0
        ' With no linked form, the loan or interest figure comes from the text boxes. Otherwise it
        ' comes from the grid column summaries. Calc type 1 uses loan, 2 uses interest, 3 uses
        ' zero, and any other value also leaves zero.
        If TxtFrmlink.Text = "" Then
            If TxtTaxcalctype.Text = "1" Then
                vCalcLoanInterres = TxtLoanpay.Value
            ElseIf TxtTaxcalctype.Text = "2" Then
                vCalcLoanInterres = TxtInterrespay.Value
            ElseIf TxtTaxcalctype.Text = "3" Then
                vCalcLoanInterres = 0
            End If
        Else
            If TxtTaxcalctype.Text = "1" Then
                vCalcLoanInterres = Loanpay.SummaryItem.SummaryValue
            ElseIf TxtTaxcalctype.Text = "2" Then
                vCalcLoanInterres = Interrespay.SummaryItem.SummaryValue
            ElseIf TxtTaxcalctype.Text = "3" Then
                vCalcLoanInterres = 0
            End If
        End If

        vCalcLoanInterres = vCalcLoanInterres

        ' Type 1 adds tax on top of the base: a base of 1000 at 7 percent gives tax 70 and trade
        ' 1000.
        If wTaxtype = "1" Then
            TxtTotaltax.Value = Math.Round((vTotalService * TxtTaxrate.Value) / 100, 2)
            TxtTotaltrade.Value = Math.Round(vTotalService, 2)
            TxtTotalall.Value = Math.Round(TxtTotaltrade.Value + TxtTotaltax.Value + vCalcLoanInterres, 2)
        End If
        If wTaxtype = "2" Then
            ' Type 2 takes the tax out of a tax-inclusive base: 1070 * 7 / 107 gives tax 70, so
            ' trade is 1000.
            TxtTotaltax.Value = Math.Round((vTotalService * TxtTaxrate.Value) / (100 + TxtTaxrate.Value), 2)
            TxtTotaltrade.Value = Math.Round(vTotalService - TxtTotaltax.Value, 2)
            TxtTotalall.Value = Math.Round(TxtTotaltrade.Value + TxtTotaltax.Value + vCalcLoanInterres, 2)
        End If
        If wTaxtype = "3" Then
            TxtTotaltrade.Value = 0
            TxtTotaltax.Value = 0
            TxtTotalall.Value = vTotalService + vCalcLoanInterres
        End If

        TxtTotalall.Value = TxtTotalamount.Value

        ' A deposit larger than the total gives a payable amount of 0 instead of a negative one.
        If TxtTotaldeposit.Value > TxtTotalall.Value Then
            TxtRealpay.Value = 0
        Else
            If Mid(ComboArtype.Text, 1, 1) = "N" Then
                ' For arrear types starting with "N", the payable amount is rounded to a whole
                ' number. The default Math.Round uses banker's rounding, so 1300.5 becomes 1300.
                TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtTotaldeposit.Value)
            Else
                TxtRealpay.Value = TxtTotalall.Value - TxtTotaldeposit.Value
            End If
        End If

        LabelRealpay.Text = Format(TxtRealpay.Value, "##,##0.00")
    End Sub

    ''' <summary>
    ''' Leaving any amount field recalculates everything. This includes TxtTotalall, so a value
    ''' typed there is replaced by the computed total.
    ''' </summary>
    Private Sub TxtTotaladjust_Leave(sender As Object, e As System.EventArgs) Handles TxtTotaladjust.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalpay_Leave(sender As Object, e As System.EventArgs) Handles TxtTotalpay.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalservice_Leave(sender As Object, e As System.EventArgs) Handles TxtTotalservice.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotaldeposit_Leave(sender As Object, e As System.EventArgs) Handles TxtTotaldeposit.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalreduce_Leave(sender As Object, e As System.EventArgs) Handles TxtTotalreduce.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtReduceclose_Leave(sender As Object, e As System.EventArgs) Handles TxtReduceclose.Leave
        CalTotalmoney()
    End Sub

    Private Sub TxtTotalall_Leave(sender As Object, e As System.EventArgs) Handles TxtTotalall.Leave
        CalTotalmoney()
    End Sub

    Private Sub CheckBoxClose_Click(sender As Object, e As System.EventArgs) Handles CheckBoxClose.Click

        ' 0 selects OleDb, 1 SQL Server and 2 MySQL. For any other value, the previous connection
        ' and command objects stay in use.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1  'SQL
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2  'MySQL
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim ds As DataSet
        Dim mySqlStmt As String = ""

        Dim mySqldr2 As OleDbDataReader
        Dim mySqldr3 As SqlDataReader
        Dim mySqldr4 As MySqlDataReader
        Dim ex As Exception
        Dim i As Integer

        Dim wParamName As String = "@Contractno"
        ' OleDb uses positional "?" placeholders, while the other providers bind the named
        ' @Contractno.
        If myDatabasetype = 0 Then wParamName = "?"

        Try
            With myConn
                ' An open connection is closed first, because ADO.NET does not allow the
                ' connection string to change while it is open.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            If CheckBoxClose.Checked = True Then
                If TxtFrmlink.Text = "" Then
                    ' Sorting Item in descending order puts the highest item number in the first
                    ' row, and that row becomes the end item.
                    mySqlStmt = "Select * From View_arcard Where Contractno=" & wParamName & " Order By Item Desc"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStmt
                        .Connection = myConn
                        Dim wParam As Object = .CreateParameter()
                        wParam.ParameterName = wParamName
                        wParam.Value = TxtContractno.Text
                        .Parameters.Add(wParam)
                        mySqldr = .ExecuteReader
                    End With

                    ' When the contract has no rows, TxtEndpay keeps its previous value.
                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtEndpay.Value = mySqldr.Item("Item")
                    End If
                    mySqldr.Close()

                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "")
                Else
                    mySqlStmt = "Select * From View_arcredit Where Contractno=" & wParamName & " Order By Item Desc"

                    With myCmd
                        .CommandType = CommandType.Text
                        .CommandText = mySqlStmt
                        .Connection = myConn
                        Dim wParam As Object = .CreateParameter()
                        wParam.ParameterName = wParamName
                        wParam.Value = TxtContractno.Text
                        .Parameters.Add(wParam)
                        mySqldr = .ExecuteReader
                    End With

                    mySqldr.Read()
                    If mySqldr.HasRows = True Then
                        TxtEndpay.Value = mySqldr.Item("Item")
                    End If
                    mySqldr.Close()

                    ' The linked credit view and the "Frm_arcredit" tag are used in place of the
                    ' plain card view and the empty tag.
                    TxtReduceclose.Value = CalcReduceclose(myConn, TxtContractno.Text, "Frm_arcredit")
                End If

                ShowCalculate()

                myConn.Close()
            Else
                ' Unchecking the box sets the reduce-close amount to zero.
                TxtReduceclose.Value = 0
            End If

            myConn.Close()

        Catch ex
            ' The message is shown with the mErrorMsg prefix, and the connection is closed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
        Exit Sub
    End Sub

    Private Sub ToolStripPrint_Click(sender As Object, e As System.EventArgs) Handles ToolStripPrint.Click
        Openbill()
    End Sub

    Private Sub Openbill()
        ' When the contract number is blank, nothing is passed and the form stays open.
        If Trim(TxtContractno.Text).Length > 0 Then
            ' These shared fields carry the target form name, contract, source tag and item range
            ' to the main form's timer handler.
            myFormParameterStrA = "Frm_bill"
            myFormParameterStrB = TxtContractno.Text
            If TxtFrmlink.Text = "" Then
                myFormParameterStrC = ""
            Else
                myFormParameterStrC = "Frm_arcredit"
            End If

            myFormParameterDecA = TxtBeginpay.Value
            myFormParameterDecB = TxtEndpay.Value

            myConn.Close()

            ' The timer fires after 100 ms, which lets this form finish closing first.
            Frm_main.TimerShow.Interval = 100
            Frm_main.TimerShow.Enabled = True
            Me.Close()
        End If
    End Sub

End Class
