' Works out the figures of an installment contract on this form and opens the payment screen for
' the contract shown. CalcFunc reads its inputs from the leading digit of each combo's text and
' from the numeric editors, then fills the read-only total fields. Leaving any input control, or
' clicking the calculate button, runs CalcFunc again. Leaving the interest-type combo first
' rebuilds the payment-type list, so that only pairs CalcFunc handles can be chosen. OpenPaymoney
' looks up the contract in whichever database provider is configured and hands its number on
' through shared fields.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Localization
Imports DevExpress.XtraEditors.Controls
Partial Public Class Frm_arcard
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

    'คำนวณยอด
    Private Sub CalcFunc(ByVal ChkInteresttype As String, ByVal ChkPaymenttype As String, ByVal ChkLoan As Decimal, ByVal ChkInterestrate As Decimal, ByVal ChkPayment As Decimal, ByVal ChkVat As String, ByVal ChkTaxrate As Decimal)
        Dim mInteresting As Decimal
        Dim mCalc_day As Long
        Dim mDTDays As DateTime
        Dim mDTDuedays As DateTime
        Dim mDTFirstPayday As DateTime
        Dim mInteresting_mo As Decimal
        Dim mInteresting_pay As Decimal
        Dim mLoan_pay As Decimal
        Dim mTotal As Decimal
        Dim mTotalall As Decimal
        Dim mVat As Decimal
        Dim mVat_pay As Decimal
        Dim mPay As Decimal
        Dim mPayround As Decimal
        Dim mVatable As Decimal
        Dim mInteresting_am As Decimal

        ' A blank code, the custom code "4", a zero loan or a zero installment count leaves every
        ' output field unchanged. The zero check also keeps the divisions by ChkPayment below from
        ' failing.
        If Trim(ChkInteresttype).Length = 0 Then Exit Sub
        If ChkInteresttype = "4" Then Exit Sub
        If Trim(ChkPaymenttype).Length = 0 Then Exit Sub
        If ChkPaymenttype = "4" Then Exit Sub
        If ChkLoan = 0 Then Exit Sub
        If ChkPayment = 0 Then Exit Sub
        If Trim(ChkVat).Length = 0 Then Exit Sub

        mInteresting_am = 0
        mInteresting_mo = 0
        mInteresting = 0
        mInteresting_pay = 0
        mLoan_pay = 0
        mTotal = 0
        mVat = 0
        mVat_pay = 0
        mTotalall = 0
        mPay = 0
        mPayround = 0
        mVatable = 0

        ' Monthly rate paid monthly. For example, a loan of 10000 at 2% over 12 installments gives
        ' 200 per month and 2400 in total.
        If ChkInteresttype = "1" And ChkPaymenttype = "1" Then
            '------------------------------- หาดอกเบี้ย

            mInteresting_am = ChkPayment 'จำนวนเดือนที่ผ่อน
            mInteresting_mo = Math.Round(ChkLoan * ChkInterestrate / 100, 2) 'อัตราดอกเบี้ยต่อเดือน
            mInteresting = mInteresting_mo * mInteresting_am 'คำนวนดอกเบี้ยทั้งหมด
        End If

        ' Daily rate paid monthly. The day count runs from TxtDays to the last due date, which is
        ' the first pay day plus ChkPayment-1 months. If those dates are 90 days apart, interest
        ' is the daily amount times 90. Here mInteresting_am holds days, not months.
        If ChkInteresttype = "1" And ChkPaymenttype = "2" Then
            '------------------------------- หาดอกเบี้ย

            mDTDays = TxtDays.DateTime
            mDTFirstPayday = TxtFirstpayday.DateTime
            mDTDuedays = DateAdd(DateInterval.Month, CDbl(ChkPayment - 1), mDTFirstPayday)
            mCalc_day = DateDiff("d", mDTDays, mDTDuedays) 'จำนวนวันที่ต้องคิดดอกเบี้ย
            mInteresting_am = mCalc_day
            mInteresting_mo = Math.Round(ChkLoan * ChkInterestrate / 100, 2) 'อัตราดอกเบี้ยต่อวัน
            mInteresting = mInteresting_mo * mInteresting_am 'คำนวณดอกเบี้ยทั้งหมด
        End If

        If ChkInteresttype = "2" And ChkPaymenttype = "2" Then
            '------------------------------- หาดอกเบี้ย

            mInteresting_am = ChkPayment 'จำนวนเดือนที่ผ่อน
            mInteresting_mo = Math.Round(ChkLoan * ChkInterestrate / 100, 2) 'อัตราดอกเบี้ยต่อเดือน
            mInteresting = mInteresting_mo * mInteresting_am 'คำนวณดอกเบี้ยทั้งหมด
        End If

        ' Here ChkPayment is a count of years, so it is turned into months. For example, 2 gives
        ' 24 periods of the monthly amount.
        If ChkInteresttype = "2" And ChkPaymenttype = "3" Then
            mInteresting_am = ChkPayment * 12 'จำนวนเดือนที่ผ่อน
            mInteresting_mo = Math.Round(ChkLoan * ChkInterestrate / 100, 2) 'อัตราดอกเบี้ยต่อเดือน
            mInteresting = mInteresting_mo * mInteresting_am 'คำนวณดอกเบี้ยทั้งหมด
        End If

        Dim mInteresting_yr As Decimal = 0
        ' ChkPayment is taken as months and divided by 12 to give years of the yearly amount. For
        ' example, 24 installments of a 10000 loan at 5% give 500 × 2 = 1000. mInteresting_am
        ' still shows the installment count.
        If ChkInteresttype = "3" And ChkPaymenttype = "2" Then
            mInteresting_am = ChkPayment 'จำนวนปีที่ผ่อน
            mInteresting_yr = ChkPayment / 12
            mInteresting_mo = Math.Round(ChkLoan * ChkInterestrate / 100, 2) 'อัตราดอกเบี้ยต่อปี
            mInteresting = mInteresting_mo * mInteresting_yr
        End If

        If ChkInteresttype = "3" And ChkPaymenttype = "3" Then
            mInteresting_am = ChkPayment 'จำนวนเดือนที่ผ่อน
            mInteresting_mo = Math.Round(ChkLoan * ChkInterestrate / 100, 2) 'อัตราดอกเบี้ยต่อปี
            mInteresting = mInteresting_mo * mInteresting_am 'คำนวณดอกเบี้ยทั้งหมด
        End If

        ' Each share is rounded on its own, so installments times count may differ from the total
        ' by cents. For example, 10000 / 12 gives 833.33.
        mLoan_pay = Math.Round(ChkLoan / ChkPayment, 2) 'เงินต้นต่องวด
        mInteresting_pay = Math.Round(mInteresting / ChkPayment, 2) 'ดอกเบี้ยต่องวด

        mTotal = ChkLoan + mInteresting 'เงินรวม

        'VAT Calc
        If ComboTaxcalctype.SelectedIndex = 0 Then
            mVatable = mInteresting
        ElseIf ComboTaxcalctype.SelectedIndex = 1 Then
            mVatable = ChkLoan
        ElseIf ComboTaxcalctype.SelectedIndex = 2 Then
            mVatable = mInteresting + ChkLoan
        End If

        ' VAT is added on top. With the 2400 interest example, a 7% rate and base 0: VAT is 168
        ' (14 per installment), the net total is 12568, and each installment is 1047.33. That
        ' rounds to 1047 unless the AR type is "Y".
        If ChkVat = "1" Then 'นอกบวก
            mVat = Math.Round(mVatable * ChkTaxrate / 100, 2)
            mVat_pay = Math.Round(mVat / ChkPayment, 2) 'ภาษีต่องวด
            mTotalall = mTotal + mVat 'เงินรวมสุทธิ
            mPay = Math.Round(mTotalall / ChkPayment, 2) '[ยอดชำระ1งวด]
            If ComboArtype.Text = "Y" Then
                mPayround = mPay
            Else
                mPayround = Math.Round(mPay)
            End If
        End If

        ' VAT is already inside the base, so it is extracted rather than added. For example, 2400
        ' × 7 / 107 gives 157.01, and the net total stays 12400.
        If ChkVat = "2" Then 'ในบวก
            mVat = Math.Round(mVatable * ChkTaxrate / (100 + ChkTaxrate), 2)
            mVat_pay = Math.Round(mVat / ChkPayment, 2)
            mTotalall = mTotal 'เงินรวมสุทธิ
            mPay = Math.Round(mTotalall / ChkPayment, 2) '[ยอดชำระ1งวด]
            If ComboArtype.Text = "Y" Then
                mPayround = mPay
            Else
                mPayround = Math.Round(mPay)
            End If
        End If

        If ChkVat = "3" Then ' ไม่คิดvat
            mVat = 0
            mVat_pay = 0
            mTotalall = mTotal

            mPay = Math.Round(mTotalall / ChkPayment, 2) '[ยอดชำระ1งวด]

            ' Only AR type "Y" keeps satang. Every other type rounds the installment to a whole
            ' amount with Math.Round's default banker's rounding.
            If ComboArtype.Text = "Y" Then mPayround = mPay Else mPayround = Math.Round(mPay)
        End If

        ' The outputs are written only after all branches finish, so a partial result never
        ' appears.
        TxtInterestcalc.Value = mInteresting_am
        TxtInteresting.Value = mInteresting
        TxtTotal.Value = mTotal
        TxtVat.Value = mVat
        TxtTotalall.Value = mTotalall
        TxtLoan_pay.Value = mLoan_pay
        TxtInterres_pay.Value = mInteresting_pay
        TxtVat_pay.Value = mVat_pay
        TxtPay.Value = mPay
        TxtPayround.Value = mPayround

    End Sub

