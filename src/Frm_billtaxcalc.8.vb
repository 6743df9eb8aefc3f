' Works out the tax for one bill and shows the detail lines that belong to each bill. CalTax reads
' the contract's tax settings from Arcardhead or Arcredithead, depending on card type. It then
' reads the customer's address from Arhistory and sums amounts from the detail grid's rows and
' footer summaries. From these it fills the total text boxes and appends a new row to the master
' GridView. The shared mChkLoop flag is cleared while CalTax runs, so TxtDays_EditValueChanged
' skips SetTempHead until CalTax finishes.
Partial Public Class Frm_billtaxcalc
    Inherits System.Windows.Forms.Form

    Private Sub GridView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.Click
        Try

            ' Both guards exit before a DataView is built over an empty grid or an empty detail
            ' table.
            If GridView.RowCount = 0 Then
                Exit Sub
            End If
            If dsDetail.Tables("Billtaxdetail").Rows.Count = 0 Then
                Exit Sub
            End If
            ' Filters Billtaxdetail down to rows whose Docno equals the focused master row's
            ' Docno, sorted by Docno and limited to current (non-deleted) rows. If this throws,
            ' the catch binds the whole dataset to the detail grid instead.
            Dim DT As New DataView(dsDetail.Tables("Billtaxdetail"), "Docno= '" & GridView.GetFocusedRowCellValue("Docno") & "' ", "Docno", DataViewRowState.CurrentRows)
            GridControlDetail.DataSource = DT

        Catch ex As Exception
            GridControlDetail.DataSource = dsDetail
        End Try
    End Sub
    ''' <summary>
    ''' mContractno selects the head record, mCardtype "1" picks Arcardhead and any other value
    ''' picks Arcredithead, and mDocno is written into the new master row.
    ''' </summary>
    Private Sub CalTax(ByVal mContractno As String, ByVal mCardtype As String, ByVal mDocno As String)
        Dim mStr As String = ""
        mChkLoop = False
        Try
            mChkLoop = False
            ' Refreshes the footer summaries first, because Loan_paymoney, Interres_paymoney and
            ' Paymoney are read from them further down.
            GridViewDetail.UpdateTotalSummary()

            Dim mTaxtype As String = ""
            Dim mTaxcalctype As String = ""
            Dim mTaxrate As Decimal = 0
            Dim mIDCard As String = ""
            Dim mArtitle As String = ""
            Dim mArname As String = ""
            Dim mAraddr1 As String = ""
            Dim mAraddr2 As String = ""
            Dim mArTel As String = ""
            Dim mArtaxid As String = ""
            Dim mArbranchcode As String = ""
            If mCardtype = "1" Then
                mStr = "Select * From Arcardhead  Where Contractno=@Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", mContractno)
                    mySqldr = .ExecuteReader    '建立DataReader
                    .Parameters.Clear()
                End With
                ' Only the first matching row is used. If no row matches, the tax settings keep
                ' their empty or zero defaults, and none of the Taxtype branches below sets the
                ' tax fields.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTaxtype = mySqldr.Item("Taxtype")
                    mTaxcalctype = mySqldr.Item("Taxcalctype")
                    mTaxrate = mySqldr.Item("Taxrate")
                    mIDCard = mySqldr.Item("IDCard")
                    mArtitle = mySqldr.Item("Artitle")
                    mArname = mySqldr.Item("Arname")
                    mArtaxid = mySqldr.Item("Artaxid")
                    mArbranchcode = mySqldr.Item("Arbranchcode")
                End If
                mySqldr.Close()
            Else
                mStr = "Select * From Arcredithead  Where Contractno=@Contractno "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mStr
                    .Connection = myConn
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", mContractno)
                    mySqldr = .ExecuteReader    '建立DataReader
                    .Parameters.Clear()
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mTaxtype = mySqldr.Item("Taxtype")
                    mTaxcalctype = mySqldr.Item("Taxcalctype")
                    mTaxrate = mySqldr.Item("Taxrate")
                    mIDCard = mySqldr.Item("IDCard")
                    mArtitle = mySqldr.Item("Artitle")
                    mArname = mySqldr.Item("Arname")
                    mArtaxid = mySqldr.Item("Artaxid")
                    mArbranchcode = mySqldr.Item("Arbranchcode")
                End If
                mySqldr.Close()
            End If
            ' The address and phone come from Arhistory through the IDCard just read from the head
            ' record.
            mStr = "Select * From  Arhistory Where IDCard=@IDCard "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                .Parameters.Clear()
                .Parameters.AddWithValue("@IDCard", mIDCard)
                mySqldr = .ExecuteReader    '建立DataReader
                .Parameters.Clear()
            End With
            mySqldr.Read()
            If mySqldr.HasRows = True Then
                mAraddr1 = mySqldr.Item("Araddr1")
                ' ToString turns a database null into an empty string for these two columns.
                mAraddr2 = mySqldr.Item("Araddr2").ToString()
                mArTel = mySqldr.Item("Artel").ToString()
            End If
            mySqldr.Close()
            Dim mPaymoney As Decimal = 0
            Dim mTotalpay As Decimal = 0
            Dim mTotaltrade As Decimal = 0
            Dim mLoan_paymoney As Decimal = 0
            Dim mInterres_paymoney As Decimal = 0
            Dim mPaytype As String = ""
            Dim mTotaltax As Decimal = 0
            mLoan_paymoney = Loan_paymoney.SummaryItem.SummaryValue
            mInterres_paymoney = Interres_paymoney.SummaryItem.SummaryValue
            mPaytype = ""
            mPaymoney = 0
            ' Sums Paymoney over detail rows whose Paytype does not begin with "01". For example,
            ' rows "01x" 500, "02x" 30 and "03x" 20 give mPaymoney = 50.
            For intI As Integer = 0 To GridViewDetail.RowCount - 1
                mPaytype = Mid(GridViewDetail.GetRowCellValue(intI, GridViewDetail.Columns("Paytype")), 1, 2)
                If mPaytype <> "01" Then
                    mPaymoney = mPaymoney + GridViewDetail.GetRowCellValue(intI, GridViewDetail.Columns("Paymoney"))
                End If
            Next
            ' Taxcalctype chooses the taxable base. "1" is interest plus other payments, "2" is
            ' loan plus other payments, and "3" is all three. Any other value leaves mTotalpay at
            ' 0.
            If mTaxcalctype = "1" Then
                mTotalpay = Math.Round(mInterres_paymoney + mPaymoney, 2)
            ElseIf mTaxcalctype = "2" Then
                mTotalpay = Math.Round(mLoan_paymoney + mPaymoney, 2)
            ElseIf mTaxcalctype = "3" Then
                mTotalpay = Math.Round(mLoan_paymoney + mInterres_paymoney + mPaymoney, 2)
            End If
            Dim mTotalamount As Decimal = 0
            If mCardtype = "1" Then
                If mTaxcalctype = "1" Then
                    mTotalamount = mLoan_paymoney
                ElseIf mTaxcalctype = "2" Then
                    mTotalamount = mInterres_paymoney
                ElseIf mTaxcalctype = "3" Then
                    mTotalamount = 0
                End If
            Else
                If mTaxcalctype = "1" Then
                    mTotalamount = mLoan_paymoney
                ElseIf mTaxcalctype = "2" Then
                    mTotalamount = mInterres_paymoney
                ElseIf mTaxcalctype = "3" Then
                    mTotalamount = 0
                End If
            End If
            ' The grand paid total is the Paymoney footer summary, from which both reductions are
            ' taken. For example, 5000 − 200 − 100 gives Totalamount 4700.
            TxtTotalpay.Value = Paymoney.SummaryItem.SummaryValue
            TxtTotalamount.Value = Math.Round(TxtTotalpay.Value - TxtTotalreduce.Value - TxtReduceclose.Value, 2)
            mTotalamount = Math.Round(mTotalamount - (TxtTotalreduce.Value + TxtReduceclose.Value), 2)
            Dim mTaxinclude As Decimal = 0
            ' Taxtype "1" adds tax on top of the base. A base of 1000 at rate 7 gives tax 70.00,
            ' and Totalall becomes Totalamount + 70.
            If mTaxtype = "1" Then
                TxtTotaltrade.Value = mTotalpay
                TxtTotaltax.Value = Math.Round(TxtTotaltrade.Value * mTaxrate / 100, 2)
                TxtTotalall.Value = TxtTotalamount.Value + TxtTotaltax.Value
            End If
            ' Taxtype "2" treats the base as already including tax. 1070 at rate 7 gives tax
            ' 1070×7/107 = 70.00 and trade 1000.00, and Totalall stays equal to Totalamount.
            If mTaxtype = "2" Then
                TxtTotaltax.Value = Math.Round((mTotalpay * mTaxrate) / (100 + mTaxrate), 2)
                TxtTotaltrade.Value = Math.Round(mTotalpay - TxtTotaltax.Value, 2)
                TxtTotalall.Value = TxtTotalamount.Value
            End If
            ' Taxtype "3" records no taxable trade and no tax.
            If mTaxtype = "3" Then
                TxtTotaltrade.Value = 0
                TxtTotaltax.Value = 0
                TxtTotalall.Value = TxtTotalamount.Value
            End If
            ' AddNewRow makes the new row the focused one, so each SetFocusedRowCellValue below
            ' writes into it. Days is stamped with today's date, and the current user is recorded.
            GridView.AddNewRow()
            GridView.SetFocusedRowCellValue(GridView.Columns("Docno"), mDocno)
            GridView.SetFocusedRowCellValue(GridView.Columns("Days"), Date.Now.Date)
            GridView.SetFocusedRowCellValue(GridView.Columns("Contractno"), mContractno)
            GridView.SetFocusedRowCellValue(GridView.Columns("IDCard"), mIDCard)
            GridView.SetFocusedRowCellValue(GridView.Columns("Artitle"), mArtitle)
            GridView.SetFocusedRowCellValue(GridView.Columns("Arname"), mArname)
            GridView.SetFocusedRowCellValue(GridView.Columns("Araddr1"), mAraddr1)
            GridView.SetFocusedRowCellValue(GridView.Columns("Araddr2"), mAraddr2)
            GridView.SetFocusedRowCellValue(GridView.Columns("Artel"), mArTel)
            GridView.SetFocusedRowCellValue(GridView.Columns("Artaxid"), mArtaxid)
            GridView.SetFocusedRowCellValue(GridView.Columns("Arbranchcode"), mArbranchcode)

            GridView.SetFocusedRowCellValue(GridView.Columns("Taxtype"), mTaxtype)
            GridView.SetFocusedRowCellValue(GridView.Columns("Taxrate"), mTaxrate)
            GridView.SetFocusedRowCellValue(GridView.Columns("Totalpay"), TxtTotalpay.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Totalreduce"), TxtTotalreduce.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Reduceclose"), TxtReduceclose.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Totalamount"), TxtTotalamount.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Totaltrade"), TxtTotaltrade.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Totaltax"), TxtTotaltax.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Totalall"), TxtTotalall.Value)
            GridView.SetFocusedRowCellValue(GridView.Columns("Usercode"), myUserCode)
            GridView.SetFocusedRowCellValue(GridView.Columns("Username"), myUserName)
            GridView.SetFocusedRowCellValue(GridView.Columns("Comments"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Billstatus"), "")
            GridView.SetFocusedRowCellValue(GridView.Columns("Cardtype"), mCardtype)
        Catch ex As Exception
            ' Any failure in the lookups or calculation is shown with the mErrorMsg prefix, and
            ' the new row is not completed.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Closes a reader left open by an exception so the shared myCmd and myConn can open
            ' the next reader. Setting mChkLoop back to True re-enables TxtDays_EditValueChanged
            ' whether CalTax succeeded or not.
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then
                mySqldr.Close()
            End If
            mChkLoop = True
        End Try
    End Sub

    Private Sub TxtDays_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDays.EditValueChanged
        ' While CalTax is running, mChkLoop is False and date edits do not trigger SetTempHead.
        If mChkLoop = False Then
            Exit Sub
        End If
        SetTempHead()
    End Sub

    Private Sub BtnViewcard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnViewcard.Click
        ' CStr turns a missing cell into an empty string, so nothing happens unless the focused
        ' row has a contract number.
        If Trim(CStr(GridView.GetFocusedRowCellValue("Contractno"))).Length > 0 Then
            ' Cardtype "1" opens Frm_arcard and any other value opens Frm_arcredit. The form name
            ' and contract number are placed in the shared myFormParameterStrA and
            ' myFormParameterStrB, and Frm_main.TimerShow is enabled to fire after 100 ms.
            If GridView.GetFocusedRowCellValue("Cardtype") = "1" Then
                myFormParameterStrA = "Frm_arcard"
                myFormParameterStrB = CStr(GridView.GetFocusedRowCellValue("Contractno"))
                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
            Else
                myFormParameterStrA = "Frm_arcredit"
                myFormParameterStrB = CStr(GridView.GetFocusedRowCellValue("Contractno"))
                Frm_main.TimerShow.Interval = 100
                Frm_main.TimerShow.Enabled = True
            End If
        End If
    End Sub
End Class
