' Computes a bill's tax figures from the detail grid, shows them in the form's total fields, and
' can send the contract on to a card form. CalTax reads the grid's summary totals and its rows,
' and builds a taxable base from the tax-calculation type. It then applies the tax mode given by
' the first character of the tax-type combo, and every change of that combo reruns it. The
' view-card button passes a form name and the contract number through shared parameters and starts
' the main form's timer.
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps mChkLoop False for the whole run, and Finally sets it back to True even when an error
    ''' is caught and shown.
    ''' </summary>
    Private Sub CalTax()
        Dim MySql As String = ""

        mChkLoop = False

        Try
            Dim vData As DataSet
            Dim mPaymoney As Decimal
            Dim vNetpaymoney As Decimal
            Dim mTaxwith As String

            Dim VTaxpayer As String
            Dim VTaxmoney As Decimal
            Dim VTaxrate As Decimal
            Dim mTaxmoney As Decimal
            Dim mTotal_all As Decimal

            mChkLoop = False
            ' Refreshes the summaries first, because the loan, interest and pay totals below are
            ' read from the grid's summary items.
            GridViewDetail.UpdateTotalSummary()

            ' Only the first character selects the mode: "1" adds tax on top, "2" takes tax out of
            ' an amount that already includes it, and "3" sets no tax. Any other character leaves
            ' the total fields as they were.
            mTaxwith = Mid(Me.ComboTaxtype.Text, 1, 1)

            vNetpaymoney = 0
            VTaxmoney = 0
            mTotal_all = 0

            '_All Total
            Me.TxtLoanpay.Value = CType(Loan_paymoney.SummaryItem.SummaryValue, Decimal)
            Me.TxtInterrespay.Value = CType(Interres_paymoney.SummaryItem.SummaryValue, Decimal)

            '_Calculate Tax
            VTaxpayer = ""
            mPaymoney = 0
            ' Sums Paymoney over rows whose Paytype does not start with "01", so those rows are
            ' left out of the taxable base.
            For i As Integer = 0 To GridViewDetail.RowCount - 1
                VTaxpayer = Mid(GridViewDetail.GetRowCellValue(i, GridViewDetail.Columns("Paytype")), 1, 2)
                '_สำหรับรับชำระ
                If VTaxpayer <> "01" Then
                    mPaymoney = mPaymoney + GridViewDetail.GetRowCellValue(i, GridViewDetail.Columns("Paymoney"))
                End If
            Next

            ' Adds that sum to interest ("1"), loan ("2") or both ("3"), rounded to two places;
            ' any other type leaves TxtTaxcalc unchanged.
            If Me.TxtTaxcalctype.Text = "1" Then
                '_สำหรับรับชำระ
                Me.TxtTaxcalc.Value = System.Math.Round(Me.TxtInterrespay.Value + mPaymoney, 2)
            ElseIf Me.TxtTaxcalctype.Text = "2" Then
                Me.TxtTaxcalc.Value = System.Math.Round(Me.TxtLoanpay.Value + mPaymoney, 2)
            ElseIf Me.TxtTaxcalctype.Text = "3" Then
                Me.TxtTaxcalc.Value = System.Math.Round(Me.TxtLoanpay.Value + Me.TxtInterrespay.Value + mPaymoney, 2)
            End If

            '_Tax Type
            If Me.ComboCardtype.SelectedIndex = 0 Then '_ถ้าเป็นลูกหนี้เงินกู้
                If Me.TxtTaxcalctype.Text = "1" Then
                    VTaxmoney = Me.TxtLoanpay.Value
                ElseIf Me.TxtTaxcalctype.Text = "2" Then
                    VTaxmoney = Me.TxtInterrespay.Value
                ElseIf Me.TxtTaxcalctype.Text = "3" Then
                    VTaxmoney = 0
                End If
            Else '_ถ้าเป็นลูกหนี้สินเชื่อ
                If Me.TxtTaxcalctype.Text = "1" Then
                    VTaxmoney = Me.TxtLoanpay.Value
                ElseIf Me.TxtTaxcalctype.Text = "2" Then
                    VTaxmoney = Me.TxtInterrespay.Value
                ElseIf Me.TxtTaxcalctype.Text = "3" Then
                    VTaxmoney = 0
                End If
            End If
            '_All Total
            Me.TxtTotalpay.Value = CType(Paymoney.SummaryItem.SummaryValue, Decimal)
            ' Net amount due, for example 5000 pay total minus 200 discount minus 100 closing
            ' reduction gives 4700.
            Me.TxtTotalamount.Value = System.Math.Round(Me.TxtTotalpay.Value - Me.TxtTotalreduce.Value - Me.TxtReduceclose.Value, 2)
            '_จำนวนเงินเพื่อคำนวณภาษี
            VTaxmoney = System.Math.Round(VTaxmoney - (Me.TxtTotalreduce.Value + Me.TxtReduceclose.Value), 2)

            mTaxmoney = 0
            If mTaxwith = "1" Then
                '_หักออก
                Me.TxtTotaltrade.Value = Me.TxtTaxcalc.Value
                ' Example: a base of 1000 at rate 7 gives 70 tax, and the total becomes the net
                ' amount plus 70.
                Me.TxtTotaltax.Value = System.Math.Round((Me.TxtTotaltrade.Value * Me.TxtTaxrate.Value) / 100, 2)
                Me.TxtTotalall.Value = Me.TxtTotalamount.Value + Me.TxtTotaltax.Value
            End If

            If mTaxwith = "2" Then
                '_แยกออก
                Me.TxtTotaltax.Value = System.Math.Round((Me.TxtTaxcalc.Value * Me.TxtTaxrate.Value) / (100 + Me.TxtTaxrate.Value), 2)
                Me.TxtTotaltrade.Value = System.Math.Round(Me.TxtTaxcalc.Value - Me.TxtTotaltax.Value, 2)
                Me.TxtTotalall.Value = Me.TxtTotalamount.Value
            End If

            If mTaxwith = "3" Then
                '_ไม่ต้องเสียภาษี
                Me.TxtTotaltrade.Value = 0
                Me.TxtTotaltax.Value = 0
                Me.TxtTotalall.Value = Me.TxtTotalamount.Value
            End If

        Catch ex As Exception
            ' Shows the error to the user with the mErrorMsg prefix instead of rethrowing it.
            Call MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            mChkLoop = True
        End Try

    End Sub

    Private Sub BtnViewcard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnViewcard.Click
        ' A blank or whitespace-only contract number does nothing.
        If Len(Trim(Me.TxtContractno.Text)) > 0 Then
            ' Index 0 routes to Frm_arcard, and any other index routes to Frm_arcredit.
            If Me.ComboCardtype.SelectedIndex = 0 Then
                myFormParameterStrA = "Frm_arcard"
                myFormParameterStrB = Me.TxtContractno.Text
                ' The switch waits for the main form's timer tick after 100 ms instead of running
                ' inside this click.
                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
            Else
                myFormParameterStrA = "Frm_arcredit"
                myFormParameterStrB = Me.TxtContractno.Text
                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
            End If
        End If

    End Sub

    Private Sub ComboTaxtype_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboTaxtype.SelectedIndexChanged
        Call CalTax()
    End Sub


End Class