#Region "Combo,Date,Number Function"
    Private Sub ComboArtype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboArtype.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub ComboTaxtype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxtype.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtTaxrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTaxrate.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtLoan_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtLoan.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub ComboInteresttype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboInteresttype.Leave
        ' The payment-type list depends on the interest type, so it is rebuilt before
        ' recalculating. Index 0 selects the first allowed payment type, discarding the old
        ' choice.
        SetComboPaymenttype()
        ComboPaymenttype.SelectedIndex = 0
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    ''' <summary>
    ''' Limits payment types to the pairs CalcFunc has branches for. Interest type 1 allows day or
    ''' month, types 2 and 3 allow month or year, and type 4 allows custom only. The labels differ
    ''' by language, but each starts with the same digit code, which is all the rest of the form
    ''' reads.
    ''' </summary>
    Private Sub SetComboPaymenttype()
        ComboPaymenttype.Items.Clear()

        If myLanguage = "TH" Then
            If Mid(ComboInteresttype.Text, 1, 1) = "1" Then
                ComboPaymenttype.Items.Add("1 = วัน")
                ComboPaymenttype.Items.Add("2 = เดือน")
            End If
            If Mid(ComboInteresttype.Text, 1, 1) = "2" Then
                ComboPaymenttype.Items.Add("2 = เดือน")
                ComboPaymenttype.Items.Add("3 = ปี")
            End If
            If Mid(ComboInteresttype.Text, 1, 1) = "3" Then
                ComboPaymenttype.Items.Add("2 = เดือน")
                ComboPaymenttype.Items.Add("3 = ปี")
            End If
            If Mid(ComboInteresttype.Text, 1, 1) = "4" Then
                ComboPaymenttype.Items.Add("4 = กำหนดเอง")
            End If
        Else
            If Mid(ComboInteresttype.Text, 1, 1) = "1" Then
                ComboPaymenttype.Items.Add("1 = Day")
                ComboPaymenttype.Items.Add("2 = Month")
            End If
            If Mid(ComboInteresttype.Text, 1, 1) = "2" Then
                ComboPaymenttype.Items.Add("2 = Month")
                ComboPaymenttype.Items.Add("3 = Year")
            End If
            If Mid(ComboInteresttype.Text, 1, 1) = "3" Then
                ComboPaymenttype.Items.Add("2 = Month")
                ComboPaymenttype.Items.Add("3 = Year")
            End If
            If Mid(ComboInteresttype.Text, 1, 1) = "4" Then
                ComboPaymenttype.Items.Add("4 = Custom")
            End If
        End If
    End Sub


    Private Sub TxtInterestrate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtInterestrate.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub ComboPaymenttype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboPaymenttype.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub

    Private Sub TxtFirstpayday_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFirstpayday.Leave
        ' Only the day of the month is kept as the recurring pay day.
        TxtPayday.Value = TxtFirstpayday.DateTime.Day
    End Sub
