' Recalculates a bill's tax, total and amount still to pay from the detail grid's summaries and
' the reduction, deposit and tax-rate fields. CalTax does the work, and the leave and selection
' handlers for the reductions and tax type call it again. When TxtRealpay changes, its new value
' is copied into the first row of the pay grid if that row is blank or already a cash row. Both
' grids share one keyboard map for navigation, save, print and close. mChkLoop is False while
' CalTax runs and is set True in its Finally block.
Imports DevExpress.Utils
Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    Private Sub CalTax()
        Dim DsA As DataSet
        Dim SQL As String = ""
        mChkLoop = False
        Try
            Dim mDeductMoney As Decimal, mDeductCalMoney As Decimal, mDeductVatMoney As Decimal, mTaxType As String, mTaxMoney As Decimal
            Dim mPayTotalMoney As Decimal
            Dim getPayType As String

            mChkLoop = False
            ' Summaries are refreshed first so that the loan, interest and pay totals read below
            ' match the current grid rows.
            GridViewDetail.UpdateTotalSummary()
            ' The tax type is the first character of the combo text: "1" adds tax on top, "2"
            ' treats tax as included, "3" charges no tax.
            mTaxType = Mid(ComboTaxtype.Text, 1, 1)
            mDeductMoney = 0
            mDeductCalMoney = 0
            mDeductVatMoney = 0
            TxtLoanpay.Value = CDec(Loan_paymoney.SummaryItem.SummaryValue)
            TxtInterrespay.Value = CDec(Interres_paymoney.SummaryItem.SummaryValue)
            getPayType = ""
            mPayTotalMoney = 0
            For x = 0 To GridViewDetail.RowCount - 1
                ' Rows whose pay-type code starts with "01" are skipped, and every other row's
                ' Paymoney goes into mPayTotalMoney.
                getPayType = Mid(GridViewDetail.GetRowCellValue(x, GridViewDetail.Columns.Item("Paytype")), 1, 2)
                If getPayType <> "01" Then
                    mPayTotalMoney = mPayTotalMoney + GridViewDetail.GetRowCellValue(x, GridViewDetail.Columns.Item("Paymoney"))
                End If
            Next
            ' The taxable base depends on the calculation type: "1" is interest plus other pay,
            ' "2" is loan plus other pay, "3" is all three. Any other value leaves TxtTaxcalc as
            ' it was.
            If TxtTaxcalctype.Text = "1" Then
                TxtTaxcalc.Value = Math.Round(TxtInterrespay.Value + mPayTotalMoney, 2)
            Else
                If TxtTaxcalctype.Text = "2" Then
                    TxtTaxcalc.Value = Math.Round(TxtLoanpay.Value + mPayTotalMoney, 2)
                Else
                    If TxtTaxcalctype.Text = "3" Then
                        TxtTaxcalc.Value = Math.Round(TxtLoanpay.Value + TxtInterrespay.Value + mPayTotalMoney, 2)
                    End If
                End If
            End If
            ' The deduction is loan pay for calculation type 1, interest pay for type 2 and zero
            ' for type 3. The same choice is made for either card type.
            If ComboCardtype.SelectedIndex = 0 Then
                If TxtTaxcalctype.Text = "1" Then
                    mDeductMoney = TxtLoanpay.Value
                Else
                    If TxtTaxcalctype.Text = "2" Then
                        mDeductMoney = TxtInterrespay.Value
                    Else
                        If TxtTaxcalctype.Text = "3" Then
                            mDeductMoney = 0
                        End If
                    End If
                End If
            Else
                If TxtTaxcalctype.Text = "1" Then
                    mDeductMoney = TxtLoanpay.Value
                Else
                    If TxtTaxcalctype.Text = "2" Then
                        mDeductMoney = TxtInterrespay.Value
                    Else
                        If TxtTaxcalctype.Text = "3" Then
                            mDeductMoney = 0
                        End If
                    End If
                End If
            End If

            TxtTotalpay.Value = CDec(Paymoney.SummaryItem.SummaryValue)
            ' The amount before tax is total pay minus both reductions, rounded to 2 places.
            TxtTotalamount.Value = Math.Round(TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value, 2)
            mDeductMoney = Math.Round(mDeductMoney - (TxtTotalreduce.Value + TxtReduceclose.Value), 2)
            mTaxMoney = 0

            If mTaxType = "1" Then
                ' Exclusive tax example: base 1000, reductions 100, rate 7 gives trade 900 and tax
                ' 63, so TxtTotalall is the amount before tax plus 63.
                TxtTotaltrade.Value = TxtTaxcalc.Value - (TxtTotalreduce.Value + TxtReduceclose.Value)
                TxtTotaltax.Value = Math.Round(TxtTotaltrade.Value * TxtTaxrate.Value / 100, 2)
                TxtTotalall.Value = TxtTotalamount.Value + TxtTotaltax.Value
            End If

            If mTaxType = "2" Then
                ' Inclusive tax example: base 1070, no reductions, rate 7 gives tax 1070*7/107 =
                ' 70 and trade 1000. TxtTotalall stays at the amount before tax.
                TxtTotaltax.Value = Math.Round((TxtTaxcalc.Value - (TxtTotalreduce.Value + TxtReduceclose.Value)) * TxtTaxrate.Value / (100 + TxtTaxrate.Value), 2)
                TxtTotaltrade.Value = Math.Round((TxtTaxcalc.Value - (TxtTotalreduce.Value + TxtReduceclose.Value)) - TxtTotaltax.Value, 2)
                TxtTotalall.Value = TxtTotalamount.Value
            End If

            If mTaxType = "3" Then
                TxtTotaltrade.Value = 0
                TxtTotaltax.Value = 0
                TxtTotalall.Value = TxtTotalamount.Value
                ' TxtRealpay is overwritten again by the deposit step below.
                TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
            End If

            ' A card type whose text starts with "1" resets the total to the amount before tax, so
            ' any exclusive tax added above is dropped.
            If Mid(ComboCardtype.Text, 1, 1) = "1" Then
                TxtTotalall.Value = TxtTotalamount.Value
            End If
            ' If the deposit covers the total, the deposit is reduced to equal the total and the
            ' amount to pay becomes 0. For example, total 500 with deposit 800 sets the deposit to
            ' 500.
            If TxtTotalall.Value > TxtDepositmoney.Value Then
                ' An AR type starting with "N" rounds to whole units with banker's rounding: 100.5
                ' becomes 100 and 101.5 becomes 102. Otherwise the value is rounded to 2 places.
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                Else
                    TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value, 2)
                End If
            Else
                TxtDepositmoney.Value = TxtTotalall.Value
                If Mid(ComboArtype.Text, 1, 1) = "N" Then
                    TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value)
                Else
                    TxtRealpay.Value = Math.Round(TxtTotalall.Value - TxtDepositmoney.Value, 2)
                End If
            End If

        Catch ex As Exception
            ' On an error, the fields already assigned keep their new values and the remaining
            ' steps are skipped.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            mChkLoop = True
        End Try
    End Sub


    Private Sub TxtTotalreduce_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalreduce.Leave
        ' This unrounded amount is replaced at once by CalTax's rounded one.
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub

    Private Sub TxtReduceclose_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtReduceclose.Leave
        TxtTotalamount.Value = TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value
        CalTax()
    End Sub

    ''' <summary>
    ''' Recomputes only the amount to pay. Unlike CalTax, it neither rounds nor caps the deposit.
    ''' </summary>
    Private Sub TxtDepositmoney_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDepositmoney.Leave
        If TxtTotalall.Value > TxtDepositmoney.Value Then
            TxtRealpay.Value = TxtTotalall.Value - TxtDepositmoney.Value
        Else
            TxtRealpay.Value = 0
        End If

    End Sub
    ''' <summary>
    ''' Enter and Down send Tab and Up sends Shift+Tab. F2 through F6 save, cancel, clear and print
    ''' with "P" or "D". F9 closes the form and F12 switches the title mode. Ctrl+L opens the
    ''' language form, passing this form's name through myFormParameterStrA, unless myVersion is
    ''' "SS".
    ''' </summary>
    Private Sub GridViewDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewDetail.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            CancelData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Name
                Dim myFormLanguage As New Frm_language
                myFormLanguage.Location = New Point(129, 101)
                myFormLanguage.ShowDialog()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Uses the same key map as the detail grid, so the shortcuts work from either grid.
    ''' </summary>
    Private Sub GridViewPay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridViewPay.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            CancelData()
        ElseIf e.KeyCode = Keys.F4 Then
            ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Text = SwitchMode(Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Name
                Dim myFormLanguage As New Frm_language
                myFormLanguage.Location = New Point(129, 101)
                myFormLanguage.ShowDialog()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The recalculation runs both on leaving the tax type combo and on each selection change.
    ''' </summary>
    Private Sub ComboTaxtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
        CalTax()
    End Sub

    Private Sub TxtRealpay_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRealpay.ValueChanged
        ' Only the first pay row is checked and filled, because focus is moved to it first.
        GridViewPay.MoveFirst()
        ' The row is overwritten when its Payby is blank or its Paypart already holds the cash
        ' text. Any other payment method is left alone.
        If Trim(GridViewPay.GetFocusedRowCellValue("Payby")).Length = 0 Or GridViewPay.GetFocusedRowCellValue("Paypart") = "รับชำระด้วยเงินสด" Then
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns.Item("Payby"), "1 = เงินสด")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns.Item("Paypart"), "รับชำระด้วยเงินสด")
            GridViewPay.SetFocusedRowCellValue(GridViewPay.Columns.Item("Paybymoney"), TxtRealpay.Value)
        End If
    End Sub
    Private Sub BtnViewcard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnViewcard.Click
        ' A blank contract number does nothing. Otherwise the target form name goes in
        ' myFormParameterStrA and the contract number in myFormParameterStrB, both shared fields
        ' read elsewhere.
        If Trim(TxtContractno.Text).Length > 0 Then
            If ComboCardtype.SelectedIndex = 0 Then
                myFormParameterStrA = "Frm_arcard"
                myFormParameterStrB = TxtContractno.Text
                ' Nothing is opened here directly: the hand-off is made by starting
                ' Frm_main.TimerShow at 100 ms.
                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
            Else
                myFormParameterStrA = "Frm_arcredit"
                myFormParameterStrB = TxtContractno.Text
                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
            End If
        Else
            Exit Sub
        End If
    End Sub

    Private Sub ComboArtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboArtype.Leave
        ' The flag is set before RunDoc is called, because RunDoc runs right after.
        mChkruntemp = "Y"
        Call RunDoc()
    End Sub
    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        CalTax()
    End Sub

End Class