#End Region

    Private Sub BtnCalmoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCalmoney.Click
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub


    Private Sub ToolStripPaymoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPaymoney.Click
        OpenPaymoney()
    End Sub

    ''' <summary>
    ''' Refuses card status codes 2, 3, 5 and 7 with a warning. Otherwise it checks that the
    ''' contract number exists in Arcardhead before handing it on to the calculation form.
    ''' </summary>
    Private Sub OpenPaymoney()
        Dim MyData As DataSet
        Dim mySQL As String
        Dim mParam As Object


        If Mid(ComboCardstatus.Text, 1, 1) = "2" Or Mid(ComboCardstatus.Text, 1, 1) = "3" Or Mid(ComboCardstatus.Text, 1, 1) = "5" Or Mid(ComboCardstatus.Text, 1, 1) = "7" Then
            MessageBox.Show(mWarningMsg8, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' Replaces the shared connection and command with objects for the configured provider: 0
        ' is OleDb, 1 is SQL Server and 2 is MySQL. Any other value keeps whatever objects were
        ' there before.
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

        mySQL = ""


        Try


            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            'STAGE NDOC : [Arcard] select
            mySQL = "Select * From Arcardhead Where Contractno=" & If(myDatabasetype = 0, "?", "@Contractno") & " "

            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mySQL
                .Connection = myConn
                mParam = .CreateParameter()
                mParam.ParameterName = "@Contractno"
                mParam.Value = TxtContractno.Text
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With

            ' Only the first matching row is read. HasRows then tells whether the contract exists
            ' at all.
            mySqldr.Read()

            If mySqldr.HasRows = False Then
                MessageBox.Show(mWarningMsg9, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                mySqldr.Close()
                myConn.Close()
                Exit Sub
            Else

                ' The target form name and the contract number go into shared parameter fields.
                ' Setting them before the main form's timer is enabled means they are already in
                ' place when the 100 ms tick fires.
                myFormParameterStrA = "Frm_arcardcalulate"
                myFormParameterStrB = mySqldr.Item("Contractno")
                myFormParameterStrC = ""
                mySqldr.Close()
                myConn.Close()

                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
                myConn.Close()

            End If

        Catch ex As Exception
            ' Any connection or query error is shown with the shared error prefix, and the
            ' connection is closed so the shared object is not left open.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
            Exit Sub
        End Try


    End Sub

    Private Sub ComboCardstatus_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboCardstatus.Leave
        ' Status code 7 clears the referenced product number.
        If Mid(ComboCardstatus.Text, 1, 1) = "7" Then
            TxtRefproduct.Text = ""
        End If
    End Sub

    Private Sub ComboTaxcalctype_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboTaxcalctype.Leave
        CalcFunc(Mid(ComboInteresttype.Text, 1, 1), Mid(ComboPaymenttype.Text, 1, 1), TxtLoan.Value, TxtInterestrate.Value, TxtPayment.Value, Mid(ComboTaxtype.Text, 1, 1), TxtTaxrate.Value)
    End Sub
End Class
